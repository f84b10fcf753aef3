Imports System.Math
Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

    Friend Sub SetDiffusor(ByVal Diffusor As obj_Diffusor)
        ' _bpDefaults must already be allocated here, so slot 0 can hold the diffuser.
        _bpDefaults(0).Diffusor = Diffusor
        If Diffusor.Nr > 0 Then
            ChkBox6.Text = AppState.Settings.capt(0) & " = " &
                                                 Diffusor.Nr
        Else
            ' A diffuser with Nr 0 or less is shown by its dimensions B1i, B2i and L. Each is
            ' given in centimetres as in the diffusor dialog and rounded to 2 places, so 0.12345
            ' reads 12.35.
            ChkBox6.Text = AppState.Settings.capt(0) & " = " &
                                           Math.Round(Diffusor.B1i * 100, 2) & ", " &
                                                     AppState.Settings.capt(1) & " = " & Math.Round(Diffusor.B2i * 100, 2) & ", " &
                                                     AppState.Settings.capt(2) & " = " & Math.Round(Diffusor.L * 100, 2)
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
        ReDim _bpDefaults(1)
        ReDim _gasList(1)
        _bpDefaults(0).EinheitSel = DirectCast(AppState.OperatingPoints(0).Vorgabe.EinheitSel.Clone(), obj_Einheit())
        _bpDefaults(0).EinheitSel(2) = bp_Eintrag
        _bpDefaults(0).EinheitSel(0) = bp_EintragB
        ' The one point left gets its own copy of the units of slot 0.
        _bpDefaults(1).EinheitSel = CType(AppState.OperatingPoints(0).Vorgabe.EinheitSel.Clone(), obj_Einheit())
        With _bpDefaults(1)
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
            .Rho = 1.205
            .T = 20
            .P = 101325
            .h = 0
            .R = Round(.P / (.Rho * (.T + 273.15)), 4)
            ' Unit slots: 1 pressure (BPval2 the pressure loss), 2 density, 3 temperature (BPval2
            ' the dew point), 4 absolute pressure in hPa, 5 altitude, 6 humidity in g/kg.
            .EinheitSel(2).BPval = .Rho
            .EinheitSel(3).BPval = .T
            .EinheitSel(4).BPval = .P / 100
            .EinheitSel(5).BPval = .h
            .EinheitSel(1).BPval2 = .dpv1
            .EinheitSel(6).BPval = .lf_abs * 1000
            .EinheitSel(3).BPval2 = .lf_tau
            .Freq = 50
            .Regelung = 0
        End With
        ' _currentIndex was just set to 1, so RBtnBP1 is the one checked.
        If _currentIndex = 1 Then
            RBtnBP1.Checked = True
        ElseIf _currentIndex = 2 Then
            RBtnBP2.Checked = True
        ElseIf _currentIndex = 3 Then
            RBtnBP3.Checked = True
        ElseIf _currentIndex = 4 Then
            RBtnBP4.Checked = True
        ElseIf _currentIndex = 5 Then
            RBtnBP5.Checked = True
        ElseIf _currentIndex = 6 Then
            RBtnBP6.Checked = True
        End If
        ' Every point button (name starting with "cmdbp") needs a numeric Tag, or CInt fails.
        ' Tags 1–9 stay visible only while Tag < _lastIndex, so with _lastIndex = 1 all of them
        ' hide. Tag 50 (add) shows and Tag 49 (remove) hides only when _lastIndex is 1.
        For Each Einheit In PanelBP.Controls
            If LCase(Strings.Left(Einheit.Name, 5)) = "cmdbp" Then
                If CInt(Einheit.Tag) < 10 And CInt(Einheit.Tag) > 0 Then
                    If CInt(Einheit.Tag) > _lastIndex - 1 Then
                        Einheit.Visible = False
                    Else
                        Einheit.Visible = True
                    End If
                ElseIf CInt(Einheit.Tag) = 50 Then
                    If _lastIndex = 1 Then
                        Einheit.Visible = True
                    Else
                        Einheit.Visible = False
                    End If
                ElseIf CInt(Einheit.Tag) = 49 Then
                    If _lastIndex = 1 Then
                        Einheit.Visible = False
                    Else
                        Einheit.Visible = True
                    End If
                End If
            End If
        Next Einheit
        ' The design-point options are numbered by their names (RBtnBP1 to RBtnBP6) and stay
        ' visible only for points that remain.
        For Each Einheit In PanelBPs.Controls
            If LCase(Strings.Left(Einheit.Name, 6)) = "rbtnbp" Then
                If CInt(Einheit.Name.Substring(6)) < 10 And CInt(Einheit.Name.Substring(6)) > 0 Then
                    If CInt(Einheit.Name.Substring(6)) > _lastIndex Then
                        Einheit.Visible = False
                    Else
                        Einheit.Visible = True
                    End If
                End If
            End If
        Next Einheit

        _selectedIndex = 0
        Sub_AnmeldeButtonsEinAus(0)
        ReadPreset(_selectedIndex)
        PanelBP.Enabled = True
    End Sub

End Class
End Namespace
