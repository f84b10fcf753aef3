' Handles the display form's toolbar and copies its check states into the application's screen
' options. A toolbar click first dispatches on the clicked item's numeric Tag to one of five
' handlers, then resets the check states of one button group according to the item's ImageIndex.
' ApplyScreenOptions reads the check states of those groups (and the panel's table settings) back
' into AppState.ScreenOptions as Btopt entries. ValidateVorgabe inspects the active fan's Vorgabe
' and opens MainForm2 modally when mode, weight, design and loaded data allow it. Most compared
' constants, indexes and written values come from PayloadReader at fixed offsets.
Imports RVent2.FormelKlasse
Imports RVent2.BlattGrafik
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.CompilerServices
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmAnzeige
    Inherits System.Windows.Forms.Form

#Region "Control"
#Region "Start der Routine nach der Default-Initialisierung"

    ''' <summary>
    ''' Copies the panel and toolbar state into AppState.ScreenOptions; the optional ByRef CB is
    ''' left as passed unless an exception occurs, so a caller can pass a variable to learn about
    ''' failure.
    ''' </summary>
    Friend Sub ApplyScreenOptions(Optional ByRef CB As Boolean = False)
        Try
            With AppState.ScreenOptions
                .TabellenAlle = DisplayPanel.ChkAlle.Checked

                ' comboBox.tag Zuweisung der RVentoptionen
                ' CB_option
                .TabellenPos = DisplayPanel.ResizeZone
                ' CB_Option
                If Me.TSB10.Checked Then
                    ' Only the first checked button of this group writes, because of the ElseIf
                    ' chain; with none checked, this group changes no Btopt entry. Both the index
                    ' and the value come from the payload.
                    .Btopt(PayloadReader.ReadInt32(9124)) = PayloadReader.ReadInt32(9128)
                ElseIf Me.TSB11.Checked Then
                    .Btopt(PayloadReader.ReadInt32(9132)) = PayloadReader.ReadInt32(9136)
                ElseIf Me.TSB12.Checked Then
                    .Btopt(PayloadReader.ReadInt32(9140)) = PayloadReader.ReadInt32(9144)
                ElseIf Me.TSB13.Checked Then
                    .Btopt(PayloadReader.ReadInt32(9148)) = PayloadReader.ReadInt32(9152)
                End If

                ' CB_Bauform 
                If Me.TSB20.Checked Then
                    .Btopt(PayloadReader.ReadInt32(9156)) = PayloadReader.ReadInt32(9160)
                ElseIf Me.TSB21.Checked Then
                    .Btopt(PayloadReader.ReadInt32(9164)) = PayloadReader.ReadInt32(9168)
                ElseIf Me.TSB22.Checked Then
                    .Btopt(PayloadReader.ReadInt32(9172)) = PayloadReader.ReadInt32(9176)
                End If

                ' CB_Absorberart
                If Me.TSB30.Checked Then
                    .Btopt(PayloadReader.ReadInt32(9180)) = PayloadReader.ReadInt32(9184)
                ElseIf Me.TSB31.Checked Then
                    .Btopt(PayloadReader.ReadInt32(9188)) = PayloadReader.ReadInt32(9192)
                ElseIf Me.TSB32.Checked Then
                    .Btopt(PayloadReader.ReadInt32(9196)) = PayloadReader.ReadInt32(9200)
                End If

                ' Unlike the three groups above, this pair has an Else, so one of its two Btopt
                ' writes happens on every call that gets this far.
                If Me.TSBTab.Checked Then     '*** Absorber =  Flachabs / Flächeheizkörper
                    .Btopt(PayloadReader.ReadInt32(9204)) = PayloadReader.ReadInt32(9208)
                Else
                    .Btopt(PayloadReader.ReadInt32(9212)) = PayloadReader.ReadInt32(9216)

                End If
            End With
        Catch ex As Exception
            ' Any exception from the writes above, such as a payload index outside Btopt, skips
            ' the remaining writes and sets CB from a payload value; writes already done stay in
            ' place.
            CB = PayloadReader.ReadInt32(9220) <> 0
        End Try
    End Sub

    ''' <summary>
    ''' Handles every toolbar click in two independent steps: the Tag picks an action, then the
    ''' ImageIndex updates check states, even when no action matched.
    ''' </summary>
    Private Sub OnToolbarItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

        Dim cb As Boolean
        Dim Wahlpos As Double
        ' erforderliche Prüfungen von Option und Bauformen und Fluidart
        ' und Angaben zu Optionen

        Wahlpos = Val(CStr(e.ClickedItem.Tag))

        ' Exact Double equality. Val of a missing or non-numeric Tag yields 0, so such an item
        ' runs a handler only if a payload value is exactly 0.
        If Wahlpos = PayloadReader.ReadDouble(9224) Then
            ShowInputForm()
        ElseIf Wahlpos = PayloadReader.ReadDouble(9232) Then
            ValidateCalculationType()
        ElseIf Wahlpos = PayloadReader.ReadDouble(9240) Then
            ShowOutputDialog()
        ElseIf Wahlpos = PayloadReader.ReadDouble(9248) Then
            EmptyHandlerOne()
        ElseIf Wahlpos = PayloadReader.ReadDouble(9256) Then
            ValidateVorgabe()
        End If

        cb = PayloadReader.ReadInt32(9264) <> 0
        ' Indexes 0–2 and 10 belong to the TSB10–TSB13 group, 3–5 to TSB20–TSB22 and 6–8 to
        ' TSB30–TSB32. The clicked index picks one button that gets a computed value while its
        ' siblings get cb. Index 9 and any index outside 0–10 change nothing, and TSBTab is never
        ' touched here.
        Select Case e.ClickedItem.ImageIndex
            Case 0
                ' cb as 0 or 1 is compared with a payload value, the Boolean turned into an
                ' Integer (True becomes -1), multiplied by a second payload value, masked to 32
                ' bits as unsigned and compared with a third, giving the clicked button's state.
                Me.TSB10.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9268) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9272)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9276) And &HFFFFFFFFL)
                Me.TSB11.Checked = cb
                Me.TSB12.Checked = cb
                Me.TSB13.Checked = cb
            Case 1
                Me.TSB10.Checked = cb
                Me.TSB11.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9280) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9284)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9288) And &HFFFFFFFFL)
                Me.TSB12.Checked = cb
                Me.TSB13.Checked = cb
            Case 2
                Me.TSB10.Checked = cb
                Me.TSB11.Checked = cb
                Me.TSB12.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9292) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9296)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9300) And &HFFFFFFFFL)
                Me.TSB13.Checked = cb
            Case 3
                Me.TSB20.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9304) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9308)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9312) And &HFFFFFFFFL)
                Me.TSB21.Checked = cb
                Me.TSB22.Checked = cb
            Case 4
                Me.TSB20.Checked = cb
                Me.TSB21.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9316) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9320)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9324) And &HFFFFFFFFL)
                Me.TSB22.Checked = cb
            Case 5
                Me.TSB20.Checked = cb
                Me.TSB21.Checked = cb
                Me.TSB22.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9328) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9332)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9336) And &HFFFFFFFFL)
            Case 6
                Me.TSB30.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9340) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9344)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9348) And &HFFFFFFFFL)
                Me.TSB31.Checked = cb
                Me.TSB32.Checked = cb
            Case 7
                Me.TSB30.Checked = cb
                Me.TSB31.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9352) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9356)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9360) And &HFFFFFFFFL)
                Me.TSB32.Checked = cb
            Case 8
                Me.TSB30.Checked = cb
                Me.TSB31.Checked = cb
                Me.TSB32.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9364) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9368)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9372) And &HFFFFFFFFL)
            Case 9
                ' nichts ausführen
            Case 10
                Me.TSB10.Checked = cb
                Me.TSB11.Checked = cb
                Me.TSB12.Checked = cb
                Me.TSB13.Checked = CUInt((CInt(If(cb, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(9376) And &HFFFFFFFFL)) * PayloadReader.ReadInt32(9380)) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(9384) And &HFFFFFFFFL)
        End Select
    End Sub

    Private Sub OnDialogButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' ShowDialog blocks until FrmDialog closes; My.Forms hands back the same default instance
        ' on every click.
        Dim dr As DialogResult = My.Forms.FrmDialog.ShowDialog()

    End Sub

    Private Sub OnEmptyClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens MainForm2 only in the calculation mode tested first and only when the weight
    ''' comparison passes. If BAUFORM matches one of eight designs, the check uses ControlDataSet's
    ''' table count; otherwise it uses LimitAltDataSet's count.
    ''' </summary>
    Private Sub ValidateVorgabe()
        With AppState.ActiveFan.Vorgabe
            If .Rechenart = PayloadReader.ReadInt32(9388) Then ' Nachtrag
                ' Decimal.Compare returns -1, 0 or 1 for less, equal or greater, so this tests the
                ' weight's sign against a payload value; for example, a weight of 2.5 gives 1.
                If Decimal.Compare(.Gewicht, Decimal.Zero) > PayloadReader.ReadInt32(9392) Then
                    ' The eight comparisons are joined with Or, which evaluates every one even
                    ' after a match. Each third argument, derived from the payload, selects text
                    ' or binary comparison, and CompareString's -1/0/1 result is compared with a
                    ' payload value.
                    If (Operators.CompareString(.BAUFORM, TextResources.GetResource(3234), PayloadReader.ReadInt32(9396) <> 0) = PayloadReader.ReadInt32(9400) Or _
                    Operators.CompareString(.BAUFORM, TextResources.GetResource(3248), PayloadReader.ReadInt32(9404) <> 0) = PayloadReader.ReadInt32(9408) Or _
                    Operators.CompareString(.BAUFORM, TextResources.GetResource(3241), PayloadReader.ReadInt32(9412) <> 0) = PayloadReader.ReadInt32(9416) Or _
                    Operators.CompareString(.BAUFORM, TextResources.GetResource(3255), PayloadReader.ReadInt32(9420) <> 0) = PayloadReader.ReadInt32(9424) Or _
                    Operators.CompareString(.BAUFORM, TextResources.GetResource(3262), PayloadReader.ReadInt32(9428) <> 0) = PayloadReader.ReadInt32(9432) Or _
                    Operators.CompareString(.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(9436) <> 0) = PayloadReader.ReadInt32(9440) Or _
                    Operators.CompareString(.BAUFORM, TextResources.GetResource(3269), PayloadReader.ReadInt32(9444) <> 0) = PayloadReader.ReadInt32(9448) Or _
                    Operators.CompareString(.BAUFORM, TextResources.GetResource(6440), PayloadReader.ReadInt32(9452) <> 0) = PayloadReader.ReadInt32(9456)) Then

                        ' The CAD order form (with accessories and flanges from the control data)
                        ' opens only if the control data set holds more tables than the compared
                        ' count.
                        If AppState.ControlDataSet.Tables.Count > PayloadReader.ReadInt32(9460) Then
                            ' ShowDialog keeps this method waiting until MainForm2 closes, so
                            ' nothing after it runs while the order form is open.
                            My.Forms.MainForm2.ShowDialog()
                        End If
                    ElseIf AppState.LimitAltDataSet.Tables.Count > PayloadReader.ReadInt32(9464) Then
                        ' The twin order form (CadDataForm) stays out of the build; MainForm2 does its jobs.
                        My.Forms.MainForm2.ShowDialog()
                    End If
                End If
            End If
        End With
    End Sub

#End Region
#End Region

End Class
End Namespace
