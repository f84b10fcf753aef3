Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits Form

    ''' <summary>
    ''' Copies every checkbox into AppState.PrintOptions. The per-page flags for DocSDat, DocMomDat,
    ''' DocAusDat and DocPreisDat and Dummy1 to Dummy3 come from fixed read values, not from
    ''' controls, so each save overwrites them.
    ''' </summary>
    Private Sub SaveToOptions()
        With AppState.PrintOptions
            .Vorschau = Me.chkVorschau.Checked
            ' Each BP checkbox writes to a slot chosen by a read index. LoadFromOptions must read
            ' the same slot back, or a choice returns on a different checkbox.
            .BP(PayloadReader.ReadInt32(18808)) = Me.chkBP1.Checked
            .BP(PayloadReader.ReadInt32(18812)) = Me.chkBP2.Checked
            .BP(PayloadReader.ReadInt32(18816)) = Me.chkBP3.Checked
            .BP(PayloadReader.ReadInt32(18820)) = Me.chkBP4.Checked
            .BP(PayloadReader.ReadInt32(18824)) = Me.chkBP5.Checked
            .BP(PayloadReader.ReadInt32(18828)) = Me.chkBP6.Checked
            .BP(PayloadReader.ReadInt32(18832)) = Me.chkBP7.Checked
            .DocNP_ESeite = Me.chkDocNP_ESeite.Checked
            .DocTDat = Me.chkDocTDat.Checked
            .DocKenn_Dklappe = Me.chkDocKenn_Dklappe.Checked
            .DocCadDat_ESeite = Me.chkDocCadDat_ESeite.Checked
            .DocTDat_ESeite = Me.chkDocTDat_ESeite.Checked
            .DocKenn = Me.chkDocKenn.Checked
            .DocKenn_ESeite = Me.chkDocKenn_ESeite.Checked
            .DocKenn_Ptot = Me.chkDocKenn_Ptot.Checked
            .DocKenn_PStat = Me.chkDocKenn_PStat.Checked
            .DocKenn_PStat2 = Me.chkDocKenn_PStat2.Checked
            .DocKenn_Pd1 = Me.chkDocKenn_Pd1.Checked
            .DocKenn_Pd2 = Me.chkDocKenn_Pd2.Checked
            .DocKenn_Dpd = Me.chkDocKenn_Dpd.Checked
            .DocKenn_Pw = Me.chkDocKenn_Pw.Checked
            .DocKenn_Etatot = Me.chkDocKenn_Etatot.Checked
            .DocKenn_EtatWv = Me.chkDocKenn_EtatWv.Checked
            .DocKenn_BP = Me.chkDocKenn_BP.Checked
            .DocKenn_AK = Me.chkDocKenn_AK.Checked
            .DocKenn_Drall = Me.chkDocKenn_Drall.Checked
            .DocKenn_DrallPw = Me.chkDocKenn_DrallPw.Checked
            .DocKenn_nReihe = Me.chkDocKenn_nReihe.Checked
            .DocKenn_EtatotLR = Me.chkDocKenn_EtatotLR.Checked
            .DocKenn_pv1 = Me.chkDocKenn_pv1.Checked
            .DocKenn_Dif = Me.chkDocKenn_Dif.Checked
            .DocKenn_nM = Me.chkDocKenn_nM.Checked
            .DocKenn_dpgleich = Me.chkDocKenn_dpgleich.Checked
            .DocSDat = Me.chkDocSDat.Checked
            .DocSDat_ESeite = PayloadReader.ReadInt32(18836) <> 0
            .DocMomDat = Me.chkDocMomDat.Checked
            .DocMomDat_ESeite = PayloadReader.ReadInt32(18840) <> 0
            .DocAusDat = Me.chkDocAusDat.Checked
            .DocAusDat_ESeite = PayloadReader.ReadInt32(18844) <> 0
            .DocPreisDat = Me.chkDocPreisDat.Checked
            .DocPreisDat_ESeite = PayloadReader.ReadInt32(18848) <> 0
            .DocCadDat = Me.chkDocCadDat.Checked
            .pdf = Me.chkPdf.Checked
            .Logo = Me.chkLogo.Checked
            .Dummy1 = PayloadReader.ReadInt32(18852) <> 0
            .Dummy2 = PayloadReader.ReadInt32(18856) <> 0
            .Dummy3 = PayloadReader.ReadInt32(18860) <> 0
        End With
    End Sub

    Private Sub LoadFromOptions()
        Dim j As Integer
        Dim i As Integer
        ' Reset on every load so a result from an earlier load does not carry over.
        _duplicatePagesFound = PayloadReader.ReadInt32(18864) <> 0
        i = AppState.ActiveFan.nBP
        j = PayloadReader.ReadInt32(18868)
        ' Walks the operating points up to nBP and compares each with an earlier one at a fixed
        ' distance. The start value of j must keep j minus that distance a valid BP index.
        Do While (j <= i)
            ' Stops at the first pair whose density comparison gives the expected result, so later
            ' points are not checked.
            If If(AppState.ActiveFan.BP(j).Daten.Rho(PayloadReader.ReadInt32(18872)) = AppState.ActiveFan.BP(j - PayloadReader.ReadInt32(18876)).Daten.Rho(PayloadReader.ReadInt32(18880)), 1, 0) = PayloadReader.ReadInt32(18884) Then
                _duplicatePagesFound = PayloadReader.ReadInt32(18888) <> 0

                Exit Do
            End If
            j += PayloadReader.ReadInt32(18892)
        Loop
        With AppState.PrintOptions
            chkVorschau.Checked = .Vorschau
            chkBP1.Checked = .BP(PayloadReader.ReadInt32(18896))
            chkBP2.Checked = .BP(PayloadReader.ReadInt32(18900))
            chkBP3.Checked = .BP(PayloadReader.ReadInt32(18904))
            chkBP4.Checked = .BP(PayloadReader.ReadInt32(18908))
            chkBP5.Checked = .BP(PayloadReader.ReadInt32(18912))
            chkBP6.Checked = .BP(PayloadReader.ReadInt32(18916))
            chkBP7.Checked = .BP(PayloadReader.ReadInt32(18920))
            chkDocNP_ESeite.Checked = .DocNP_ESeite
            chkDocTDat.Checked = .DocTDat
            chkDocKenn_Dklappe.Checked = .DocKenn_Dklappe
            chkDocCadDat_ESeite.Checked = .DocCadDat_ESeite
            chkDocTDat_ESeite.Checked = .DocTDat_ESeite
            chkDocKenn.Checked = .DocKenn
            chkDocKenn_ESeite.Checked = .DocKenn_ESeite
            ' With CAD data or logo chosen, these stored characteristic options are overwritten on
            ' load, which changes AppState.PrintOptions and not just the dialog.
            If .DocCadDat Or .Logo Then
                .DocKenn_Ptot = PayloadReader.ReadInt32(18924) <> 0
                .DocKenn_PStat = PayloadReader.ReadInt32(18928) <> 0
                .DocKenn_PStat2 = PayloadReader.ReadInt32(18932) <> 0
                .DocKenn_Pd1 = PayloadReader.ReadInt32(18936) <> 0
                .DocKenn_Pd2 = PayloadReader.ReadInt32(18940) <> 0
                .DocKenn_Dpd = PayloadReader.ReadInt32(18944) <> 0
                .DocKenn_AK = PayloadReader.ReadInt32(18948) <> 0
            End If
            ' Runs after the override above, so the checkboxes show the forced values.
            chkDocKenn_Ptot.Checked = .DocKenn_Ptot
            chkDocKenn_PStat.Checked = .DocKenn_PStat
            chkDocKenn_PStat2.Checked = .DocKenn_PStat2
            chkDocKenn_Pd1.Checked = .DocKenn_Pd1
            chkDocKenn_Pd2.Checked = .DocKenn_Pd2
            chkDocKenn_Dpd.Checked = .DocKenn_Dpd
            chkDocKenn_Pw.Checked = .DocKenn_Pw
            chkDocKenn_Etatot.Checked = .DocKenn_Etatot
            chkDocKenn_EtatWv.Checked = .DocKenn_EtatWv
            chkDocKenn_BP.Checked = .DocKenn_BP
            chkDocKenn_AK.Checked = .DocKenn_AK
            chkDocKenn_nReihe.Checked = .DocKenn_nReihe
            chkDocKenn_Drall.Checked = .DocKenn_Drall
            chkDocKenn_DrallPw.Checked = .DocKenn_DrallPw
            chkDocKenn_EtatotLR.Checked = .DocKenn_EtatotLR
            chkDocKenn_pv1.Checked = .DocKenn_pv1
            chkDocKenn_Dif.Checked = .DocKenn_Dif
            chkDocKenn_nM.Checked = .DocKenn_nM
            chkDocKenn_dpgleich.Checked = .DocKenn_dpgleich
            chkDocCadDat.Checked = .DocCadDat
            chkLogo.Checked = .Logo
            chkDocSDat.Checked = .DocSDat
            chkDocMomDat.Checked = .DocMomDat
            chkDocAusDat.Checked = .DocAusDat
            chkDocPreisDat.Checked = .DocPreisDat
            chkPdf.Checked = .pdf
            ' Must follow the assignment from DocKenn_ESeite so this state and enablement win.
            If _duplicatePagesFound Then
                chkDocKenn_ESeite.Checked = (PayloadReader.ReadInt32(18952) <> 0)
                chkDocKenn_ESeite.Enabled = (PayloadReader.ReadInt32(18956) <> 0)
            End If
            ' Only sets the group's enablement from chkDocKenn's state at load time.
            grpDocKenn.Enabled = chkDocKenn.Checked
        End With
    End Sub


End Class
End Namespace
