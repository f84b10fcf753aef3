' Moves print and document options in both directions between this form's check boxes and the
' shared AppState.PrintOptions object. SaveToOptions copies check box states into the options, and
' LoadFromOptions pushes them back into the check boxes. Before loading, LoadFromOptions scans the
' active fan's BP entries, comparing Rho values of neighbouring entries, to set
' _duplicatePagesFound, which later overrides the KennESeite box. Array indices, flag values, the
' loop start and the loop step all come from PayloadReader.ReadInt32 at fixed offsets rather than
' from literals.
Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits Form

    Private Sub SaveToOptions()
        With AppState.PrintOptions
            .Vorschau = Me.PreviewCheck.Checked
            ' Each BP slot index is read from PayloadReader, so which slot a box lands in depends
            ' on that value, and if two reads return the same index the later box wins.
            .BP(PayloadReader.ReadInt32(18808)) = Me.BP0Check.Checked
            .BP(PayloadReader.ReadInt32(18812)) = Me.BP1Check.Checked
            .BP(PayloadReader.ReadInt32(18816)) = Me.BP2Check.Checked
            .BP(PayloadReader.ReadInt32(18820)) = Me.BP3Check.Checked
            .BP(PayloadReader.ReadInt32(18824)) = Me.BP4Check.Checked
            .BP(PayloadReader.ReadInt32(18828)) = Me.BP5Check.Checked
            .BP(PayloadReader.ReadInt32(18832)) = Me.BP6Check.Checked
            .DocNP_ESeite = Me.NpeSeiteCheck.Checked
            .DocTDat = Me.PoptTdat1Check.Checked
            .DocKenn_Dklappe = Me.Popt3Check.Checked
            .DocCadDat_ESeite = Me.CaddatESeiteCheck.Checked
            .DocTDat_ESeite = Me.TdatESeiteCheck.Checked
            .DocKenn = Me.PoptKennCheck.Checked
            .DocKenn_ESeite = Me.KennESeiteCheck.Checked
            .DocKenn_Ptot = Me.KennPtCheck.Checked
            .DocKenn_PStat = Me.KennPStCheck.Checked
            .DocKenn_PStat2 = Me.KennPSt2Check.Checked
            .DocKenn_Pd1 = Me.KennPd1Check.Checked
            .DocKenn_Pd2 = Me.KennPd2Check.Checked
            .DocKenn_Dpd = Me.KennDpdCheck.Checked
            .DocKenn_Pw = Me.KennPwCheck.Checked
            .DocKenn_Etatot = Me.KennEtatotCheck.Checked
            .DocKenn_EtatWv = Me.KennEtastatCheck.Checked
            .DocKenn_BP = Me.KennBpCheck.Checked
            .DocKenn_AK = Me.KennAkCheck.Checked
            .DocKenn_Drall = Me.KennDrallCheck.Checked
            .DocKenn_DrallPw = Me.KennDrallPwCheck.Checked
            .DocKenn_nReihe = Me.KennNReiheCheck.Checked
            .DocKenn_EtatotLR = Me.KennEtatotLrCheck.Checked
            .DocKenn_pv1 = Me.KennPv1Check.Checked
            .DocKenn_Dif = Me.KennDifCheck.Checked
            .DocKenn_nM = Me.KennnMCheck.Checked
            .DocKenn_dpgleich = Me.KenndPgleichCheck.Checked
            .DocSDat = Me.PoptSdatCheck.Checked
            ' These _ESeite flags and Dummy1 to Dummy3 come from no control; each is True when its
            ' read integer is nonzero and False when it is zero.
            .DocSDat_ESeite = PayloadReader.ReadInt32(18836) <> 0
            .DocMomDat = Me.PoptMomdatCheck.Checked
            .DocMomDat_ESeite = PayloadReader.ReadInt32(18840) <> 0
            .DocAusDat = Me.PoptAusdatCheck.Checked
            .DocAusDat_ESeite = PayloadReader.ReadInt32(18844) <> 0
            .DocPreisDat = Me.PoptPreisdatCheck.Checked
            .DocPreisDat_ESeite = PayloadReader.ReadInt32(18848) <> 0
            .DocCadDat = Me.PoptCaddatCheck.Checked
            .pdf = Me.PdfCheck.Checked
            .Logo = Me.LogoCheck.Checked
            .Dummy1 = PayloadReader.ReadInt32(18852) <> 0
            .Dummy2 = PayloadReader.ReadInt32(18856) <> 0
            .Dummy3 = PayloadReader.ReadInt32(18860) <> 0
        End With
    End Sub

    Private Sub LoadFromOptions()
        Dim j As Integer
        Dim i As Integer
        ' The flag starts from a payload value and is only changed by the scan below when a
        ' matching pair is found.
        _duplicatePagesFound = PayloadReader.ReadInt32(18864) <> 0
        i = AppState.ActiveFan.nBP
        ' The scan runs j from the read start up to nBP inclusive, pairing BP(j) with the entry a
        ' read offset below it.
        j = PayloadReader.ReadInt32(18868)
        Do While (j <= i)
            ' The Rho equality is turned into 1 or 0 and compared with a read value, so the hit is
            ' either equal or unequal Rho depending on that value; with 1, for example, the first
            ' pair of BP entries whose Rho match stops the scan.
            If If(AppState.ActiveFan.BP(j).Daten.Rho(PayloadReader.ReadInt32(18872)) = AppState.ActiveFan.BP(j - PayloadReader.ReadInt32(18876)).Daten.Rho(PayloadReader.ReadInt32(18880)), 1, 0) = PayloadReader.ReadInt32(18884) Then
                ' Exit Do keeps only the first hit, so later pairs are never examined once the
                ' flag is set here.
                _duplicatePagesFound = PayloadReader.ReadInt32(18888) <> 0

                Exit Do
            End If
            j += PayloadReader.ReadInt32(18892)
        Loop
        With AppState.PrintOptions
            PreviewCheck.Checked = .Vorschau
            ' These indices mirror the reads in SaveToOptions, and a box round-trips only if both
            ' reads give the same slot.
            BP0Check.Checked = .BP(PayloadReader.ReadInt32(18896))
            BP1Check.Checked = .BP(PayloadReader.ReadInt32(18900))
            BP2Check.Checked = .BP(PayloadReader.ReadInt32(18904))
            BP3Check.Checked = .BP(PayloadReader.ReadInt32(18908))
            BP4Check.Checked = .BP(PayloadReader.ReadInt32(18912))
            BP5Check.Checked = .BP(PayloadReader.ReadInt32(18916))
            BP6Check.Checked = .BP(PayloadReader.ReadInt32(18920))
            NpeSeiteCheck.Checked = .DocNP_ESeite
            PoptTdat1Check.Checked = .DocTDat
            Popt3Check.Checked = .DocKenn_Dklappe
            CaddatESeiteCheck.Checked = .DocCadDat_ESeite
            TdatESeiteCheck.Checked = .DocTDat_ESeite
            PoptKennCheck.Checked = .DocKenn
            KennESeiteCheck.Checked = .DocKenn_ESeite
            ' When DocCadDat or Logo is set, seven DocKenn flags are overwritten in the options
            ' object itself, not just in the UI. This happens before the boxes below read them, so
            ' the forced values show on screen and remain in AppState.
            If .DocCadDat Or .Logo Then
                .DocKenn_Ptot = PayloadReader.ReadInt32(18924) <> 0
                .DocKenn_PStat = PayloadReader.ReadInt32(18928) <> 0
                .DocKenn_PStat2 = PayloadReader.ReadInt32(18932) <> 0
                .DocKenn_Pd1 = PayloadReader.ReadInt32(18936) <> 0
                .DocKenn_Pd2 = PayloadReader.ReadInt32(18940) <> 0
                .DocKenn_Dpd = PayloadReader.ReadInt32(18944) <> 0
                .DocKenn_AK = PayloadReader.ReadInt32(18948) <> 0
            End If
            KennPtCheck.Checked = .DocKenn_Ptot
            KennPStCheck.Checked = .DocKenn_PStat
            KennPSt2Check.Checked = .DocKenn_PStat2
            KennPd1Check.Checked = .DocKenn_Pd1
            KennPd2Check.Checked = .DocKenn_Pd2
            KennDpdCheck.Checked = .DocKenn_Dpd
            KennPwCheck.Checked = .DocKenn_Pw
            KennEtatotCheck.Checked = .DocKenn_Etatot
            KennEtastatCheck.Checked = .DocKenn_EtatWv
            KennBpCheck.Checked = .DocKenn_BP
            KennAkCheck.Checked = .DocKenn_AK
            KennNReiheCheck.Checked = .DocKenn_nReihe
            KennDrallCheck.Checked = .DocKenn_Drall
            KennDrallPwCheck.Checked = .DocKenn_DrallPw
            KennEtatotLrCheck.Checked = .DocKenn_EtatotLR
            KennPv1Check.Checked = .DocKenn_pv1
            KennDifCheck.Checked = .DocKenn_Dif
            KennnMCheck.Checked = .DocKenn_nM
            KenndPgleichCheck.Checked = .DocKenn_dpgleich
            PoptCaddatCheck.Checked = .DocCadDat
            LogoCheck.Checked = .Logo
            PoptSdatCheck.Checked = .DocSDat
            PoptMomdatCheck.Checked = .DocMomDat
            PoptAusdatCheck.Checked = .DocAusDat
            PoptPreisdatCheck.Checked = .DocPreisDat
            PdfCheck.Checked = .pdf
            ' This runs after KennESeiteCheck was loaded from DocKenn_ESeite, so on a hit the
            ' payload-derived checked and enabled states replace the stored option in the UI.
            If _duplicatePagesFound Then
                KennESeiteCheck.Checked = (PayloadReader.ReadInt32(18952) <> 0)
                KennESeiteCheck.Enabled = (PayloadReader.ReadInt32(18956) <> 0)
            End If
            ' Only sets the group's enablement from PoptKennCheck's state at load time.
            SecondPanel.Enabled = PoptKennCheck.Checked
        End With
    End Sub


End Class
End Namespace
