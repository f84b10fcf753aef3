' Prepares the print-options dialog when it loads, turning on the wait cursor for the whole run.
' It sets tabs, buttons and check boxes from flags read through PayloadReader and fills the
' language and printer lists. Outside server mode it checks limits and recalculates the active fan
' through RVent1.Laufrad1. When a project was loaded in preview, it copies the project fan's print
' options, header, motor and Ausführung values into the controls and parses a delimited string
' into the N array. It then calls the form's helpers in a fixed order, applies unit, rights and
' server restrictions, and finally calls PrintReport.
Namespace Ventilation
    Partial Friend Class PrintOptionsForm
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Nearly every Visible, Enabled and Checked value here is a PayloadReader read compared
        ''' with zero. Changing one of these states means changing what PayloadReader returns for
        ''' that argument, not editing a literal in this method.
        ''' </summary>
        Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Application.UseWaitCursor applies to every open form, not just this one; it is
            ' switched back at the end of the handler.
            Application.UseWaitCursor = PayloadReader.ReadInt32(17620) <> 0
            Me.Cursor = Windows.Forms.Cursors.WaitCursor

            ' Ergebnis keeps this PayloadReader value in server mode, but outside server mode the
            ' result of PruefeGrenzen replaces it. Its value later chooses between resetting
            ' Export/Send and refreshing the fan's Nb.
            Dim Ergebnis As Integer = PayloadReader.ReadInt32(17624)
            Dim i As Integer

            ' Drucker is only a scratch PrinterSettings used to probe printer names with IsValid.
            ' The name the second printer loop assigns to it is not read again in this method.
            Dim Drucker As New Printing.PrinterSettings     ' der verwendete Drucker

            ' The fifth tab is always removed, while the fourth is removed only in server mode, so
            ' the editor added below stays reachable only outside server mode.
            MainTabControl.TabPages.Remove(FifthTabPage)
            ExportButton.Visible = PayloadReader.ReadInt32(17628) <> 0
            SendButton.Visible = PayloadReader.ReadInt32(17632) <> 0
            ExportButton.Enabled = PayloadReader.ReadInt32(17636) <> 0
            SendButton.Enabled = PayloadReader.ReadInt32(17640) <> 0

            Dim Druckername As String
            Dim EinheitenUnterschiedlich As Boolean

            ' Server mode skips the limit check, so Ergebnis keeps its PayloadReader value and the
            ' Export, Send and Popt check-box flags come from the reads in this branch.
            If AppState.IsServerMode Then
                MainTabControl.TabPages.Remove(FourthTabPage)
                ExportButton.Visible = PayloadReader.ReadInt32(17644) <> 0
                SendButton.Visible = PayloadReader.ReadInt32(17648) <> 0
                PoptMomdatCheck.Visible = PayloadReader.ReadInt32(17652) <> 0
                PoptSdatCheck.Visible = PayloadReader.ReadInt32(17656) <> 0
                PoptKennCheck.Visible = PayloadReader.ReadInt32(17660) <> 0
            Else
                ' The call receives the path settings, the active fan and the form's MaxLimit,
                ' ValueTwo, PnLimit and Akz3Text fields; its return value replaces Ergebnis.
                Ergebnis = AppState.OutputService.PruefeGrenzen(AppState.PathSettings, AppState.ActiveFan, MaxLimit, ValueTwo, PnLimit, Akz3Text)
                With AppState.ActiveFan.Vorgabe
                    ' The characteristic editor is hosted on the fourth tab only for a positive
                    ' Gewicht. OnRecalculate is called with Nothing for both arguments, so it must
                    ' not depend on sender or e.
                    If .Gewicht > 0 Then
                        FourthTabPage.Controls.Add(_characteristicEditor)
                        _characteristicEditor.Dock = CType(PayloadReader.ReadInt32(17668), DockStyle)
                        _characteristicEditor.OnRecalculate(Nothing, Nothing)
                    End If
                End With
            End If

            FirstComboBox.Items.Clear()
            With AppState.Settings
                ' SprachenText and SprachenKürzel are indexed in parallel, so both need valid
                ' entries over this range. The entry whose code equals P_Lang becomes the
                ' displayed language; if none matches, the combo text is left unchanged.
                For i = PayloadReader.ReadInt32(17676) To UBound(.SprachenText, PayloadReader.ReadInt32(17672)) Step PayloadReader.ReadInt32(17688)
                    FirstComboBox.Items.Add(.SprachenText(i))
                    If .SprachenKürzel(i) = .P_Lang Then FirstComboBox.Text = .SprachenText(i)
                Next i
            End With

            ' LoadDefaults runs after the language list is filled but before the preview block,
            ' which may still change the chosen language.
            LoadDefaults()

            Dim Pos As Integer
            Dim Kuerzel As String
            Dim SprachTabelle As String
            ' In preview, a text column of the first data row is scanned character by character.
            ' Characters are collected into Kuerzel until the delimiter from resource 10752
            ' appears. That code then selects the matching language and scanning stops; if no
            ' delimiter appears, no language is selected here.
            If AppState.ShowPreview Then
                Kuerzel = ""
                SprachTabelle = CStr(AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(17692))(TextResources.GetResource(10735)))
                For Pos = PayloadReader.ReadInt32(17696) To Len(SprachTabelle) Step PayloadReader.ReadInt32(17736)
                    If Mid(SprachTabelle, Pos, PayloadReader.ReadInt32(17700)) = TextResources.GetResource(10752) Then
                        With AppState.Settings
                            For i = PayloadReader.ReadInt32(17716) To UBound(.SprachenKürzel, PayloadReader.ReadInt32(17712)) Step PayloadReader.ReadInt32(17728)
                                If .SprachenKürzel(i) = Kuerzel Then FirstComboBox.Text = .SprachenText(i)
                            Next i
                        End With
                        Exit For
                    End If
                    Kuerzel = Kuerzel & Mid(SprachTabelle, Pos, PayloadReader.ReadInt32(17732))
                Next Pos
            End If

            SecondComboBox.Items.Clear()
            ' Every installed printer is listed. The first one that passes IsValid is stored in
            ' LastMessage, but only while LastMessage is empty, so a printer chosen earlier is
            ' kept.
            For Each Druckername In Printing.PrinterSettings.InstalledPrinters
                SecondComboBox.Items.Add(Druckername)
                If AppState.LastMessage = "" Then
                    Drucker.PrinterName = Druckername
                    If Drucker.IsValid Then AppState.LastMessage = Druckername
                End If
            Next

            For Each Druckername In Printing.PrinterSettings.InstalledPrinters
                ' Picks the first printer whose upper-cased leading characters, with the count
                ' read from PayloadReader, equal resource 10755. Only Drucker changes; the combo
                ' selection does not.
                If Strings.Left(UCase(Druckername), PayloadReader.ReadInt32(17748)) = TextResources.GetResource(10755) Then
                    Drucker.PrinterName = Druckername
                    Exit For
                End If
            Next

            ' If no printer was valid and LastMessage was empty, the printer combo shows no
            ' selection.
            SecondComboBox.Text = AppState.LastMessage

            Dim Rad As RVent1.Laufrad1
            Dim Daten As System.Data.DataSet
            If AppState.IsServerMode Then
                OptionPanel.Visible = PayloadReader.ReadInt32(17760) <> 0
                SendButton.Visible = PayloadReader.ReadInt32(17764) <> 0
                PoptMomdatCheck.Visible = PayloadReader.ReadInt32(17768) <> 0
                PoptSdatCheck.Visible = PayloadReader.ReadInt32(17772) <> 0
                PoptKennCheck.Visible = PayloadReader.ReadInt32(17776) <> 0
                PrinterPanel.Visible = PayloadReader.ReadInt32(17780) <> 0
                ArchiveCheck.Visible = PayloadReader.ReadInt32(17784) <> 0
                KennPStCheck.Visible = PayloadReader.ReadInt32(17788) <> 0
                UserPanel.Visible = PayloadReader.ReadInt32(17792) <> 0
            Else
                ' A fresh DataSet is loaded with the lookup tables. The fan is designed with
                ' Auslegung when Berechnung matches the read value; otherwise it is recalculated
                ' with Nachrechnung. Nachrechnung also receives department and user name joined by
                ' resource 6208.
                Rad = New RVent1.Laufrad1()
                Daten = New System.Data.DataSet()
                Rad.LadeTabellen(Daten, AppState.LookupTable, AppState.PathSettings)
                If AppState.ActiveFan.Berechnung = PayloadReader.ReadInt32(17796) Then
                    Dim Berechnet As Integer = Rad.Auslegung(Daten, AppState.ActiveFan, AppState.LookupTable, AppState.PathSettings)
                Else
                    Rad.Nachrechnung(Daten, AppState.ActiveFan, AppState.LookupTable, AppState.CurrentUserData.Abteilung & TextResources.GetResource(6208) & AppState.CurrentUserData.Benutzername)
                End If
            End If

            Dim Rad2 As RVent1.Laufrad1
            ' A matching Ergebnis only resets Export/Send. Otherwise, above the Rechenart
            ' threshold, the speed N of the selected BP is copied, converted to Decimal, into both
            ' Vorgabe.Nb and LufttechnischeDaten.Nb before Aktualisieren refreshes the fan.
            If Ergebnis = PayloadReader.ReadInt32(17800) Then
                ExportButton.Enabled = PayloadReader.ReadInt32(17804) <> 0
                SendButton.Enabled = PayloadReader.ReadInt32(17808) <> 0
            ElseIf AppState.ActiveFan.Vorgabe.Rechenart > PayloadReader.ReadInt32(17812) Then
                AppState.ActiveFan.Vorgabe.Nb = CDec(AppState.ActiveFan.BP(PayloadReader.ReadInt32(17816)).Daten.N)
                AppState.ActiveFan.LufttechnischeDaten.Nb = AppState.ActiveFan.Vorgabe.Nb
                Rad2 = New RVent1.Laufrad1()
                Rad2.Aktualisieren(AppState.ActiveFan)
            End If

            UpdateFieldStates()

            ' The global header is assigned first; in preview it can be replaced by the project
            ' fan's header just below.
            AppState.ActiveFan.Kopfdaten = AppState.HeaderData

            Dim Messwerte As String
            Dim Wert As String
            Dim Idx As Integer
            If AppState.LoadSucceeded Then
                If AppState.ShowPreview Then
                    ' Each project part is taken over only when it is present: print options when
                    ' BP exists, header when Typ exists, and motor when its Leistung exceeds the
                    ' read threshold.
                    If IsNothing(AppState.ProjectFan.Popt.BP) = False Then AppState.PrintOptions = AppState.ProjectFan.Popt
                    If IsNothing(AppState.ProjectFan.Kopfdaten.Typ) = False Then AppState.ActiveFan.Kopfdaten = AppState.ProjectFan.Kopfdaten
                    If AppState.ProjectFan.Motor.Leistung > PayloadReader.ReadSingle(17828) Then AppState.ActiveFan.Motor = AppState.ProjectFan.Motor

                    With AppState.ActiveFan.Vorgabe.Ausführung
                        ' An exception partway through leaves the remaining Options fields as they
                        ' were, because the assignments run in sequence inside one Try.
                        Try
                            Options.Dreh = .Dreh
                            Options.Stell = .Stell
                            Options.StellMotor = .StellMotor
                            Options.ATEX = .ATEX
                            Options.FEPA = .FEPA
                            Options.Blocklager = .Blocklager
                            Options.AKZ1 = .AKZ1
                            Options.AKZ2 = .AKZ2
                        Catch ex As Exception
                        End Try
                    End With

                    With Options
                        ' Dreh is used directly as the list index, so it must lie within
                        ' RotationComboBox's items.
                        RotationComboBox.SelectedIndex = .Dreh
                        ' The sign of Stell is dropped for display, so negative and positive
                        ' positions show the same text.
                        PositionTextBox.Text = CStr(Math.Abs(.Stell))
                        If .StellMotor = PayloadReader.ReadInt32(17832) Then
                            MotorPositionYesRadio.Checked = PayloadReader.ReadInt32(17836) <> 0
                        Else
                            MotorPositionNoRadio.Checked = PayloadReader.ReadInt32(17840) <> 0
                        End If

                        If .ATEX = PayloadReader.ReadInt32(17844) Then
                            AtexOptionCheck.Checked = PayloadReader.ReadInt32(17848) <> 0
                        Else
                            AtexOptionCheck.Checked = PayloadReader.ReadInt32(17852) <> 0
                        End If

                        If .ATEX = PayloadReader.ReadInt32(17856) Then
                            AtexOptionCheck.Checked = PayloadReader.ReadInt32(17860) <> 0
                        Else
                            AtexOptionCheck.Checked = PayloadReader.ReadInt32(17864) <> 0
                        End If

                        If .FEPA = PayloadReader.ReadInt32(17868) Then
                            FepaOptionCheck.Checked = PayloadReader.ReadInt32(17872) <> 0
                        Else
                            FepaOptionCheck.Checked = PayloadReader.ReadInt32(17876) <> 0
                        End If

                        If .Blocklager = PayloadReader.ReadInt32(17880) Then
                            BlocklagerOptionCheck.Checked = PayloadReader.ReadInt32(17884) <> 0
                        Else
                            BlocklagerOptionCheck.Checked = PayloadReader.ReadInt32(17888) <> 0
                        End If

                        ' Empty AKZ values leave the combo boxes' current text untouched.
                        If .AKZ1 <> "" Then Akz1ComboBox.Text = .AKZ1
                        If .AKZ2 <> "" Then Akz2ComboBox.Text = .AKZ2
                    End With

                    AppState.AllowEdit = PayloadReader.ReadInt32(17908) <> 0
                    AppState.IsFirstRun = PayloadReader.ReadInt32(17912) <> 0

                    ' StrDaten is split on the delimiter from resource 10764. A token ends at each
                    ' delimiter or at the last character, which is appended before the check so a
                    ' trailing value is not lost. The first token sets nDrehz and resizes N; each
                    ' later token goes into the next N slot. Val yields 0 for non-numeric text.
                    If AppState.PrintOptions.DocKenn_nReihe Then
                        Try
                            Messwerte = AppState.ProjectFan.Sonstiges.StrDaten
                            With AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Kennlinienwerte.KennlinienwerteNReihe
                                Wert = ""
                                Idx = PayloadReader.ReadInt32(17920)
                                For i = PayloadReader.ReadInt32(17924) To Len(Messwerte) Step PayloadReader.ReadInt32(17972)
                                    If Mid(Messwerte, i, PayloadReader.ReadInt32(17928)) <> TextResources.GetResource(10764) Then Wert = Wert & Mid(Messwerte, i, PayloadReader.ReadInt32(17940))
                                    If Mid(Messwerte, i, PayloadReader.ReadInt32(17944)) = TextResources.GetResource(10764) Or i = Len(Messwerte) Then
                                        If Idx = PayloadReader.ReadInt32(17956) Then
                                            .nDrehz = CInt(Val(Wert))
                                            ' ReDim without Preserve discards any earlier speeds
                                            ' in N before the new ones are stored.
                                            ReDim .N(.nDrehz + PayloadReader.ReadInt32(17960) - 1)
                                            Idx = Idx + PayloadReader.ReadInt32(17964)
                                        Else
                                            .N(Idx) = CSng(Val(Wert))                     ' Drehzahlenarray
                                            Idx = Idx + PayloadReader.ReadInt32(17968)
                                        End If
                                        Wert = ""
                                    End If
                                Next i
                            End With
                        Catch ex As Exception
                            ' If parsing fails, for example because there are more tokens than N
                            ' has slots, nDrehz falls back to the PayloadReader value while N
                            ' keeps whatever was stored up to that point.
                            With AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Kennlinienwerte.KennlinienwerteNReihe
                                .nDrehz = PayloadReader.ReadInt32(17976)
                            End With
                        End Try
                    End If
                End If
            Else
                ' Without a successfully loaded project, the project button and panel are set from
                ' their flags.
                ProjectButton.Enabled = PayloadReader.ReadInt32(17980) <> 0
                ProjectPanel.Visible = PayloadReader.ReadInt32(17984) <> 0
            End If

            SyncBreathingParameters()
            ApplyHeaderValues()

            ' _isInitialized is set from one read before LoadFromOptions and from another after
            ' it, so anything that reads this field during LoadFromOptions sees the first value.
            _isInitialized = PayloadReader.ReadInt32(17988) <> 0
            LoadFromOptions()
            _isInitialized = PayloadReader.ReadInt32(17992) <> 0

            InitializeControls()
            ArrangeControls()
            ApplyLocalizedCaptions()
            ShowSelection(PayloadReader.ReadInt32(17996))

            If AppState.IsServerMode = False Then
                ' The motor is looked up by Vorgabe.ID only when it has no article number and
                ' Berechnung matches the read value; otherwise the existing motor is kept.
                If IsNothing(AppState.ActiveFan.Motor.Artikelnr) Then AppState.ActiveFan.Motor.Artikelnr = ""
                If AppState.ActiveFan.Motor.Artikelnr = "" And AppState.ActiveFan.Berechnung = PayloadReader.ReadInt32(18012) Then LoadMotor(AppState.ActiveFan.Motor, AppState.ActiveFan.Vorgabe.ID)
            Else
                PoptMomdatCheck.Checked = PayloadReader.ReadInt32(18016) <> 0
                PoptSdatCheck.Checked = PayloadReader.ReadInt32(18020) <> 0
                PoptKennCheck.Checked = PayloadReader.ReadInt32(18024) <> 0
            End If

            EinheitenUnterschiedlich = PayloadReader.ReadInt32(18028) <> 0
            ' Each BP is compared with an earlier BP on the codes of two unit selections and on
            ' ptot. The first difference sets the flag and ends the loop; with too few points the
            ' loop body never runs.
            For i = PayloadReader.ReadInt32(18032) To AppState.ActiveFan.nBP Step PayloadReader.ReadInt32(18096)
                If AppState.ActiveFan.BP(i).Vorgabe.EinheitSel(PayloadReader.ReadInt32(18036)).Kürzel <> AppState.ActiveFan.BP(i - PayloadReader.ReadInt32(18040)).Vorgabe.EinheitSel(PayloadReader.ReadInt32(18044)).Kürzel Then
                    EinheitenUnterschiedlich = PayloadReader.ReadInt32(18056) <> 0
                    Exit For
                End If
                If AppState.ActiveFan.BP(i).Vorgabe.EinheitSel(PayloadReader.ReadInt32(18060)).Kürzel <> AppState.ActiveFan.BP(i - PayloadReader.ReadInt32(18064)).Vorgabe.EinheitSel(PayloadReader.ReadInt32(18068)).Kürzel Then
                    EinheitenUnterschiedlich = PayloadReader.ReadInt32(18080) <> 0
                    Exit For
                End If
                If AppState.ActiveFan.BP(i).Vorgabe.ptot <> AppState.ActiveFan.BP(i - PayloadReader.ReadInt32(18084)).Vorgabe.ptot Then
                    EinheitenUnterschiedlich = PayloadReader.ReadInt32(18092) <> 0
                    Exit For
                End If
            Next i

            ' Mixed units or pressure types force TdatESeiteCheck to a fixed state and stop the
            ' user from changing it.
            If EinheitenUnterschiedlich Then
                TdatESeiteCheck.Checked = PayloadReader.ReadInt32(18100) <> 0
                TdatESeiteCheck.Enabled = PayloadReader.ReadInt32(18104) <> 0
            End If

            RefreshLayout()

            ' These ArchiveCheck values can still be overridden below for users with the tested
            ' right outside server mode.
            ArchiveCheck.Checked = PayloadReader.ReadInt32(18108) <> 0
            ArchiveCheck.Visible = PayloadReader.ReadInt32(18112) <> 0

            ' Without admin rights, the Ausdat and Preisdat checks are fixed and locked, and the
            ' option panel is set from its flag.
            If AppState.HasAdminRights = False Then
                PoptAusdatCheck.Checked = PayloadReader.ReadInt32(18120) <> 0
                PoptAusdatCheck.Enabled = PayloadReader.ReadInt32(18124) <> 0
                PoptPreisdatCheck.Checked = PayloadReader.ReadInt32(18128) <> 0
                PoptPreisdatCheck.Enabled = PayloadReader.ReadInt32(18132) <> 0
                OptionPanel.Visible = PayloadReader.ReadInt32(18136) <> 0
            End If

            If AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(18140)) And AppState.IsServerMode = False Then
                ArchiveCheck.Visible = PayloadReader.ReadInt32(18148) <> 0
                ArchiveCheck.Enabled = PayloadReader.ReadInt32(18152) <> 0
            End If

            For i = PayloadReader.ReadInt32(18156) To AppState.ActiveFan.nBP Step PayloadReader.ReadInt32(18172)
                With AppState.ActiveFan.BP(i).Vorgabe
                    ' Any point that is free-suction, lacks ptot or has Diff_Selected fixes and
                    ' locks KennPStCheck; only the first such point is needed.
                    If .Freiansaug Or .ptot = False Or .Diff_Selected Then
                        KennPStCheck.Checked = PayloadReader.ReadInt32(18164) <> 0
                        KennPStCheck.Enabled = PayloadReader.ReadInt32(18168) <> 0
                        Exit For
                    End If
                End With
            Next i

            ' This runs after the server and rights checks, so it has the last word on OptionPanel.
            If AppState.IsInitialized = False Then OptionPanel.Visible = PayloadReader.ReadInt32(18180) <> 0

            ' PrintReport runs while the wait cursor is still active, so the cursor stays busy for
            ' the report as well.
            PrintReport()

            ' The wait cursor is cleared only here, after every step above has finished.
            Application.UseWaitCursor = PayloadReader.ReadInt32(18184) <> 0
            Me.Cursor = Windows.Forms.Cursors.Arrow
        End Sub
    End Class
End Namespace
