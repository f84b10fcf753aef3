' Sets up the form's lower panel and its selection lists in one pass. It may first reload the
' execution list, then gathers Bauform values from AppState.ControlCodes into cboBauform. Next it
' builds one column of five controls per index inside pnlRows, each placed to the right of its
' header label and given a Tag and a resource-prefixed Name. After TransferDefaults, it fills the
' combo boxes from AppState.ExecutionList arrays and from fixed values read through PayloadReader
' and TextResources, and sets their starting selections. Finally it selects the Bauform of
' CompareFan.Vorgabe, or else of an operating point, and for a match checks the column whose Tag
' equals that position and writes the weight into its text box, which relies on the columns having
' been created earlier in the same call.
Option Compare Text

Namespace Ventilation
    Partial Class ItemListForm
        Inherits System.Windows.Forms.Form

        Public Sub BuildRowControls()
            ' The Loaded flag is turned into 1 or 0 and compared with a stored value. On a match,
            ' Resize_load gets the output service, execution list, path settings and one entry of
            ' the current user's UserRechte, and Loaded is then written from another stored value.
            If If(AppState.ExecutionList.Loaded, 1, 0) = PayloadReader.ReadInt32(39776) Then
                Resize_load(AppState.OutputService, AppState.ExecutionList, AppState.PathSettings, AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(39780)))
                AppState.ExecutionList.Loaded = PayloadReader.ReadInt32(39784) <> 0
            End If

            Dim index, rowIndex As Integer
            Dim found As Boolean
            Dim itemText As String

            ' UBound takes the dimension to measure as its second argument, here read from the
            ' payload; the same pattern bounds every array loop below.
            For index = PayloadReader.ReadInt32(39792) To UBound(AppState.ControlCodes, PayloadReader.ReadInt32(39788)) Step PayloadReader.ReadInt32(39824)
                found = PayloadReader.ReadInt32(39796) <> 0
                ' Scans every item already in cboBauform. Under Option Compare Text the = on the
                ' next line ignores case, so a code with Bauform "a" matches an existing item "A".
                ' Exit For stops at the first match, leaving found at its changed value.
                For rowIndex = PayloadReader.ReadInt32(39804) To cboBauform.Items.Count - PayloadReader.ReadInt32(39800) Step PayloadReader.ReadInt32(39816)
                    If cboBauform.Items(rowIndex) = AppState.ControlCodes(index).Bauform Then
                        found = PayloadReader.ReadInt32(39812) <> 0
                        Exit For
                    End If
                Next
                ' Whether the entry is appended depends only on found compared with a stored
                ' value, so each ControlCodes entry adds at most one item per pass.
                If If(found, 1, 0) = PayloadReader.ReadInt32(39820) Then
                    cboBauform.Items.Add(AppState.ControlCodes(index).Bauform)
                End If
            Next

            Dim rowCheck As CheckBox
            Dim weightBox As TextBox
            Dim resultLabel As Label
            Dim searchButton As Button
            Dim infoLabel As Label

            ' Each index yields one column: a check box, weight text box, result label, search
            ' button and info label, each lined up with the matching header label's Top and
            ' Height.
            For index = PayloadReader.ReadInt32(39828) To PayloadReader.ReadInt32(39948) Step PayloadReader.ReadInt32(39944)
                rowCheck = New CheckBox
                pnlRows.Controls.Add(rowCheck)
                With rowCheck
                    ' Left is header Left + header Width + a scaled offset + index × (check width
                    ' + scaled gap). With a header at Left 10, Width 80 and a check box 20 wide,
                    ' index 0 starts at 90 plus the offset, and each further index adds 20 plus
                    ' the gap. Every other control in the column reuses rowCheck.Width as its
                    ' step, so the columns stay aligned.
                    .Left = CInt(lblCheckHeader.Left + lblCheckHeader.Width + PayloadReader.ReadSingle(39832) * AppState.ReferenceHeight + index * (.Width + PayloadReader.ReadSingle(39836) * AppState.ReferenceHeight))
                    .Top = lblCheckHeader.Top
                    .Height = lblCheckHeader.Height
                    ' Tag and the numbered Name carry the column number. The Bauform selection
                    ' below finds controls by Name prefix through InStr and matches the column by
                    ' Val(Tag).
                    .Tag = index + PayloadReader.ReadInt32(39840)
                    .Name = TextResources.GetResource(22161) & Trim(CStr(index + PayloadReader.ReadInt32(39844)))
                End With

                weightBox = New TextBox
                pnlRows.Controls.Add(weightBox)
                With weightBox
                    .Left = CInt(lblWeightHeader.Left + lblWeightHeader.Width + PayloadReader.ReadSingle(39848) * AppState.ReferenceHeight + index * (rowCheck.Width + PayloadReader.ReadSingle(39852) * AppState.ReferenceHeight))
                    .Top = lblWeightHeader.Top
                    .Height = lblWeightHeader.Height
                    .Tag = index + PayloadReader.ReadInt32(39856)
                    .TextAlign = CType(PayloadReader.ReadInt32(39860), HorizontalAlignment)
                    ' Text is cleared before the TextChanged handler is attached, so this
                    ' assignment does not reach OnWeightTextChanged; the later write of the weight
                    ' during the Bauform selection does.
                    .Text = ""
                    AddHandler .TextChanged, AddressOf OnWeightTextChanged
                    .Name = TextResources.GetResource(22178) & Trim(CStr(index + PayloadReader.ReadInt32(39864)))
                End With

                resultLabel = New Label
                pnlRows.Controls.Add(resultLabel)
                With resultLabel
                    .Left = CInt(lblResultHeader.Left + lblResultHeader.Width + PayloadReader.ReadSingle(39868) * AppState.ReferenceHeight + index * (rowCheck.Width + PayloadReader.ReadSingle(39872) * AppState.ReferenceHeight))
                    .Top = lblResultHeader.Top
                    .Height = lblResultHeader.Height
                    .TextAlign = CType(PayloadReader.ReadInt32(39876), ContentAlignment)
                    .Tag = index + PayloadReader.ReadInt32(39880)
                    .Text = ""
                    .Name = TextResources.GetResource(22195) & Trim(CStr(index + PayloadReader.ReadInt32(39884)))
                End With

                searchButton = New Button
                pnlRows.Controls.Add(searchButton)
                With searchButton
                    AddHandler .Click, AddressOf OnSearchClick
                    ' The button is square, with its side scaled by ReferenceHeight, and sits
                    ' below the result header rather than on its line.
                    .Height = CInt(PayloadReader.ReadSingle(39888) * AppState.ReferenceHeight)
                    .Width = .Height
                    .Left = CInt(lblResultHeader.Left + lblResultHeader.Width + PayloadReader.ReadSingle(39892) * AppState.ReferenceHeight + index * (rowCheck.Width + PayloadReader.ReadSingle(39896) * AppState.ReferenceHeight))
                    .Top = CInt(lblResultHeader.Top + lblResultHeader.Height + PayloadReader.ReadSingle(39900) * AppState.ReferenceHeight)
                    .TextAlign = CType(PayloadReader.ReadInt32(39904), ContentAlignment)
                    .Tag = index + PayloadReader.ReadInt32(39908)
                    .Text = TextResources.GetResource(22212)
                    .Visible = PayloadReader.ReadInt32(39912) <> 0
                    .Name = TextResources.GetResource(22215) & Trim(CStr(index + PayloadReader.ReadInt32(39916)))
                End With

                infoLabel = New Label
                pnlRows.Controls.Add(infoLabel)
                With infoLabel
                    .Left = CInt(lblResultHeader.Left + lblResultHeader.Width + PayloadReader.ReadSingle(39920) * AppState.ReferenceHeight + index * (rowCheck.Width + PayloadReader.ReadSingle(39924) * AppState.ReferenceHeight))
                    .Top = lblResultHeader.Top
                    .Height = lblResultHeader.Height
                    .TextAlign = CType(PayloadReader.ReadInt32(39928), ContentAlignment)
                    .Tag = index + PayloadReader.ReadInt32(39932)
                    .Text = ""
                    .Visible = PayloadReader.ReadInt32(39936) <> 0
                    .Name = TextResources.GetResource(22232) & Trim(CStr(index + PayloadReader.ReadInt32(39940)))
                End With
            Next

            TransferDefaults(PayloadReader.ReadInt32(39952) <> 0, PayloadReader.ReadInt32(39956), 0D, "", "", "")

            With AppState.ExecutionList
                For index = PayloadReader.ReadInt32(39964) To UBound(.MaterialGruppe, PayloadReader.ReadInt32(39960)) Step PayloadReader.ReadInt32(39968)
                    cboMaterialGroup.Items.Add(.MaterialGruppe(index))
                Next
                For index = PayloadReader.ReadInt32(39976) To UBound(.EVar, PayloadReader.ReadInt32(39972)) Step PayloadReader.ReadInt32(39980)
                    cboEVar.Items.Add(.EVar(index))
                Next
                For index = PayloadReader.ReadInt32(39988) To UBound(.SFVar, PayloadReader.ReadInt32(39984)) Step PayloadReader.ReadInt32(39992)
                    cboSFVar.Items.Add(.SFVar(index))
                Next
                For index = PayloadReader.ReadInt32(40000) To UBound(.Dif_Nr, PayloadReader.ReadInt32(39996)) Step PayloadReader.ReadInt32(40004)
                    cboDifNr.Items.Add(.Dif_Nr(index))
                Next
                ' Geh_Nr is two-dimensional: the loop walks its second index, while the test and
                ' the added value each use a first index read from the payload. Only entries above
                ' a stored threshold reach cboGehNr.
                For index = PayloadReader.ReadInt32(40012) To UBound(.Geh_Nr, PayloadReader.ReadInt32(40008)) Step PayloadReader.ReadInt32(40028)
                    If .Geh_Nr(PayloadReader.ReadInt32(40016), index) > PayloadReader.ReadInt32(40020) Then
                        cboGehNr.Items.Add(.Geh_Nr(PayloadReader.ReadInt32(40024), index))
                    End If
                Next
            End With

            ' CStr formats each Double with the current culture, so the decimal separator in these
            ' list entries follows the system settings; the last entry is an Int32.
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40032))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40040))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40048))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40056))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40064))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40072))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40080))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40088))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40096))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40104))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40112))))
            cboNumberList1.Items.Add(Trim(CStr(PayloadReader.ReadInt32(40120))))

            cboTextList.Items.Add(TextResources.GetResource(3343))
            cboTextList.Items.Add(TextResources.GetResource(22251))
            cboTextList.Items.Add(TextResources.GetResource(22260))
            cboTextList.Items.Add(TextResources.GetResource(22269))
            cboTextList.Items.Add(TextResources.GetResource(22278))

            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40124))))
            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40132))))
            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40140))))
            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40148))))
            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40156))))
            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40164))))
            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40172))))
            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40180))))
            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadDouble(40188))))
            cboNumberList2.Items.Add(Trim(CStr(PayloadReader.ReadInt32(40196))))

            ' SelectedIndex throws ArgumentOutOfRangeException for an index past the last item, so
            ' every list must be filled before these assignments run.
            cboEVar.SelectedIndex = PayloadReader.ReadInt32(40200)
            cboSFVar.SelectedIndex = PayloadReader.ReadInt32(40204)
            cboGehNr.SelectedIndex = PayloadReader.ReadInt32(40208)
            cboNumberList1.SelectedIndex = PayloadReader.ReadInt32(40212)
            cboTextList.SelectedIndex = PayloadReader.ReadInt32(40216)
            cboNumberList2.SelectedIndex = PayloadReader.ReadInt32(40220)
            cboDifNr.SelectedIndex = PayloadReader.ReadInt32(40224)
            optDefault.Checked = PayloadReader.ReadInt32(40228) <> 0

            Dim check As CheckBox
            Dim weight As Decimal
            Dim box As TextBox

            With AppState.CompareFan.Vorgabe
                If cboBauform.Items.Count > PayloadReader.ReadInt32(40232) Then
                    rowIndex = PayloadReader.ReadInt32(40236)
                    ' An empty BAUFORM on CompareFan.Vorgabe falls back to the Bauform of one
                    ' stored OperatingPoints entry. If no item equals it, the selection is left
                    ' unchanged here and the check further down applies.
                    If AppState.CompareFan.Vorgabe.BAUFORM = "" Then
                        For index = PayloadReader.ReadInt32(40252) To cboBauform.Items.Count - PayloadReader.ReadInt32(40248) Step PayloadReader.ReadInt32(40268)
                            itemText = CStr(cboBauform.Items(index))
                            If itemText = AppState.OperatingPoints(PayloadReader.ReadInt32(40256)).Vorgabe.BAUFORM Then
                                cboBauform.SelectedIndex = index
                                Exit For
                            End If
                        Next
                    Else
                        ' rowIndex starts at a stored default and is replaced by the position of
                        ' the first item equal to Vorgabe.BAUFORM, so the default is what gets
                        ' selected when nothing matches.
                        For index = PayloadReader.ReadInt32(40276) To cboBauform.Items.Count - PayloadReader.ReadInt32(40272) Step PayloadReader.ReadInt32(40288)
                            itemText = CStr(cboBauform.Items(index))
                            If itemText = AppState.CompareFan.Vorgabe.BAUFORM Then
                                rowIndex = index
                                Exit For
                            End If
                        Next
                        cboBauform.SelectedIndex = rowIndex
                        ' Every control in pnlRows whose Name contains the check box prefix is
                        ' cast to CheckBox. No other control in the panel may carry that prefix in
                        ' its Name, or the cast throws InvalidCastException.
                        For Each ctrl As Control In pnlRows.Controls
                            If InStr(ctrl.Name, TextResources.GetResource(22161), CType(PayloadReader.ReadInt32(40292), CompareMethod)) > PayloadReader.ReadInt32(40296) Then
                                check = CType(ctrl, CheckBox)
                                ' weight starts at zero and takes Gewicht only when it is
                                ' positive, so a zero or negative Gewicht leaves the weight text
                                ' as "0".
                                If .Gewicht > 0 Then
                                    weight = .Gewicht
                                End If
                                ' The cboBauform position is compared with the check box's Tag. If
                                ' Vorgabe.BAUFORM is the third item, rowIndex is 2, and it passes
                                ' the stored lower bound, only the check box tagged 2 is checked.
                                ' The text box with the same Tag then receives the weight (Gewicht
                                ' 12.5 gives "12.5" under a dot-separator culture) and is enabled
                                ' or disabled by a stored flag.
                                If rowIndex > PayloadReader.ReadInt32(40304) AndAlso CInt(Val(check.Tag)) = rowIndex Then
                                    check.Checked = PayloadReader.ReadInt32(40308) <> 0
                                    For Each innerCtrl As Control In pnlRows.Controls
                                        If InStr(innerCtrl.Name, TextResources.GetResource(22178), CType(PayloadReader.ReadInt32(40312), CompareMethod)) > PayloadReader.ReadInt32(40316) Then
                                            box = CType(innerCtrl, TextBox)
                                            With box
                                                If Val(.Tag) = rowIndex Then
                                                    .Text = weight.ToString()
                                                    .Enabled = PayloadReader.ReadInt32(40320) <> 0
                                                End If
                                            End With
                                        End If
                                    Next
                                End If
                            End If
                        Next
                    End If
                    ' SelectedIndex may still be −1 when the empty-BAUFORM branch found no match;
                    ' any index below a stored bound is replaced by a stored default.
                    If cboBauform.SelectedIndex < PayloadReader.ReadInt32(40324) Then cboBauform.SelectedIndex = PayloadReader.ReadInt32(40328)
                End If
            End With

            ' Only one cell of each of PriceMatrix and WeightMatrix is reset, at indices read from
            ' the payload; the other cells keep their values.
            AppState.PriceMatrix(PayloadReader.ReadInt32(40332), PayloadReader.ReadInt32(40336)) = 0
            AppState.WeightMatrix(PayloadReader.ReadInt32(40340), PayloadReader.ReadInt32(40344)) = 0
            ' chkPrint's Enabled state changes only when FanList.NVent equals a stored count;
            ' otherwise it is left as it was.
            If AppState.FanList.NVent = PayloadReader.ReadInt32(40348) Then chkPrint.Enabled = PayloadReader.ReadInt32(40352) <> 0
            ' My.Forms.SettingsForm refers to the default instance of that form, which is created
            ' on first access, so this read can construct SettingsForm.
            chkOption.Checked = My.Forms.SettingsForm.chkSetting.Checked
            chkPrint.Checked = AppState.IsPrinting
        End Sub

    End Class
End Namespace
