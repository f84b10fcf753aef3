Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe

    ''' <summary>
    ''' Tags 1 to 48 are the point buttons and select point Tag + 5; 49 hides the last visible
    ''' point, 50 shows the next hidden one.
    ''' </summary>
    Private Sub Sub_AnmeldeButtonsEinAus(ByVal index As Integer)
        Dim i As Integer
        Dim iNeu As Integer = 0
        Dim ctlButton As Button
        Dim gefunden As Boolean
        Dim iAltMax As Integer

        If index > 0 Then
            MainForm.Sub_Objektfarbe(Me, MainForm.Color_Active)
        Else
            MainForm.Sub_Objektfarbe(Me, MainForm.Color_LightGrey)
        End If

        If index < 49 Then
            ' Einzelbilder
            If index + 5 <> _selectedIndex Then
                ' ReadPreset runs with the old index, before _selectedIndex moves to the new
                ' point.
                If _selectedIndex >= 26 Then
                    Call ReadPreset(_selectedIndex)
                End If
                _selectedIndex = index + 5
                Call PopulateEntryControls(_selectedIndex)

                For Each ctlButton In Me.Controls
                    If Mid(ctlButton.Name, 1, 13) = "AnmeldeButton" Then
                        'Neu suchen
                        If CInt(ctlButton.Tag) < 49 And CInt(ctlButton.Tag) > 0 Then
                            ' The selected button is drawn standard and grey, all others flat in
                            ' the active colour.
                            If CInt(ctlButton.Tag) + 5 = _selectedIndex Then
                                ctlButton.FlatStyle = FlatStyle.Standard
                                ctlButton.BackColor = MainForm.Color_LightGrey
                            Else
                                ctlButton.FlatStyle = FlatStyle.Flat
                                ctlButton.BackColor = MainForm.Color_active
                            End If
                        End If
                    End If
                Next ctlButton
            End If
        ElseIf index = 49 Then
            gefunden = False
            If chkAnmeldelisteExport.Visible Then
                ' Hides only the highest visible button, from tag 48 down to the current point's
                ' tag.
                For i = 48 To _selectedIndex - 5 Step -1
                    For Each ctlButton In Me.Controls
                        If CInt(ctlButton.Tag) = i And ctlButton.Visible Then
                            ctlButton.Visible = False
                            If ctlButton.Tag = 1 Then
                                optBP1.Visible = False
                                ' A hidden point's option cannot stay checked, so the check falls
                                ' back to optBP0.
                                If optBP1.Checked Then optBP0.Checked = True
                            ElseIf ctlButton.Tag = 2 Then
                                optBP2.Visible = False
                                If optBP2.Checked Then optBP0.Checked = True
                            ElseIf ctlButton.Tag = 3 Then
                                optBP3.Visible = False
                                If optBP3.Checked Then optBP0.Checked = True
                            ElseIf ctlButton.Tag = 4 Then
                                optBP4.Visible = False
                                If optBP4.Checked Then optBP0.Checked = True
                            ElseIf ctlButton.Tag = 5 Then
                                optBP5.Visible = False
                                If optBP5.Checked Then optBP0.Checked = True
                            End If
                            btnBPNeu.Visible = True
                            gefunden = True
                            Exit For
                        End If
                    Next ctlButton
                    If gefunden Then
                        gefunden = False
                        Exit For
                    End If
                Next i
                ' Exit For leaves i at the hidden tag, so this holds when the current point was
                ' removed, and selection moves to the button below it.
                If i = _selectedIndex - 5 Then
                    Call Sub_AnmeldeButtonsEinAus(i - 1)
                End If
            End If
            If Not chkAnmeldelisteExport.Visible Then lblAnmeldeliste.Visible = False
        ElseIf index = 50 Then
            For i = 1 To 48
                For Each ctlButton In Me.Controls
                    If CInt(ctlButton.Tag) = i And Not ctlButton.Visible Then
                        iNeu = i + 5
                        ctlButton.Visible = True
                        If ctlButton.Tag = 1 Then
                            optBP1.Visible = True
                        ElseIf ctlButton.Tag = 2 Then
                            optBP2.Visible = True
                        ElseIf ctlButton.Tag = 3 Then
                            optBP3.Visible = True
                        ElseIf ctlButton.Tag = 4 Then
                            optBP4.Visible = True
                        ElseIf ctlButton.Tag = 5 Then
                            optBP5.Visible = True
                        End If
                        gefunden = True
                        Exit For
                    End If
                Next ctlButton
                If gefunden Then
                    gefunden = False
                    Exit For
                End If
            Next i
            ' i reaches 49 only when no hidden button was found.
            If i = 49 Then btnBPNeu.Visible = False
            If chkAnmeldelisteExport.Visible Then lblAnmeldeliste.Visible = True
        End If

        ' Counts visible point buttons; with 3 visible, both arrays get upper bound 3.
        _lastIndex = 0
        For Each ctlButton In Me.Controls
            If CInt(ctlButton.Tag) < 49 And CInt(ctlButton.Tag) > 0 Then
                If ctlButton.Visible Then
                    _lastIndex += 1
                End If
            End If
        Next ctlButton

        iAltMax = UBound(_bpDefaults)
        ReDim Preserve _bpDefaults(_lastIndex)
        ReDim Preserve _bpDefaults(_lastIndex).EinheitSel(UBound(_bpDefaults(0).EinheitSel) + 2)

        ReDim Preserve _gasList(_lastIndex)
        ' Only when the array grew does the new last element take EinheitSel from point 0.
        If UBound(_bpDefaults) > iAltMax Then
            _bpDefaults(_lastIndex).EinheitSel = AppState.OperatingPoints(0).Vorgabe.EinheitSel
        End If

        If iNeu > 0 Then
            Call ReadPreset(iNeu)
            ' Recursion with a tag below 49 selects the newly shown point.
            Call Sub_AnmeldeButtonsEinAus(iNeu - 5)
        End If

    End Sub


End Class
End Namespace
