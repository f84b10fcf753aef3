Imports System.Math
Imports RVent2
Imports TELSANIX.UI
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

    Friend Sub SetDiffusor(ByVal Diffusor As obj_Diffusor)
        ' _bpDefaults must already be allocated here, so slot 0 can hold the diffuser.
        _bpDefaults(0).Diffusor = Diffusor
        If Diffusor.Nr > 0 Then
            chkBp.Text = AppState.Settings.capt(0) & Lang.txt(19) & " " & AppState.Settings.capt(0) & " = " &
                                                 Diffusor.Nr
        Else
            ' A diffuser with Nr 0 or less is shown by its dimensions B1i, B2i and L. Each is
            ' scaled by the unit factor and rounded to 2 places, so 0.12345 with factor 1000 reads
            ' 123.45.
            chkBp.Text = AppState.Settings.capt(0) & Lang.txt(19) & " " & AppState.Settings.capt(0) & " = " &
                                           Math.Round(Diffusor.B1i *
                                                      DirectCast(UI.Einheit.Item("Intervall Geschwindigkeit" & "s"),
                                                             obj_Intervall).Faktor, 2) & " " & VTxt(2356) & ", " &
                                                     AppState.Settings.capt(1) & " = " & Math.Round(Diffusor.B2i *
                                                      DirectCast(UI.Einheit.Item("Intervall Geschwindigkeit" & "s"),
                                                                 obj_Intervall).Faktor, 2) & " " & VTxt(2356) & ", " &
                                                     AppState.Settings.capt(2) & " = " & Math.Round(Diffusor.L *
                                                      DirectCast(UI.Einheit.Item("Intervall Geschwindigkeit" & "s"),
                                                                 obj_Intervall).Faktor, 2) & " " & VTxt(2356)
        End If
        _flagState3 = True
    End Sub

    Private Sub RefreshEntries(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Einheit As Control
        Dim bp_Eintrag As obj_Einheit
        Dim bp_EintragB As obj_Einheit

        ' These two unit entries are saved first because ReDim without Preserve discards the whole
        ' array. They are put back after EinheitSel is taken from operating point 0.
        bp_Eintrag = _bpDefaults(0).EinheitSel(2)
        bp_EintragB = _bpDefaults(0).EinheitSel(0)
        _lastIndex = 1
        _currentIndex = 1
        ReDim _bpDefaults(10)
        ReDim _gasList(10)
        _bpDefaults(0).EinheitSel = AppState.OperatingPoints(0).Vorgabe.EinheitSel
        _bpDefaults(0).EinheitSel(2) = bp_Eintrag
        _bpDefaults(0).EinheitSel(0) = bp_EintragB
        With _bpDefaults(0)
            .Medium = 0
            .lf_selected = 0
            .ptot = False
            .Freiansaug = False
            .SS = 0
            .Rho_sel = True
            .T_sel = True
            .P_sel = True
            .H_sel = True
            .Kreisprozess = False
            .Kappa = 0
            .lf_abs = 0
            .lf_rel = 0
            .lf_tau = 0
            .Rho = 0
            .T = 0
            .P = 1
            .h = 0
            .R = Round(.P / (.Rho * (.T + 273.15)), 4)
            .EinheitSel(0).BPval = .Rho
            .EinheitSel(1).BPval = .T
            ' P is stored scaled down by 1,000,000, so the default P = 1 appears as 0.000001.
            .EinheitSel(2).BPval = .P / 1000000.0
            .EinheitSel(3).BPval = .h
            .EinheitSel(4).BPval2 = .dpv1
            .EinheitSel(40).BPval = .lf_abs * 100
            .EinheitSel(41).BPval2 = .lf_tau
            .Freq = 0
            .Regelung = 0
        End With
        ' _currentIndex was just set to 1, so frequenzButton is the one checked.
        If _currentIndex = 1 Then
            frequenzButton.Checked = True
        ElseIf _currentIndex = 2 Then
            druckButton.Checked = True
        ElseIf _currentIndex = 3 Then
            volumeButton.Checked = True
        ElseIf _currentIndex = 4 Then
            relvelButton.Checked = True
        ElseIf _currentIndex = 5 Then
            absvelButton.Checked = True
        ElseIf _currentIndex = 6 Then
            speedButton.Checked = True
        End If
        ' Every control whose name starts with "panel" needs a numeric Tag, or CInt fails. Tags
        ' 1–9 stay visible only while Tag < _lastIndex, so with _lastIndex = 1 all of them hide.
        ' Tag 10 shows and Tag 11 hides only when _lastIndex is 1.
        For Each Einheit In PanelBeiInit.Controls
            If LCase(Strings.Left(Einheit.Name, 5)) = "panel" Then
                If CInt(Einheit.Tag) < 10 And CInt(Einheit.Tag) > 0 Then
                    If CInt(Einheit.Tag) > _lastIndex - 1 Then
                        Einheit.Visible = False
                    Else
                        Einheit.Visible = True
                    End If
                ElseIf CInt(Einheit.Tag) = 10 Then
                    If _lastIndex = 1 Then
                        Einheit.Visible = True
                    Else
                        Einheit.Visible = False
                    End If
                ElseIf CInt(Einheit.Tag) = 11 Then
                    If _lastIndex = 1 Then
                        Einheit.Visible = False
                    Else
                        Einheit.Visible = True
                    End If
                End If
            End If
        Next Einheit
        ' Panels placed directly on the form only react to Tags 1–9. Tags 10 and 11 keep their
        ' current visibility.
        For Each Einheit In Me.Controls
            If LCase(Strings.Left(Einheit.Name, 5)) = "panel" Then
                If CInt(Einheit.Tag) < 10 And CInt(Einheit.Tag) > 0 Then
                    If CInt(Einheit.Tag) > _lastIndex - 1 Then
                        Einheit.Visible = False
                    Else
                        Einheit.Visible = True
                    End If
                End If
            End If
        Next Einheit

        _selectedIndex = 0
        Diffusor1Click(0)
        ReadPreset(_selectedIndex)
        GroupBox1.Enabled = True
    End Sub

End Class
End Namespace
