' Manages the numbered operating-point buttons on the entry form: selecting a point, hiding the
' last one or revealing the next. Selection runs ReadPreset for the outgoing point and
' PopulateEntryControls for the incoming one, then restyles the point buttons. The hide and show
' branches also toggle the RBtnBP option buttons for points 2 to 6 and the add and delete buttons.
' Each call ends by recounting visible points into _lastIndex and resizing _bpDefaults and
' _gasList to that count.
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe

    ''' <summary>
    ''' Tags 0 to 48 are the point buttons and select point Tag + 1; 49 hides the last visible
    ''' point, 50 shows the next hidden one.
    ''' </summary>
    Private Sub Sub_AnmeldeButtonsEinAus(ByVal index As Integer)
        Dim i As Integer
        Dim iNeu As Integer = 0
        Dim ctlButton As Button
        Dim gefunden As Boolean
        Dim iAltMax As Integer

        If index < 49 Then
            ' Einzelbilder
            If index + 1 <> _selectedIndex Then
                ' A _selectedIndex below 1 means no point is selected yet, so ReadPreset is
                ' skipped before switching.
                If _selectedIndex >= 1 Then
                    Call ReadPreset(_selectedIndex)
                End If
                _selectedIndex = index + 1
                Call PopulateEntryControls(_selectedIndex)

                For Each ctlButton In PanelBP.Controls
                    If Mid(ctlButton.Name, 1, 5) = "CmdBP" Then
                        'Neu suchen
                        If CInt(ctlButton.Tag) < 49 And CInt(ctlButton.Tag) >= 0 Then
                            If CInt(ctlButton.Tag) + 1 = _selectedIndex Then
                                ctlButton.FlatStyle = FlatStyle.Standard
                                ctlButton.BackColor = Color.LightGray
                            Else
                                ctlButton.FlatStyle = FlatStyle.Flat
                                ctlButton.BackColor = SystemColors.Control
                            End If
                        End If
                    End If
                Next ctlButton
            End If
        ElseIf index = 49 Then
            gefunden = False
            ' Points are removed only while a second point exists.
            If CmdBP1.Visible Then
                ' Scans down from the highest tag and stops at the first visible button, which is
                ' the last shown point. Tags below _selectedIndex - 1 are never reached, so only
                ' the selected point or later points can be hidden.
                For i = 48 To _selectedIndex - 1 Step -1
                    For Each ctlButton In PanelBP.Controls
                        If CInt(ctlButton.Tag) = i And ctlButton.Visible Then
                            ctlButton.Visible = False
                            If ctlButton.Tag = 1 Then
                                RBtnBP2.Visible = False
                                ' A hidden point's option cannot stay checked, so the check falls
                                ' back to RBtnBP1.
                                If RBtnBP2.Checked Then RBtnBP1.Checked = True
                            ElseIf ctlButton.Tag = 2 Then
                                RBtnBP3.Visible = False
                                If RBtnBP3.Checked Then RBtnBP1.Checked = True
                            ElseIf ctlButton.Tag = 3 Then
                                RBtnBP4.Visible = False
                                If RBtnBP4.Checked Then RBtnBP1.Checked = True
                            ElseIf ctlButton.Tag = 4 Then
                                RBtnBP5.Visible = False
                                If RBtnBP5.Checked Then RBtnBP1.Checked = True
                            ElseIf ctlButton.Tag = 5 Then
                                RBtnBP6.Visible = False
                                If RBtnBP6.Checked Then RBtnBP1.Checked = True
                            End If
                            CmdBP.Visible = True
                            gefunden = True
                            Exit For
                        End If
                    Next ctlButton
                    If gefunden Then
                        gefunden = False
                        Exit For
                    End If
                Next i
                ' After Exit For, i keeps the hidden tag. If that tag belongs to the selected
                ' point, the previous point is selected. For example, with point 3 selected and
                ' tag 2 hidden, the call passes 1 and selects point 2.
                If i = _selectedIndex - 1 Then
                    Call Sub_AnmeldeButtonsEinAus(i - 1)
                End If
            End If
            If Not CmdBP1.Visible Then CmdBPDel.Visible = False
        ElseIf index = 50 Then
            ' Finds the lowest hidden tag. iNeu stores its point number (tag 3 gives point 4) so
            ' that point can be selected at the end.
            For i = 1 To 48
                For Each ctlButton In PanelBP.Controls
                    If CInt(ctlButton.Tag) = i And Not ctlButton.Visible Then
                        iNeu = i + 1
                        ctlButton.Visible = True
                        If ctlButton.Tag = 1 Then
                            RBtnBP2.Visible = True
                        ElseIf ctlButton.Tag = 2 Then
                            RBtnBP3.Visible = True
                        ElseIf ctlButton.Tag = 3 Then
                            RBtnBP4.Visible = True
                        ElseIf ctlButton.Tag = 4 Then
                            RBtnBP5.Visible = True
                        ElseIf ctlButton.Tag = 5 Then
                            RBtnBP6.Visible = True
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
            ' The loop runs out with i = 49 only when no hidden button was found, which means all
            ' points show and the add button goes away.
            If i = 49 Then CmdBP.Visible = False
            If CmdBP1.Visible Then CmdBPDel.Visible = True
        End If

        ' Counts the first point and the visible buttons of the further points; with 3 points, both
        ' arrays get upper bound 3.
        _lastIndex = 1
        For Each ctlButton In PanelBP.Controls
            If CInt(ctlButton.Tag) < 49 And CInt(ctlButton.Tag) > 0 Then
                If ctlButton.Visible Then
                    _lastIndex += 1
                End If
            End If
        Next ctlButton

        iAltMax = UBound(_bpDefaults)
        ReDim Preserve _bpDefaults(_lastIndex)
        ' The last element's EinheitSel is sized to the same bound as element 0's.
        ReDim Preserve _bpDefaults(_lastIndex).EinheitSel(UBound(_bpDefaults(0).EinheitSel))

        ReDim Preserve _gasList(_lastIndex)
        ' Only a grown array gives its new last element a cloned copy of the first operating
        ' point's units array.
        If UBound(_bpDefaults) > iAltMax Then
            _bpDefaults(_lastIndex).EinheitSel = CType(AppState.OperatingPoints(0).Vorgabe.EinheitSel.Clone(), RVent2.obj_Einheit())
        End If

        If iNeu > 0 Then
            Call ReadPreset(iNeu)
            ' With tag iNeu - 1, the recursive call takes the selection branch, so ReadPreset runs
            ' for the old point before the new point is shown.
            Call Sub_AnmeldeButtonsEinAus(iNeu - 1)
        End If

    End Sub


End Class
End Namespace
