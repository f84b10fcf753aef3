' Fills the print options form from the active fan's point data held in AppState. ShowSelection
' sets the type label, calls FillParameterRows and then FillControlValues. FillControlValues walks
' point indices and, for each index it handles, builds a key from a prefix and a formatted
' counter. It then scans every form control and, where the control's Sentinel0414.Read result
' matches that key, writes a formatted data value into it, or blanks it when the point is not
' selected. At the last point index it also fills the four input text boxes.
Namespace Ventilation
Partial Friend Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    Private Sub FillControlValues()

        ' HH walks the point indices, HF the value slots within one point, and HI holds the upper
        ' bound from AppState.PointCount; every other loop bound and step comes from
        ' PayloadReader, so the ranges are set by that data.
        Dim HF, HI, HH As Integer
        Dim HFF As String = ""
        Dim hh6 As String
        Dim a As System.Windows.Forms.Control
        Dim b As System.Windows.Forms.Control

        Dim c As String

        HI = AppState.PointCount

        For HH = PayloadReader.ReadInt32(16516) To HI Step PayloadReader.ReadInt32(16732)

            ' The key prefix HFF is one resource text for the reference index and another for
            ' every other index, so the same counter maps to different controls per point.
            If HH = PayloadReader.ReadInt32(16520) Then HFF = TextResources.GetResource(10462) Else HFF = TextResources.GetResource(10473)

            ' Only the index matching the PayloadReader value and AppState.MaxPointIndex are
            ' processed; all others pass through the loop untouched. VB's Or does not
            ' short-circuit, so both tests always run.
            If HH = PayloadReader.ReadInt32(16524) Or HH = AppState.MaxPointIndex Then
                ' Daten of the current point is bound once here, so the dotted members below, such
                ' as LWAI1, DLKA and dL_N, all read this point's data.
                With AppState.ActiveFan.BP(HH).Daten

                    For HF = PayloadReader.ReadInt32(16528) To PayloadReader.ReadInt32(16728) Step PayloadReader.ReadInt32(16724)
                        ' A counter under the threshold gets the resource 561 text placed before
                        ' its formatted number, while larger counters use the formatted number
                        ' alone; hh6 is the resulting key suffix.
                        If HF < PayloadReader.ReadInt32(16532) Then
                            hh6 = SelfHolder110.FormatText(TextResources.GetResource(561), TextFormatter.FormatText(SingletonHolder133.ToText(HF)))
                        Else
                            hh6 = TextFormatter.FormatText(SingletonHolder133.ToText(HF))
                        End If

                        For Each a In Me.Controls
                            ' Selection is checked per control inside the scan, so an unselected
                            ' point still visits every control and blanks the matching ones
                            ' instead of filling them.
                            If AppState.ActiveFan.BP(HH).Sel = True Then 'Damit beim switch BP_1 bis BP_4 weiterhin Daten geladen werden
                                ' c is reset for each matching control; if HF matches none of the
                                ' branches below, the control is written with an empty string.
                                c = ""
                                If SingletonHolder0102.Compare(Sentinel0414.Read(a), SelfHolder110.FormatText(HFF, hh6), PayloadReader.ReadInt32(16536) <> 0) = PayloadReader.ReadInt32(16540) Then
                                    ' Each HF branch picks one source: a per-point array entry at
                                    ' a fixed index (LWAI1, LWAI2, LPA, LPA5, LPA6), the scalar
                                    ' DLKA, or LS and Gewicht from Vorgabe, all formatted with the
                                    ' same resource 561 pattern.
                                    If HF = PayloadReader.ReadInt32(16544) Then
                                        c = CStr(ObjectConverter.FormatValue(.LWAI1(PayloadReader.ReadInt32(16548)), TextResources.GetResource(561)))
                                    ElseIf HF = PayloadReader.ReadInt32(16552) Then
                                        c = CStr(ObjectConverter.FormatValue(.LWAI2(PayloadReader.ReadInt32(16556)), TextResources.GetResource(561)))
                                    ElseIf HF = PayloadReader.ReadInt32(16560) Then
                                        c = CStr(ObjectConverter.FormatValue(.DLKA, TextResources.GetResource(561)))
                                    ElseIf HF = PayloadReader.ReadInt32(16564) Then
                                        c = CStr(ObjectConverter.FormatValue(.LPA(PayloadReader.ReadInt32(16568)), TextResources.GetResource(561)))


                                        'Bug-2297 vgl. links_BP
                                        If SingletonHolder0102.Compare(Jigsaw.Cut(AppState.ActiveFan.Vorgabe.BAUFORM, PayloadReader.ReadInt32(16572)), TextResources.GetResource(10493), PayloadReader.ReadInt32(16576) <> 0) = PayloadReader.ReadInt32(16580) Or SingletonHolder0102.Compare(Jigsaw.Cut(AppState.ActiveFan.Vorgabe.BAUFORM, PayloadReader.ReadInt32(16584)), TextResources.GetResource(6175), PayloadReader.ReadInt32(16588) <> 0) = PayloadReader.ReadInt32(16592) Then
                                            ' When the leading part of BAUFORM matches either of
                                            ' two resource texts, all controls are rescanned. The
                                            ' controls keyed by resources 10496 and 10511 then get
                                            ' a capt caption and the raw BAUFORM. This rescan
                                            ' repeats for each control matching the LPA key.
                                            For Each b In Me.Controls
                                                With b
                                                    If SingletonHolder0102.Compare(Sentinel0414.Read(b), TextResources.GetResource(10496), PayloadReader.ReadInt32(16596) <> 0) = PayloadReader.ReadInt32(16600) Then .Text = AppState.Settings.capt(PayloadReader.ReadInt32(16604))
                                                    If SingletonHolder0102.Compare(Sentinel0414.Read(b), TextResources.GetResource(10511), PayloadReader.ReadInt32(16608) <> 0) = PayloadReader.ReadInt32(16612) Then .Text = AppState.ActiveFan.Vorgabe.BAUFORM

                                                End With
                                            Next


                                        ElseIf SingletonHolder0102.Compare(Jigsaw.Cut(AppState.ActiveFan.Vorgabe.BAUFORM, PayloadReader.ReadInt32(16616)), TextResources.GetResource(10526), PayloadReader.ReadInt32(16620) <> 0) = PayloadReader.ReadInt32(16624) Or SingletonHolder0102.Compare(Jigsaw.Cut(AppState.ActiveFan.Vorgabe.BAUFORM, PayloadReader.ReadInt32(16628)), TextResources.GetResource(10529), PayloadReader.ReadInt32(16632) <> 0) = PayloadReader.ReadInt32(16636) Then
                                            ' Second BAUFORM group: the same two target controls,
                                            ' with the capt index read from its own PayloadReader
                                            ' offset.
                                            For Each b In Me.Controls
                                                With b
                                                    If SingletonHolder0102.Compare(Sentinel0414.Read(b), TextResources.GetResource(10496), PayloadReader.ReadInt32(16640) <> 0) = PayloadReader.ReadInt32(16644) Then .Text = AppState.Settings.capt(PayloadReader.ReadInt32(16648))
                                                    If SingletonHolder0102.Compare(Sentinel0414.Read(b), TextResources.GetResource(10511), PayloadReader.ReadInt32(16652) <> 0) = PayloadReader.ReadInt32(16656) Then .Text = AppState.ActiveFan.Vorgabe.BAUFORM
                                                End With
                                            Next
                                        ElseIf SingletonHolder0102.Compare(Jigsaw.Cut(AppState.ActiveFan.Vorgabe.BAUFORM, PayloadReader.ReadInt32(16660)), TextResources.GetResource(3361), PayloadReader.ReadInt32(16664) <> 0) = PayloadReader.ReadInt32(16668) Then
                                            ' Third group, with a single BAUFORM prefix; if none
                                            ' of the three groups match, those two controls keep
                                            ' whatever text they had.
                                            For Each b In Me.Controls
                                                With b
                                                    If SingletonHolder0102.Compare(Sentinel0414.Read(b), TextResources.GetResource(10496), PayloadReader.ReadInt32(16672) <> 0) = PayloadReader.ReadInt32(16676) Then .Text = AppState.Settings.capt(PayloadReader.ReadInt32(16680))
                                                    If SingletonHolder0102.Compare(Sentinel0414.Read(b), TextResources.GetResource(10511), PayloadReader.ReadInt32(16684) <> 0) = PayloadReader.ReadInt32(16688) Then .Text = AppState.ActiveFan.Vorgabe.BAUFORM
                                                End With
                                            Next
                                        End If

                                    ElseIf HF = PayloadReader.ReadInt32(16692) Then
                                        c = CStr(ObjectConverter.FormatValue(.LPA5(PayloadReader.ReadInt32(16696)), TextResources.GetResource(561)))
                                    ElseIf HF = PayloadReader.ReadInt32(16700) Then
                                        c = CStr(ObjectConverter.FormatValue(.LPA6(PayloadReader.ReadInt32(16704)), TextResources.GetResource(561)))
                                    ElseIf HF = PayloadReader.ReadInt32(16708) Then
                                        c = CStr(ObjectConverter.FormatValue(AppState.ActiveFan.Vorgabe.LS, TextResources.GetResource(561)))
                                    ElseIf HF = PayloadReader.ReadInt32(16712) Then
                                        With AppState.ActiveFan.Vorgabe
                                            c = CStr(ObjectConverter.FormatValue(.Gewicht, TextResources.GetResource(561)))
                                        End With

                                    End If

                                    ' Runs for every matching control, including the LPA case
                                    ' after the BAUFORM captions have been set.
                                    a.Text = c
                                End If
                            Else
                                ' For an unselected point, matching controls are cleared so values
                                ' from an earlier fill do not remain.
                                If SingletonHolder0102.Compare(Sentinel0414.Read(a), SelfHolder110.FormatText(HFF, hh6), PayloadReader.ReadInt32(16716) <> 0) = PayloadReader.ReadInt32(16720) Then a.Text = ""
                            End If
                        Next
                    Next

                    ' Only at the last point index are the four dL_ values written to the fixed
                    ' input boxes; the box numbering does not follow the value order, for example
                    ' dL_N goes to Input3 and dL_BP to Input1.
                    If HH = AppState.MaxPointIndex Then
                        c = CStr(ObjectConverter.FormatValue(.dL_N, TextResources.GetResource(561)))
                        Input3TextBox.Text = c
                        c = CStr(ObjectConverter.FormatValue(.dL_Rho, TextResources.GetResource(561)))
                        Input2TextBox.Text = c
                        c = CStr(ObjectConverter.FormatValue(.dL_BP, TextResources.GetResource(561)))
                        Input1TextBox.Text = c
                        c = CStr(ObjectConverter.FormatValue(.dL_Dr, TextResources.GetResource(561)))
                        Input4TextBox.Text = c
                    End If


                End With


            End If


        Next


    End Sub
    ''' <summary>
    ''' Refreshes the form for the active fan. The type label comes from Vorgabe.TYP, and
    ''' FillParameterRows runs before FillControlValues, so control values are written only after
    ''' the parameter rows are filled.
    ''' </summary>
    Public Sub ShowSelection(ByVal Index As Integer)

        With AppState.ActiveFan

            'Tab befüllen

            Me.NineteenthLabel.Text = .Vorgabe.TYP
            FillParameterRows()

            Call FillControlValues()


        End With

    End Sub


End Class
End Namespace
