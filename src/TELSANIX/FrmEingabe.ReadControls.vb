Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the form entries into the stored operating point _bpDefaults(pos), then refreshes its
    ''' unit display. pos must be a valid index into _bpDefaults.
    ''' </summary>
    Private Sub ReadPreset(ByVal pos As Int32)
        With _bpDefaults(pos)
            .Medium = CBox1.SelectedIndex
            ' Unit slots follow the unit table: volume flow, pressure, density, temperature,
            ' absolute pressure, altitude, humidity, power.
            _bpDefaults(pos).EinheitSel(0).Kürzel = CBox2.Text
            _bpDefaults(pos).EinheitSel(1).Kürzel = CBox3.Text
            _bpDefaults(pos).EinheitSel(2).Kürzel = CBox8.Text
            _bpDefaults(pos).EinheitSel(3).Kürzel = CBox9.Text
            _bpDefaults(pos).EinheitSel(4).Kürzel = CBox10.Text
            _bpDefaults(pos).EinheitSel(5).Kürzel = CBox11.Text
            _bpDefaults(pos).EinheitSel(6).Kürzel = CBox12.Text
            _bpDefaults(pos).EinheitSel(7).Kürzel = CBox13.Text
            ' If neither of the first two buttons is checked, lf_selected falls through to 2.
            If OBox1.Checked = True Then
                .lf_selected = 0
            ElseIf OBox2.Checked = True Then
                .lf_selected = 1
            Else
                .lf_selected = 2
            End If
            If OBox4.Checked = True Then
                .ptot = True
            Else
                .ptot = False
            End If
            If OBox6.Checked = True Then
                .Freiansaug = True
            Else
                .Freiansaug = False
            End If
            ' The suction-side share is 0 or 100 percent, or the entered value.
            If OBox8.Checked = True Then
                .SS = 0
            ElseIf OBox9.Checked = True Then
                .SS = 100
            Else
                .SS = AppState.ToNumber(TBox12.Text)
            End If
            .Staub = AppState.ToNumber(TBox17.Text)
            .MStaub = CBox4.SelectedIndex
            Dim i As Int32
            ' The dust kind is entered on the first point only and copied to every point.
            If pos = 1 Then
                For i = 1 To _lastIndex
                    _bpDefaults(i).MStaub = .MStaub
                Next
            End If
            .PStaub = ChkBox8.Checked
            .TStaub = TBox13.Text
            ' Only the first point receives Freq and Diff_Selected. Other entries keep their
            ' earlier values.
            If pos = 1 Then
                If OBox12.Checked Then
                    .Freq = 60
                Else
                    .Freq = 50
                End If
                .Diff_Selected = ChkBox6.Checked
            End If
            .Rho_sel = ChkBox1.Checked
            .T_sel = ChkBox2.Checked
            .P_sel = ChkBox3.Checked
            .H_sel = ChkBox4.Checked
            .Kreisprozess = ChkBox5.Checked
            .R = AppState.ToNumber(TBox1.Text)
            .Kappa = AppState.ToNumber(TBox2.Text)
            ' The entry is divided by 100, so 50 gives 0.5.
            .lf_rel = AppState.ToNumber(TBox4.Text) / 100
            .EinheitSel(3).BPval2 = AppState.ToNumber(TBox5.Text)
            .EinheitSel(0).BPval = AppState.ToNumber(TBox6.Text)
            .EinheitSel(1).BPval = AppState.ToNumber(TBox7.Text)
            .EinheitSel(2).BPval = AppState.ToNumber(TBox11.Text)
            .EinheitSel(3).BPval = AppState.ToNumber(TBox14.Text)
            .EinheitSel(4).BPval = AppState.ToNumber(TBox15.Text)
            .EinheitSel(5).BPval = AppState.ToNumber(TBox16.Text)
            .EinheitSel(6).BPval = AppState.ToNumber(TBox3.Text)
            .dp_Zuschlag = AppState.ToNumber(TBox9.Text)
            .dpv1_Zeta = AppState.ToNumber(TBox10.Text)
            .EinheitSel(1).BPval2 = AppState.ToNumber(TBox8.Text)
        End With
        ' This runs after the With block, so the display reflects the values just stored.
        Einheitenausschreiben(pos)
    End Sub

    ''' <summary>
    ''' Takes factor and decimals of the units chosen for point nr from the unit table, shows the
    ''' pressure unit beside the pressure loss and the temperature unit beside the dew point, and
    ''' shows the point's calculated values. For air the humidity and the gas constant of the
    ''' humid air are worked out, and the values calculated again with that gas constant.
    ''' </summary>
    Private Sub Einheitenausschreiben(ByVal nr As Integer)
        UnitFactorLoader.Apply(AppState.OutputService, _bpDefaults(nr).EinheitSel, AppState.Settings.Einheiten)
        Label17.Text = CBox3.Text
        Label5.Text = CBox9.Text
        Volumenstrom_Berechnen_Normal(nr)
        If _bpDefaults(nr).Medium = 0 Then
            StatikVorgaben(nr)
            Volumenstrom_Berechnen_Normal(nr)
        End If
    End Sub

End Class
End Namespace
