' Synchronises the series-specific controls on this form with the default values held in AppState.
' TransferDefaults runs in one of two modes. With RefreshVisible set and AppState initialised, it
' copies the compare fan's Vorgabe into the controls. Otherwise it writes I_Max into both fans'
' Vorgabe.Gewicht, rebuilds the ConsoleMaterials grid and totals, and then updates the controls.
' Controls are found by searching their names for resource texts, and in refresh mode they are
' also paired with the current series through their Tag.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

#Region "09 Fan Setup"

    ''' <summary>
    ''' Baureihe, I_Max and Produktname act as working variables, so the values the caller passes
    ''' can be changed or replaced inside the method.
    ''' </summary>
    Public Sub TransferDefaults(ByVal RefreshVisible As Boolean, _
                                Optional ByVal Baureihe As Integer = 0, _
                                Optional ByVal I_Max As Decimal = 0, _
                                Optional ByVal IbS_L As String = "", _
                                Optional ByVal IbS_R As String = "", _
                                Optional ByVal Produktname As String = "")
        ' Panel_Vorgaben is enabled or disabled on every call, in both modes, before any branching
        ' happens.
        Me.Panel_Vorgaben.Enabled = PayloadReader.ReadInt32(41740) <> 0
        Dim mySender As Control
        Dim TBE As CheckBox
        Dim TB As TextBox
        Dim TBL As Label
        Dim BTN As Button
        Dim i As Integer

        With AppState.CompareFan.Vorgabe
            ' The stored Gewicht is added to I_Max on every call, so passing 0 with a Gewicht of
            ' 12.5 leaves I_Max at 12.5.
            I_Max = I_Max + .Gewicht
        End With

        If RefreshVisible Then
            If AppState.IsInitialized Then
                ' When the Fehler array's upper bound exceeds the threshold, any Produktname the
                ' caller passed is replaced by a message. That message is built from PnNr and each
                ' Fehler entry, and a non-empty result later changes the button's Enabled state.
                If UBound(AppState.CompareFan.Konsole.Fehler, PayloadReader.ReadInt32(41744)) > PayloadReader.ReadInt32(41748) Then
                    Produktname = TextResources.GetResource(13816) & AppState.CompareFan.LufttechnischeDaten.PnNr.ToString & TextResources.GetResource(13843)
                    ' The start, end, dimension and step of the loop all come from PayloadReader,
                    ' and each entry is appended after a separator resource.
                    For i = PayloadReader.ReadInt32(41756) To UBound(AppState.CompareFan.Konsole.Fehler, PayloadReader.ReadInt32(41752)) Step PayloadReader.ReadInt32(41760)
                        Produktname = Produktname & TextResources.GetResource(3905) & AppState.CompareFan.Konsole.Fehler(i)
                    Next
                End If

                'Bauform
                For Each mySender In Me.Controls
                    ' Any control whose name contains this text is cast to CheckBox, so it must
                    ' actually be a CheckBox or CType throws InvalidCastException.
                    If InStr(mySender.Name, TextResources.GetResource(22161), CType(PayloadReader.ReadInt32(41764), CompareMethod)) > PayloadReader.ReadInt32(41768) Then
                        TBE = CType(mySender, CheckBox)
                        With TBE
                            If Val(CStr(.Tag)) > PayloadReader.ReadDouble(41772) Then
                                .Text = AppState.CompareFan.Vorgabe.BAUFORM
                                ' Baureihe ends up as the Tag of the last qualifying check box in
                                ' Controls order, which overrides the parameter.
                                Baureihe = CInt(.Tag)
                            End If
                        End With
                    End If
                Next

                ' This second pass depends on the Baureihe set by the first pass, which is why the
                ' two loops cannot be merged. The branches are tested in order, so a name
                ' containing several of the search texts is handled only by the first one that
                ' matches.
                For Each mySender In Me.Controls
                    If InStr(mySender.Name, TextResources.GetResource(22161), CType(PayloadReader.ReadInt32(41780), CompareMethod)) > PayloadReader.ReadInt32(41784) Then
                        TBE = CType(mySender, CheckBox)
                        With TBE
                            If Val(CStr(.Tag)) > PayloadReader.ReadDouble(41788) Then
                                If .Text = AppState.CompareFan.Vorgabe.BAUFORM Then
                                    .Checked = PayloadReader.ReadInt32(41804) <> 0
                                    .Visible = PayloadReader.ReadInt32(41808) <> 0
                                Else
                                    .Checked = PayloadReader.ReadInt32(41812) <> 0
                                    .Visible = PayloadReader.ReadInt32(41816) <> 0
                                End If
                            End If
                        End With
                    ElseIf InStr(mySender.Name, TextResources.GetResource(22178), CType(PayloadReader.ReadInt32(41820), CompareMethod)) > PayloadReader.ReadInt32(41824) Then
                        TB = CType(mySender, TextBox)
                        With TB
                            If Val(CStr(.Tag)) > PayloadReader.ReadDouble(41828) Then
                                ' Only the text box whose Tag equals Baureihe shows I_Max, while
                                ' the others of its kind are cleared.
                                If .Tag = Baureihe Then
                                    .Text = I_Max.ToString
                                    .Visible = PayloadReader.ReadInt32(41840) <> 0
                                Else
                                    .Text = ""
                                    .Visible = PayloadReader.ReadInt32(41844) <> 0
                                End If
                            End If
                        End With
                    ElseIf InStr(mySender.Name, TextResources.GetResource(22195), CType(PayloadReader.ReadInt32(41848), CompareMethod)) > PayloadReader.ReadInt32(41852) Then
                        TBL = CType(mySender, Label)
                        With TBL
                            If Val(CStr(.Tag)) > PayloadReader.ReadDouble(41856) Then
                                If .Tag = Baureihe Then
                                    ' The label for the current series shows AKZ3 from Ausführung,
                                    ' and the other labels are emptied.
                                    .Text = AppState.CompareFan.Vorgabe.Ausführung.AKZ3
                                Else
                                    .Text = ""
                                End If
                            End If
                        End With
                    ElseIf InStr(mySender.Name, TextResources.GetResource(22215), CType(PayloadReader.ReadInt32(41868), CompareMethod)) > PayloadReader.ReadInt32(41872) Then
                        BTN = CType(mySender, Button)
                        With BTN
                            If Val(CStr(.Tag)) > PayloadReader.ReadDouble(41876) Then
                                If .Tag = Baureihe Then
                                    ' The button's Enabled state depends on whether Produktname is
                                    ' empty, that is, whether an error message was built above or
                                    ' a name was passed in.
                                    If Produktname = "" Then
                                        .Enabled = PayloadReader.ReadInt32(41896) <> 0
                                    Else
                                        .Enabled = PayloadReader.ReadInt32(41900) <> 0
                                    End If
                                Else
                                    .Enabled = PayloadReader.ReadInt32(41904) <> 0
                                End If
                            End If
                        End With
                    ElseIf InStr(mySender.Name, TextResources.GetResource(22232), CType(PayloadReader.ReadInt32(41908), CompareMethod)) > PayloadReader.ReadInt32(41912) Then
                        TBL = CType(mySender, Label)
                        With TBL
                            If Val(CStr(.Tag)) > PayloadReader.ReadDouble(41916) Then
                                ' Labels whose Tag does not match keep their current text, because
                                ' no Else branch clears them.
                                If .Tag = Baureihe Then
                                    .Text = Produktname
                                End If
                            End If
                        End With
                    End If
                Next
            End If
        Else
            ' An empty IbS_R forces I_Max to zero, which also makes every matching text box below
            ' show empty text.
            If IbS_R = "" Then I_Max = 0
            With AppState.CompareFan.Vorgabe
                ' The same value is written to both the compare fan and the active fan, so their
                ' Gewicht stays equal.
                .Gewicht = I_Max
            End With
            With AppState.ActiveFan.Vorgabe
                .Gewicht = I_Max
            End With
            ' Both ConsoleMaterials calls run only after Gewicht has been written in both fans,
            ' with the grid configured before the totals are refreshed.
            ConsoleMaterials.ConfigureGrid()
            ConsoleMaterials.RefreshTotals()

            ' In this mode the controls are not filtered by Tag, so every control matching a name
            ' text is updated the same way.
            For Each mySender In Me.Controls
                If InStr(mySender.Name, TextResources.GetResource(22178), CType(PayloadReader.ReadInt32(41936), CompareMethod)) > PayloadReader.ReadInt32(41940) Then
                    TB = CType(mySender, TextBox)
                    With TB
                        ' A zero I_Max is shown as empty text instead of "0".
                        If I_Max = 0 Then
                            .Text = ""
                            .Visible = PayloadReader.ReadInt32(41948) <> 0
                        Else
                            .Text = I_Max.ToString
                            .Visible = PayloadReader.ReadInt32(41952) <> 0
                        End If
                    End With
                ElseIf InStr(mySender.Name, TextResources.GetResource(22195), CType(PayloadReader.ReadInt32(41956), CompareMethod)) > PayloadReader.ReadInt32(41960) Then
                    TBL = CType(mySender, Label)
                    With TBL
                        ' IbS_R goes directly into every matching label, including when it is
                        ' empty.
                        .Text = IbS_R
                    End With
                ElseIf InStr(mySender.Name, TextResources.GetResource(22215), CType(PayloadReader.ReadInt32(41964), CompareMethod)) > PayloadReader.ReadInt32(41968) Then
                    BTN = CType(mySender, Button)
                    With BTN
                        If Produktname = "" Then
                            .Enabled = PayloadReader.ReadInt32(41980) <> 0
                        Else
                            .Enabled = PayloadReader.ReadInt32(41984) <> 0
                        End If
                    End With
                ElseIf InStr(mySender.Name, TextResources.GetResource(22232), CType(PayloadReader.ReadInt32(41988), CompareMethod)) > PayloadReader.ReadInt32(41992) Then
                    TBL = CType(mySender, Label)
                    With TBL
                        ' Unlike the refresh path, every matching label receives Produktname even
                        ' when it is empty.
                        .Text = Produktname
                    End With
                End If
            Next
        End If
    End Sub

#End Region


End Class


End Namespace
