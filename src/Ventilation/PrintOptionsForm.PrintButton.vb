' Handles a print request from the options form by storing the form's choices, filling the fan's
' header text slots, syncing the selected language and then deciding whether output may run. If
' the form check and the load state pass and the preview flag does not route to the confirmation
' loop, it rewrites the language list stored in a fan data row, checks for project changes or an
' existing PDF, and may ask the user before writing project data into that row. The local doPrint
' flag carries that decision to the final block, which previews, prints or opens a PDF.
' SelfHolder117 and HandleSlot118 are called before and after that output step.
Namespace Ventilation
    Partial Friend Class PrintOptionsForm
        Inherits Form

        ''' <summary>
        ''' doPrint starts False and is only set inside the branches below, so any path that assigns
        ''' it nothing, such as a declined confirmation, skips output entirely.
        ''' </summary>
        Private Sub PrintReport(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Dim doPrint As Boolean
            ' retry seeds the confirmation loop; the While condition compares it, as 1 or 0,
            ' against a second payload value, so both reads decide whether the loop runs at all.
            Dim retry As Boolean = PayloadReader.ReadInt32(19868) <> 0
            Dim langState As String = ""

            ' Runs first so that every later read of AppState, including the header texts and the
            ' language check, sees the values currently in the form.
            Call SaveToOptions()
            Dim filePath As String
            Dim DicAbDa As Boolean

            With AppState.ActiveFan.Kopfdaten
                ' ReDim without Preserve discards earlier header texts; each following line puts
                ' one control's text into the slot given by its payload index, so the index values
                ' must stay within the size set here.
                ReDim .BPtext(PayloadReader.ReadInt32(19872) - 1)
                .BPtext(PayloadReader.ReadInt32(19876)) = ControlHost.Execute(InstanceHolder33.Execute(Me))
                .BPtext(PayloadReader.ReadInt32(19880)) = ControlHost.Execute(InstanceHolder034.Execute(Me))
                .BPtext(PayloadReader.ReadInt32(19884)) = ControlHost.Execute(Sentinel1523.Execute(Me))
                .BPtext(PayloadReader.ReadInt32(19888)) = ControlHost.Execute(Sentinel0193.Execute(Me))
                .BPtext(PayloadReader.ReadInt32(19892)) = ControlHost.Execute(HandleSlot036.Execute(Me))
                .BPtext(PayloadReader.ReadInt32(19896)) = ControlHost.Execute(SingletonHolder0292.Execute(Me))
            End With
            With AppState.Settings
                ' Compares the stored language with the abbreviation at the selector's current
                ' index; only a difference rewrites P_Lang and saves the settings.
                If SingletonHolder0102.Run(.P_Lang, .SprachenKürzel(Sentinel023.Execute(InstanceHolder0482.Execute(Me))), PayloadReader.ReadInt32(19900) <> 0) <> PayloadReader.ReadInt32(19904) Then
                    .P_Lang = .SprachenKürzel(Sentinel023.Execute(InstanceHolder0482.Execute(Me)))
                    ' Persists the changed language at once through SettingsSaver, using a table
                    ' taken from the material data set.
                    SettingsSaver.Execute(AppState.OutputService, AppState.Settings, PayloadReader.ReadInt32(19908), Gravel.Execute(SentinelHolder065.Execute(AppState.MaterialDataSet), TextResources.GetResource(6237)))
                End If
            End With
            Dim pos, langCount As Integer
            Dim token, newLangs, langList As String
            Dim projectChanged As Boolean
            Dim listLength, listLength2 As Integer
            Dim projectBytes As Byte() = Nothing
            Dim projectText As String = Nothing

            ' Outer gate: a form condition must match its expected value and loading must have
            ' succeeded; otherwise the Else at the end assigns doPrint directly.
            If If(SentinelHolder030.Execute(Lichen.Execute(Me)), 1, 0) = PayloadReader.ReadInt32(19912) And AppState.LoadSucceeded Then
                If If(AppState.ShowPreview, 1, 0) = PayloadReader.ReadInt32(19916) Then
                    ' Repeats the prompt until retry stops matching; a loop pass only ends it by
                    ' changing retry.
                    While If(retry, 1, 0) = PayloadReader.ReadInt32(19940)
                        If CInt(OnyxBeacon.Run(TextResources.GetResource(10891), CType(PayloadReader.ReadInt32(19920), MsgBoxStyle), TextResources.GetResource(11016))) = PayloadReader.ReadInt32(19924) Then
                            ' retry and doPrint are changed only when ShowPreview is still set
                            ' after ConfirmAndStore; otherwise retry keeps its value and the
                            ' prompt is shown again.
                            Call ConfirmAndStore(ObjectValueGetter.Run(sender), e)
                            If AppState.ShowPreview Then
                                retry = PayloadReader.ReadInt32(19928) <> 0
                                doPrint = PayloadReader.ReadInt32(19932) <> 0
                            End If
                        Else
                            ' Any other answer changes retry to leave the loop without touching
                            ' doPrint.
                            retry = PayloadReader.ReadInt32(19936) <> 0
                        End If
                    End While
                Else
                    ' Scans the stored language list piece by piece, building tokens that end at
                    ' the separator returned by resource 10752.
                    langCount = PayloadReader.ReadInt32(19944)
                    token = ""
                    newLangs = ""
                    ' The list comes from one column of a row picked from the fan data table; the
                    ' same row and column are written back below.
                    langList = CedarLedger.Execute(RowValueReader.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(19948)), TextResources.GetResource(10735)))
                    ' langState starts non-empty and is cleared only if the current language is
                    ' found, so a non-empty value afterwards means the language must be added.
                    langState = TextResources.GetResource(11031)
                    listLength = SingletonHolder1232.Run(langList)
                    ' The same start, step and piece length define a token in both scans, so they
                    ' should be changed together.
                    For pos = PayloadReader.ReadInt32(19952) To listLength Step PayloadReader.ReadInt32(19984)
                        If SingletonHolder0102.Run(InstanceHolder0662.Run(langList, pos, PayloadReader.ReadInt32(19956)), TextResources.GetResource(10752), PayloadReader.ReadInt32(19960) <> 0) = PayloadReader.ReadInt32(19964) Then
                            ' langCount counts completed tokens; because of the Exit For below it
                            ' only reaches the position of the match, or the full count when
                            ' nothing matches.
                            langCount = langCount + PayloadReader.ReadInt32(19968)
                            If SingletonHolder0102.Run(token, AppState.Settings.P_Lang, PayloadReader.ReadInt32(19972) <> 0) = PayloadReader.ReadInt32(19976) Then
                                langState = ""
                                Exit For
                            End If
                            ' The token is reset after each separator, so text after the last
                            ' separator is never compared.
                            token = ""
                        Else
                            ' Pieces that are not the separator are appended to the current token.
                            token = SelfHolder110.FormatText(token, InstanceHolder0662.Run(langList, pos, PayloadReader.ReadInt32(19980)))
                        End If
                    Next
                    ' Language not found: it is appended to the end of the list, followed by the
                    ' separator, and written back.
                    If SingletonHolder0102.Run(langState, "", PayloadReader.ReadInt32(19988) <> 0) <> PayloadReader.ReadInt32(19992) Then
                        RowValueSetter.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(19996)), TextResources.GetResource(10735), HandleSlot012.Run(AppState.Settings.P_Lang, TextResources.GetResource(10752), langList))
                    ElseIf langCount > PayloadReader.ReadInt32(20000) Then
                        newLangs = SelfHolder110.FormatText(AppState.Settings.P_Lang, TextResources.GetResource(10752))
                        token = ""
                        listLength2 = SingletonHolder1232.Run(langList)
                        For pos = PayloadReader.ReadInt32(20004) To listLength2 Step PayloadReader.ReadInt32(20040)
                            If SingletonHolder0102.Run(InstanceHolder0662.Run(langList, pos, PayloadReader.ReadInt32(20008)), TextResources.GetResource(10752), PayloadReader.ReadInt32(20012) <> 0) = PayloadReader.ReadInt32(20016) Then
                                ' Empty tokens and repeats of the current language are dropped, so
                                ' the rebuilt list has it once, at the front.
                                If SingletonHolder0102.Run(token, "", PayloadReader.ReadInt32(20020) <> 0) <> PayloadReader.ReadInt32(20024) And SingletonHolder0102.Run(token, AppState.Settings.P_Lang, PayloadReader.ReadInt32(20028) <> 0) <> PayloadReader.ReadInt32(20032) Then newLangs = HandleSlot012.Run(newLangs, token, TextResources.GetResource(10752))
                                token = ""
                            Else
                                token = SelfHolder110.FormatText(token, InstanceHolder0662.Run(langList, pos, PayloadReader.ReadInt32(20036)))
                            End If
                        Next
                        RowValueSetter.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(20044)), TextResources.GetResource(10735), newLangs)
                        ' This marker is checked again after the summary step to decide whether
                        ' options are reloaded and settings saved.
                        langState = TextResources.GetResource(11034)
                    End If
                    ' projectChanged is one of the triggers for the save and confirmation path
                    ' below.
                    projectChanged = Dell.Execute(AppState.ProjectService, AppState.ProjectFan, AppState.ActiveFan, AppState.PrintOptions)

                    ' Five parts are built and passed to Sentinel073; the same construction is
                    ' repeated in the PDF branch, so both should stay in step.
                    Dim DIC_Abfrage As String() = New String(PayloadReader.ReadInt32(20048) - 1) {}
                    DIC_Abfrage(PayloadReader.ReadInt32(20052)) = GetPdfPath(CedarLedger.Execute(RowValueReader.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(20056)), TextResources.GetResource(11037))), BooleanConverter.Run(RowValueReader.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(20060)), TextResources.GetResource(10684))))
                    DIC_Abfrage(PayloadReader.ReadInt32(20064)) = CedarLedger.Execute(RowValueReader.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(20068)), TextResources.GetResource(11037)))
                    DIC_Abfrage(PayloadReader.ReadInt32(20072)) = TextResources.GetResource(3343)
                    DIC_Abfrage(PayloadReader.ReadInt32(20076)) = AppState.Settings.P_Lang
                    DIC_Abfrage(PayloadReader.ReadInt32(20080)) = TextResources.GetResource(10699)
                    DicAbDa = FallbackHolder05.Run(Sentinel073.Run(DIC_Abfrage))

                    ' Any one of these triggers starts the save path; when none is true, the Else
                    ' below assigns doPrint directly.
                    If projectChanged Or AppState.IsCalculated Or AppState.AllowEdit Or AppState.IsFirstRun Or SingletonHolder0102.Run(langState, "", PayloadReader.ReadInt32(20084) <> 0) <> PayloadReader.ReadInt32(20088) Or If(DicAbDa, 1, 0) = PayloadReader.ReadInt32(20092) Then
                        ' The row's user column is compared with the logged-in user's name; a
                        ' mismatch only shows a message and leaves doPrint unassigned.
                        If SingletonHolder0102.Run(CedarLedger.Execute(RowValueReader.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(20096)), TextResources.GetResource(6617))), AppState.CurrentUserData.Benutzername, PayloadReader.ReadInt32(20100) <> 0) <> PayloadReader.ReadInt32(20104) Then
                            Call OnyxBeacon.Run(TextResources.GetResource(11044), CType(PayloadReader.ReadInt32(20108), MsgBoxStyle), TextResources.GetResource(11016))
                        Else
                            ' Only the expected answer to this prompt continues; any other reply
                            ' ends without output.
                            If CInt(OnyxBeacon.Run(TextResources.GetResource(11161), CType(PayloadReader.ReadInt32(20112), MsgBoxStyle), TextResources.GetResource(11016))) = PayloadReader.ReadInt32(20116) Then
                                Dim display As TELSANIX.FrmAnzeige = My.Forms.FrmAnzeige
                                Dim printSelection As AppState.PrintOptions2
                                Dim screenFlag As Boolean = PayloadReader.ReadInt32(20120) <> 0
                                display.ApplyScreenOptions(screenFlag)
                                ' projectText and projectBytes are read after these calls when the
                                ' row columns are written.
                                Dim saved As Boolean = Sentinel1402.Execute(AppState.ProjectService, AppState.ActiveFan, projectText)
                                Dim serialized As Boolean = ProjectSerializer.Execute(AppState.ProjectService, AppState.ProjectFan, AppState.PathSettings, projectBytes, AppState.ActiveFan, AppState.ScreenOptions, AppState.PrintOptions)
                                Dim row As DataRow = SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(20124))
                                ' langList is reused here to hold the text produced from
                                ' projectBytes.
                                langList = ""
                                ' If converting projectBytes throws, a message is shown and the
                                ' click ends before anything is written to the row.
                                Try
                                    langList = SingletonHolder042.Run(projectBytes)
                                Catch ex As Exception
                                    Call OnyxBeacon.Run(ex.Message, MsgBoxStyle.Critical, TextResources.GetResource(11016))
                                    Exit Sub
                                End Try
                                ' Writes the project data, the series index and a control's text
                                ' into the row before the header texts are refreshed from it.
                                RowValueSetter.Execute(row, TextResources.GetResource(6596), Sentinel091.Run())
                                RowValueSetter.Execute(row, TextResources.GetResource(11286), langList)
                                RowValueSetter.Execute(row, TextResources.GetResource(11307), projectText)
                                RowValueSetter.Execute(row, TextResources.GetResource(4151), AppState.ActiveSeriesIndex)
                                RowValueSetter.Execute(row, TextResources.GetResource(11324), ControlHost.Execute(Sentinel0112.Execute(Me)))
                                ' HandleSlot139 is called with a form control and a header text
                                ' slot; the slot at 20136 is rebuilt from the row's values before
                                ' being passed on at 20140.
                                HandleSlot139.Execute(InstanceHolder0692.Execute(Me), AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(20128)))
                                HandleSlot139.Execute(HandleSlot101.Execute(Me), AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(20132)))
                                AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(20136)) = HandleSlot012.Run(ObjectConverter.Run(ObjectValueGetter.Run(RowValueReader.Execute(row, TextResources.GetResource(6596))), TextResources.GetResource(6607)), TextResources.GetResource(6610), CedarLedger.Execute(RowValueReader.Execute(row, TextResources.GetResource(6617))))
                                HandleSlot139.Execute(InstanceHolder0693.Execute(Me), AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(20140)))
                                ' Clears the local reference to the row once its values have been
                                ' copied out.
                                row = Nothing
                                With printSelection
                                    .Dreh = Sentinel023.Execute(InstanceHolder0372.Execute(Me))
                                    .Stell = Sentinel0802.Run(ControlTextReader.Execute(InstanceHolder0432.Execute(Me)))
                                    ' Each checkbox state is turned into one of two payload
                                    ' integers rather than a Boolean.
                                    If BoolValueReader.Execute(InstanceHolder098.Execute(Me)) Then
                                        .StellMotor = PayloadReader.ReadInt32(20144)
                                    Else
                                        .StellMotor = PayloadReader.ReadInt32(20148)
                                    End If
                                    If SentinelHolder030.Execute(SentinelHolder071.Execute(Me)) Then
                                        .ATEX = PayloadReader.ReadInt32(20152)
                                    Else
                                        .ATEX = PayloadReader.ReadInt32(20156)
                                    End If
                                    If SentinelHolder030.Execute(SingletonHolder118.Execute(Me)) Then
                                        .FEPA = PayloadReader.ReadInt32(20160)
                                    Else
                                        .FEPA = PayloadReader.ReadInt32(20164)
                                    End If
                                    If SentinelHolder030.Execute(InstanceHolder057.Execute(Me)) Then
                                        .Blocklager = PayloadReader.ReadInt32(20168)
                                    Else
                                        .Blocklager = PayloadReader.ReadInt32(20172)
                                    End If
                                    .AKZ1 = ControlTextReader.Execute(InstanceHolder068.Execute(Me))
                                    .AKZ2 = ControlTextReader.Execute(SingletonHolder0422.Execute(Me))
                                End With
                                ' The summary result is compared with an empty string; only on a
                                ' match are the options taken over and doPrint assigned.
                                If SingletonHolder0102.Run(ProjectOperations.BuildProjectSummary(PayloadReader.ReadInt32(20176) <> 0, printSelection, PayloadReader.ReadInt32(20180)), "", PayloadReader.ReadInt32(20184) <> 0) = PayloadReader.ReadInt32(20188) Then
                                    Options = printSelection
                                    doPrint = PayloadReader.ReadInt32(20192) <> 0
                                    ' Same triggers as the outer check, except langState is now
                                    ' tested against the reorder marker set when the list was
                                    ' rebuilt.
                                    If projectChanged Or AppState.IsCalculated Or AppState.AllowEdit Or AppState.IsFirstRun Or SingletonHolder0102.Run(langState, TextResources.GetResource(11034), PayloadReader.ReadInt32(20196) <> 0) <> PayloadReader.ReadInt32(20200) Then
                                        Call LoadOptions()
                                        ' Saving after LoadOptions stores the settings in their
                                        ' reloaded state.
                                        SettingsSaver.Execute(AppState.OutputService, AppState.Settings, PayloadReader.ReadInt32(20204), Gravel.Execute(SentinelHolder065.Execute(AppState.MaterialDataSet), TextResources.GetResource(6237)))
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' No trigger present, so no save is needed and doPrint is set straight
                        ' from the payload.
                        doPrint = PayloadReader.ReadInt32(20208) <> 0
                    End If
                End If
            Else
                doPrint = PayloadReader.ReadInt32(20212) <> 0
            End If
            If doPrint Then
                ' Called before any output; the matching call at the end of the block passes a
                ' different payload flag and value.
                SelfHolder117.Run(Me, PayloadReader.ReadInt32(20216) <> 0)
                HandleSlot118.Execute(Me, Sentinel0923.Run())
                With AppState.PrintOptions
                    If If(AppState.IsServerMode, 1, 0) = PayloadReader.ReadInt32(20220) Then
                        With AppState.ActiveFan.Motor
                            ' In the selected server mode, a motor weight above the payload limit
                            ' combined with a build type that differs from resource 3248 shows a
                            ' warning; output still continues.
                            If If(Not (.Gewicht <= PayloadReader.ReadSingle(20224)), 1, 0) = PayloadReader.ReadInt32(20228) And SingletonHolder0102.Run(AppState.ActiveFan.Vorgabe.BAUFORM, TextResources.GetResource(3248), PayloadReader.ReadInt32(20232) <> 0) <> PayloadReader.ReadInt32(20236) Then
                                Call OnyxBeacon.Run(AppState.Settings.capt(PayloadReader.ReadInt32(20240)), CType(PayloadReader.ReadInt32(20244), MsgBoxStyle), TextResources.GetResource(11345))
                            End If
                        End With
                    End If
                    ' With preview set or the load flag matching, the report is produced first and
                    ' then, for preview or PDF, a fixed file in the temp path is opened.
                    If .Vorschau Or If(AppState.LoadSucceeded, 1, 0) = PayloadReader.ReadInt32(20248) Then
                        Call PrintReport("")
                        If .Vorschau Or .pdf Then
                            filePath = SelfHolder110.FormatText(AppState.PathSettings.TempPath, TextResources.GetResource(10708))
                            Try
                                Sentinel0964.Run(filePath)
                            Catch ex As Exception
                            End Try
                        End If
                    Else
                        If AppState.PrintOptions.pdf Then
                            ' Builds the same five-part path used for the earlier existence check,
                            ' then opens the resulting file.
                            filePath = GetPdfPath(CedarLedger.Execute(RowValueReader.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(20252)), TextResources.GetResource(11037))), BooleanConverter.Run(RowValueReader.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(20256)), TextResources.GetResource(10684))))
                            Dim pdfParts As String() = New String(PayloadReader.ReadInt32(20260) - 1) {}
                            pdfParts(PayloadReader.ReadInt32(20264)) = filePath
                            pdfParts(PayloadReader.ReadInt32(20268)) = CedarLedger.Execute(RowValueReader.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(20272)), TextResources.GetResource(11037)))
                            pdfParts(PayloadReader.ReadInt32(20276)) = TextResources.GetResource(3343)
                            pdfParts(PayloadReader.ReadInt32(20280)) = AppState.Settings.P_Lang
                            pdfParts(PayloadReader.ReadInt32(20284)) = TextResources.GetResource(10699)
                            filePath = Sentinel073.Run(pdfParts)
                            Try
                                Sentinel0964.Run(filePath)
                            Catch ex As Exception
                                ' If the file cannot be opened, two caption texts are shown
                                ' through FallbackHolder17 instead of printing.
                                FallbackHolder17.Run(AppState.Settings.capt(PayloadReader.ReadInt32(20288)), AppState.Settings.capt(PayloadReader.ReadInt32(20292)))
                            End Try
                        Else
                            ' Without the PDF option the report is printed directly.
                            Call PrintReport("")
                        End If
                    End If
                End With
                ' Runs after every output branch, including those whose errors were caught above.
                SelfHolder117.Run(Me, PayloadReader.ReadInt32(20296) <> 0)
                HandleSlot118.Execute(Me, HandleSlot146.Run())
            End If
        End Sub
    End Class
End Namespace
