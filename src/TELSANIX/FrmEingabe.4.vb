Imports rvent2.Vublsadi

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the form entries into the stored operating point _bpDefaults(pos), then refreshes its
    ''' unit display. pos must be a valid index into _bpDefaults.
    ''' </summary>
    Private Sub ReadPreset(ByVal pos As Int32)
        With _bpDefaults(pos)
            .Medium = CType(MediumCBox.SelectedIndex, Medien)
            _bpDefaults(pos).EinheitSel(EinheitTypen.DruckPa).Kürzel = Einheit(EinheitTypen.DruckPa)
            _bpDefaults(pos).EinheitSel(EinheitTypen.dV_dt).Kürzel = Einheit(EinheitTypen.dV_dt)
            _bpDefaults(pos).EinheitSel(EinheitTypen.Leistung).Kürzel = Einheit(EinheitTypen.Leistung)
            _bpDefaults(pos).EinheitSel(EinheitTypen.Energie).Kürzel = Einheit(EinheitTypen.Energie)
            _bpDefaults(pos).EinheitSel(EinheitTypen.Temperatur).Kürzel = Einheit(EinheitTypen.Temperatur)
            _bpDefaults(pos).EinheitSel(EinheitTypen.Laenge_L).Kürzel = Einheit(EinheitTypen.Laenge_L)
            _bpDefaults(pos).EinheitSel(EinheitTypen.dp_rv).Kürzel = Einheit(EinheitTypen.dp_rv)
            _bpDefaults(pos).EinheitSel(EinheitTypen.dp_Out).Kürzel = Einheit(EinheitTypen.dp_Out)
            ' If neither of the first two buttons is checked, lf_selected falls through to 2.
            If Kr1_RB.Checked = True Then
                .lf_selected = 0
            ElseIf Kr2_RB.Checked = True Then
                .lf_selected = 1
            Else
                .lf_selected = 2
            End If
            If Tot_RB.Checked = True Then
                ' CDbl raises an exception on empty or non-numeric text. Only a non-zero value
                ' sets the flag.
                .ptot = CDbl(AirOptionTB.Text) <> 0
            Else
                .ptot = CDbl(AirOptionTB.Text) <> 0
            End If
            If Freiaus_RB.Checked = True Then
                .Freiansaug = CDbl(Frfd_zw_TB.Text) <> 0
            Else
                .Freiansaug = CDbl(AnschlussTB.Text) <> 0
            End If
            If KanalRB.Checked = True Then
                .SS = CDbl(seitlicher_Anschluss_TB.Text)
            ElseIf EinlaufRB.Checked = True Then
                .SS = CDbl(seitlicher_Anschluss_TB.Text)
            Else
                .SS = Umrechnen(Ausblaswinkel_CB.Text)
            End If
            .Staub = Umrechnen(StaubCB.Text)
            .MStaub = CDbl(teilchGrösse_TB.Text)
            Dim i As Int32
            ' The DruckPa and Temperatur enum values double as array positions here. The loop
            ' copies the particle size to every entry from Temperatur through _lastIndex.
            If pos = EinheitTypen.DruckPa Then
                For i = EinheitTypen.Temperatur To _lastIndex
                    _bpDefaults(i).MStaub = .MStaub
                Next
            End If
            .PStaub = CDbl(Staubgehalt_TB.Text)
            .TStaub = Einheit(EinheitTypen.Temperatur_Staub)
            ' Only the Temperatur entry receives Freq and Diff_Selected. Other entries keep their
            ' earlier values.
            If pos = EinheitTypen.Temperatur Then
                If Seitlich_RB.Checked Then
                    .Freq = CDbl(Nennlast_TB.Text)
                Else
                    .Freq = CDbl(Drehzahl_TB.Text)
                End If
                .Diff_Selected = CDbl(Diff_Ks_CB.SelectedIndex)
            End If
            .Rho_sel = Einheit(EinheitTypen.Puro) <> EuroVent.Rho_Sel
            .T_sel = Einheit(EinheitTypen.T) <> EuroVent.T_Sel
            .P_sel = Einheit(EinheitTypen.P) <> EuroVent.P_Sel
            .H_sel = Einheit(EinheitTypen.h) <> EuroVent.H_Sel
            .Kreisprozess = Einheit(EinheitTypen.Kreisprozess) <> 0
            .R = Umrechnen(RLuftTB.Text)
            .Kappa = Umrechnen(Kappa_TB.Text)
            ' The entry is divided by 100, so 50 gives 0.5.
            .lf_rel = Einheit(EinheitTypen.Hz) / 100
            .EinheitSel(EinheitTypen.DruckPa).BPval2 = Umrechnen(DP_PwTB.Text)
            .EinheitSel(EinheitTypen.dV_dt).BPval = Umrechnen(dV_dt_TB.Text)
            .EinheitSel(EinheitTypen.Leistung).BPval = Umrechnen(PN_TB.Text)
            .EinheitSel(EinheitTypen.Energie).BPval = Umrechnen(EneLeisTB.Text)
            .EinheitSel(EinheitTypen.Temperatur).BPval = Umrechnen(TschTB.Text)
            .EinheitSel(EinheitTypen.Laenge_L).BPval = Umrechnen(AnschlussTB.Text)
            ' This takes the stored dpv1, not a text box.
            .EinheitSel(EinheitTypen.dp_rv).BPval2 = .dpv1
            .Pw_Zuschlag = CDbl(P_Zuschlag_rv_TB.Text)
            .dp_Zuschlag = Umrechnen(dpv1_Zuschlag_rv1_TB.Text)
            .dpv1_Zeta = Umrechnen(Dpv1_Zeta_TB.Text)
            .EinheitSel(EinheitTypen.dp_Out).BPval2 = Umrechnen(DP_Out_TB.Text)
        End With
        ' This runs after the With block, so the display reflects the values just stored.
        Einheit_1(pos)
    End Sub

End Class
End Namespace
