Namespace Ventilation
    Partial Friend Class PrintOptionsForm
        Inherits Form

        Private Sub BuildDocumentText(sender As System.Object, e As System.EventArgs)

            Dim L As String
            Dim strTemp() As String


            ' The footer starts from .LBA, and each option flag adds its translated text only when
            ' that flag is set.
            With AppState.ActiveFan.Vorgabe.Ausführung
                L = .LBA
                L = ReplaceText(L, "$SF$", .SFVar)
                L = ReplaceText(L, "$SF$", .EVar)
                L = ReplaceText(L, "$SF$", .LVRE)
                If .LVRE1x Then L = ReplaceText(L, MyTRANSi.TRANSI(10532))
                If .LVRE2x Then L = ReplaceText(L, MyTRANSi.TRANSI(10543))
                If .LVRE3x Then L = ReplaceText(L, MyTRANSi.TRANSI(10554))
                L = ReplaceText(L, "$SF$", .AKZ1)
                L = ReplaceText(L, "$SF$", .AKZ2)
                L = ReplaceText(L, "$SF$", .AKZ3)
                If .LVSR1 Then L = ReplaceText(L, MyTRANSi.TRANSI(10565))
                If .LVSR2 Then L = ReplaceText(L, MyTRANSi.TRANSI(10574))
                L = ReplaceText(L, MyTRANSi.TRANSI(11576), .Geh_Nr)
                If .Ansaugkasten Then L = ReplaceText(L, MyTRANSi.TRANSI(11585), .AK_Nr)
                If .ATEX = 1 Then L = ReplaceText(L, MyTRANSi.TRANSI(10583))
                If .FEPA = 1 Then L = ReplaceText(L, MyTRANSi.TRANSI(10594))
                If AppState.PrintOptions.DocKenn_nM Then L = ReplaceText(L, MyTRANSi.TRANSI(10605))
            End With

            With AppState.ActiveFan.Kopfdaten
                .FussZeile = L
                .Bauform = AppState.ActiveFan.Vorgabe.BAUFORM
                .Typ = AppState.ActiveFan.Vorgabe.TYP
                .Baureihe = AppState.SpecificationList(0).BAUREIHE
                ' ReDim without Preserve drops the old header texts and gives nine empty slots, 0
                ' to 8, which are refilled below.
                ReDim .Kopftext(8)
                .Kopftext(0) = CBKopftext0.Text
                .Kopftext(1) = CBKopftext1.Text
                .Kopftext(2) = CBKopftext2.Text
                .Kopftext(3) = CBKopftext3.Text
                .Kopftext(4) = CBKopftext4.Text
                ' Every company is tested and a later match overrides an earlier one. If the order
                ' text starts with a company prefix, it is cut down to that prefix, e.g. "AB-1234"
                ' with prefix "AB" becomes "AB". With no companies the loop does not run.
                For i As Integer = 0 To UBound(AppState.Companies)
                    If Strings.Left(.Kopftext(3), Len(AppState.Companies(i).PräfixAuftrag)) = AppState.Companies(i).PräfixAuftrag Then .Kopftext(3) = AppState.Companies(i).PräfixAuftrag
                Next
                .Kopftext(5) = CBKopftext5.Text
                .Kopftext(6) = CBKopftext6.Text
                .Kopftext(7) = CBKopftext7.Text
                .Kopftext(8) = CBKopftext8.Text
                .BPtext = New String(5) {}
                .BPtext(0) = TBBPtext0.Text
                .BPtext(1) = TBBPtext1.Text
                .BPtext(2) = TBBPtext2.Text
                .BPtext(3) = TBBPtext3.Text
                .BPtext(4) = TBBPtext4.Text
                .BPtext(5) = TBBPtext5.Text

                ' This keeps a reference to the filled array. The ReDim below swaps in ten empty
                ' entries, so the preview shows blank header texts, and the next line restores the
                ' filled ones afterwards.
                strTemp = AppState.ActiveFan.Kopfdaten.Kopftext
                If AppState.ShowPreview = False And AppState.LoadSucceeded Then ReDim AppState.ActiveFan.Kopfdaten.Kopftext(9)

                Dim result As DialogResult = My.Forms.DocumentPreviewForm.ShowDialog()
                AppState.ActiveFan.Kopfdaten.Kopftext = strTemp
            End With

        End Sub

        Private Sub ConfirmAndStore(sender As System.Object, e As System.EventArgs)

            With AppState.Settings

                ' Settings are written only when the language actually changes. SelectedIndex must
                ' point at an existing entry.
                If .P_Lang <> .SprachenKürzel(cboAnspreche.SelectedIndex) Then
                    .P_Lang = .SprachenKürzel(cboAnspreche.SelectedIndex)
                    SaveSettings(AppState.OutputService, AppState.Settings, 0, AppState.MaterialDataSet.DataSetName & "")
                End If

            End With


            With AppState.ActiveFan.Kopfdaten
                ' The print texts are rebuilt here as well, so they are current even when the
                ' footer builder has not run.
                ReDim .BPtext(5)

                .BPtext(0) = TBBPtext0.Text
                .BPtext(1) = TBBPtext1.Text
                .BPtext(2) = TBBPtext2.Text
                .BPtext(3) = TBBPtext3.Text
                .BPtext(4) = TBBPtext4.Text
                .BPtext(5) = TBBPtext5.Text

                Dim d As AppState.PrintOptions2
                d.FormatIndex = cboFormat.SelectedIndex
                ' CInt throws on non-numeric input.
                d.Copies = CInt(txtCopies.Text)
                If chkHeader.Checked Then
                    d.PrintHeader = 1
                Else
                    d.PrintHeader = 0
                End If
                If optFooter.Checked Then
                    d.PrintFooter = 1
                Else
                    d.PrintFooter = 0
                End If
                If optLogo.Checked Then
                    d.PrintLogo = 1
                Else
                    d.PrintLogo = 0
                End If
                If optDrawing.Checked Then
                    d.PrintDrawing = 1
                Else
                    d.PrintDrawing = 0
                End If
                d.Remark1 = txtRemark1.Text
                d.Remark2 = txtRemark2.Text

                My.Forms.DocumentOutputForm.ShowDialog()

                ' The collected options are kept only when preview is on; otherwise they are
                ' discarded.
                If AppState.ShowPreview Then
                    Options = d
                    CBKopftext0.Text = .Kopftext(0)
                    CBKopftext1.Text = .Kopftext(1)
                    CBKopftext2.Text = .Kopftext(2)
                    CBKopftext3.Text = .Kopftext(3)
                    CBKopftext4.Text = .Kopftext(4)
                    CBKopftext5.Text = .Kopftext(5)
                    CBKopftext6.Text = .Kopftext(6)
                    CBKopftext7.Text = .Kopftext(7)
                    CBKopftext8.Text = .Kopftext(8)
                    SaveToOptions()
                    LoadOptions()
                End If

            End With

        End Sub

    End Class
End Namespace
