' Builds print document data from the active fan and this form's text boxes, then opens a preview
' or options dialog. BuildDocumentText assembles a footer string from the fan's execution flags,
' copies the header and BP texts into Kopfdaten, and shows DocumentPreviewForm, temporarily
' swapping out the header when needed. ConfirmAndStore saves a changed print language and gathers
' the option controls into a PrintOptions2 value. After MainForm4 closes, it commits that value
' and refreshes the boxes only when AppState.ShowPreview is set. Both methods work on the shared
' AppState.ActiveFan.Kopfdaten.
Namespace Ventilation
    Partial Friend Class PrintOptionsForm
        Inherits Form

        Private Sub BuildDocumentText(sender As System.Object, e As System.EventArgs)

            Dim L As String
            Dim strTemp() As String


            ' L starts from the LBA text and is reassigned by every ReplaceText call, so each step
            ' works on the result of the steps before it and the order of calls shapes the final
            ' footer.
            With AppState.ActiveFan.Vorgabe.Ausführung
                L = .LBA
                L = ReplaceText(L, "$SF$", .SFVar)
                L = ReplaceText(L, "$SF$", .EVar)
                L = ReplaceText(L, "$SF$", .LVRE)
                ' These flag-dependent steps pass only a translated text, and each runs only when
                ' its flag is true or, for ATEX and FEPA, equal to 1.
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
                ' This step depends on a print option rather than on the fan's execution data.
                If AppState.PrintOptions.DocKenn_nM Then L = ReplaceText(L, MyTRANSi.TRANSI(10605))
            End With

            With AppState.ActiveFan.Kopfdaten
                ' The finished footer is stored before any header fields are filled.
                .FussZeile = L
                .Bauform = AppState.ActiveFan.Vorgabe.BAUFORM
                .Typ = AppState.ActiveFan.Vorgabe.TYP
                .Baureihe = AppState.SpecificationList(0).BAUREIHE
                ' ReDim without Preserve creates a fresh nine-element array with indices 0 to 8,
                ' discarding any earlier header texts.
                ReDim .Kopftext(8)
                .Kopftext(0) = FirstTextBox.Text
                .Kopftext(1) = SecondTextBox.Text
                .Kopftext(2) = ThirdTextBox.Text
                .Kopftext(3) = FourthTextBox.Text
                .Kopftext(4) = FifthTextBox.Text
                ' If box four starts with a company's order prefix, it is cut down to that prefix,
                ' so with prefix "AB" the text "AB1234" becomes "AB". A later matching company
                ' overwrites an earlier match, and an empty prefix matches any text and leaves an
                ' empty string.
                For i As Integer = 0 To UBound(AppState.Companies)
                    If Strings.Left(.Kopftext(3), Len(AppState.Companies(i).PräfixAuftrag)) = AppState.Companies(i).PräfixAuftrag Then .Kopftext(3) = AppState.Companies(i).PräfixAuftrag
                Next
                .Kopftext(5) = SixthTextBox.Text
                .Kopftext(6) = SeventhTextBox.Text
                .Kopftext(7) = EighthTextBox.Text
                .Kopftext(8) = NinthTextBox.Text
                .BPtext = New String(5) {}
                .BPtext(0) = BP1TextBox.Text
                .BPtext(1) = BP2TextBox.Text
                .BPtext(2) = BP3TextBox.Text
                .BPtext(3) = BP4TextBox.Text
                .BPtext(4) = BP5TextBox.Text
                .BPtext(5) = BP6TextBox.Text

                ' strTemp keeps a reference to the filled array, because the ReDim below swaps in
                ' a new blank ten-element array for the preview when no preview is requested and
                ' loading succeeded.
                strTemp = AppState.ActiveFan.Kopfdaten.Kopftext
                If AppState.ShowPreview = False And AppState.LoadSucceeded Then ReDim AppState.ActiveFan.Kopfdaten.Kopftext(9)

                Dim result As DialogResult = My.Forms.DocumentPreviewForm.ShowDialog()
                ' Restores the filled header after the preview closes, whichever branch was taken
                ' above.
                AppState.ActiveFan.Kopfdaten.Kopftext = strTemp
            End With

        End Sub

        Private Sub ConfirmAndStore(sender As System.Object, e As System.EventArgs)

            With AppState.Settings

                ' The language is written and the settings saved only when the selection differs,
                ' so confirming with the same language skips the save.
                If .P_Lang <> .SprachenKürzel(FirstComboBox.SelectedIndex) Then
                    .P_Lang = .SprachenKürzel(FirstComboBox.SelectedIndex)
                    SaveSettings(AppState.OutputService, AppState.Settings, 0, AppState.MaterialDataSet.DataSetName & "")
                End If

            End With


            With AppState.ActiveFan.Kopfdaten
                ' The BP texts are refreshed here as well, so MainForm4 sees the current contents
                ' of the boxes.
                ReDim .BPtext(5)

                .BPtext(0) = BP1TextBox.Text
                .BPtext(1) = BP2TextBox.Text
                .BPtext(2) = BP3TextBox.Text
                .BPtext(3) = BP4TextBox.Text
                .BPtext(4) = BP5TextBox.Text
                .BPtext(5) = BP6TextBox.Text

                Dim d As AppState.PrintOptions2
                d.Dreh = RotationComboBox.SelectedIndex
                ' Val reads an empty or non-numeric box as 0, as the other readers of this box do.
                d.Stell = CInt(Val(PositionTextBox.Text))
                ' Radio and check states are stored as 1 or 0, matching the 1/0 test that
                ' BuildDocumentText applies to the execution ATEX and FEPA fields.
                If MotorPositionYesRadio.Checked Then
                    d.StellMotor = 1
                Else
                    d.StellMotor = 0
                End If
                If AtexOptionCheck.Checked Then
                    d.ATEX = 1
                Else
                    d.ATEX = 0
                End If
                If FepaOptionCheck.Checked Then
                    d.FEPA = 1
                Else
                    d.FEPA = 0
                End If
                If BlocklagerOptionCheck.Checked Then
                    d.Blocklager = 1
                Else
                    d.Blocklager = 0
                End If
                d.AKZ1 = Akz1ComboBox.Text
                d.AKZ2 = Akz2ComboBox.Text

                My.Forms.MainForm4.ShowDialog()

                ' d is committed to Options only when ShowPreview is set after the dialog closes;
                ' otherwise the collected values are dropped.
                If AppState.ShowPreview Then
                    Options = d
                    ' The boxes are refilled from Kopftext as it stands after the dialog, before
                    ' SaveToOptions and then LoadOptions run.
                    FirstTextBox.Text = .Kopftext(0)
                    SecondTextBox.Text = .Kopftext(1)
                    ThirdTextBox.Text = .Kopftext(2)
                    FourthTextBox.Text = .Kopftext(3)
                    FifthTextBox.Text = .Kopftext(4)
                    SixthTextBox.Text = .Kopftext(5)
                    SeventhTextBox.Text = .Kopftext(6)
                    EighthTextBox.Text = .Kopftext(7)
                    NinthTextBox.Text = .Kopftext(8)
                    SaveToOptions()
                    LoadOptions()
                End If

            End With

        End Sub

    End Class
End Namespace
