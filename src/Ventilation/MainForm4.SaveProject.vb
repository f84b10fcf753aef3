' Saves the active fan's project when the confirm button is clicked. It first reformats three form
' fields, then builds a report name and owner from one of two field sets, picked by a boolean
' control, and asks the project data service about them. That answer, the deputies found in
' AppState.Representatives and the current user's rights decide whether the save goes on; the save
' can also end after a confirmation prompt. When it goes on, the active fan's header text array is
' rebuilt from the form and the report is serialized. One row of the fan data set then receives
' the header fields, the decoded report definition, the image data and the selected languages.
' Last, print options from PrintOptionsForm go with the overwrite flag to
' ProjectOperations.BuildProjectSummary.
Namespace Ventilation
Partial Friend Class MainForm4
    Inherits Form

    ''' <summary>
    ''' Despite its name this handles _confirmButton.Click, not form load; each later read of the
    ''' form's text controls sees the values reformatted by the first three statements.
    ''' </summary>
    Private Sub HandleFormLoad(ByVal sender As Object, ByVal unused As EventArgs) Handles _confirmButton.Click
        ' Each of these three statements reads a control's text, passes it through TextFormatter
        ' and writes the result back into the same control, so the rest of the method works on
        ' formatted text.
        InstanceHolder065.Invoke(Sentinel0944.Invoke(Me), TextFormatter.Run(NectarMarker.Invoke(Sentinel0944.Invoke(Me))))
        HandleSlot139.Invoke(InstanceHolder050.Invoke(Me), TextFormatter.Run(ControlHost.Invoke(InstanceHolder050.Invoke(Me))))
        InstanceHolder065.Invoke(HandleSlot142.Invoke(Me), TextFormatter.Run(NectarMarker.Invoke(HandleSlot142.Invoke(Me))))

        Dim overwrite As Boolean
        Dim reportName As String
        Dim ownerName As String
        ' The same boolean control is checked again when the row is written, so the two branches
        ' here and there must stay in step: one uses the fields from InstanceHolder062 and
        ' Sentinel0944 with the owner taken from InstanceHolder050, the other uses SelfHolder137
        ' and HandleSlot142 with a fixed resource string as owner.
        If BoolValueReader.Invoke(SentinelHolder145.Invoke(Me)) Then
            reportName = SelfHolder110.Run(ControlHost.Invoke(InstanceHolder062.Invoke(Me)), NectarMarker.Invoke(Sentinel0944.Invoke(Me)))
            ownerName = ControlHost.Invoke(InstanceHolder050.Invoke(Me))
        Else
            reportName = SelfHolder110.Run(ControlHost.Invoke(SelfHolder137.Invoke(Me)), NectarMarker.Invoke(HandleSlot142.Invoke(Me)))
            ownerName = TextResources.GetString(561)
        End If
        ' storedUser is read from a column of a row in a table of AppState.FanDataSet; the row
        ' found again later is then overwritten by this save.
        Dim storedUser As String = StringConvert.Run(RowValueReader.Invoke(SingletonHolder0582.Invoke(Sentinel1274.Invoke(Gravel.Invoke(SentinelHolder065.Invoke(AppState.FanDataSet), TextResources.GetString(6545))), PayloadReader.ReadInt32(60508)), TextResources.GetString(6617)))
        Dim userName As String = AppState.CurrentUserData.Benutzername
        Dim reportBytes As Byte() = Nothing
        ' The whole save, including every prompt, is skipped when the comparison of reportName
        ' with an empty string gives the configured result; otherwise reportBytes stays Nothing
        ' and nothing is written.
        If SingletonHolder0102.Run(reportName, "", PayloadReader.ReadInt32(60512) <> 0) <> PayloadReader.ReadInt32(60516) Then
            ' The boolean result of this call picks the path: when True, the deputy check and the
            ' prompts below run; when False, overwrite is set directly without asking.
            If Sentinel0544.Invoke(AppState.ProjectDataService, reportName, ownerName, AppState.PathSettings, storedUser) Then
                ' Both deputy values start as resource strings, so the comparison below still has
                ' values when no representative entry matches.
                Dim ownerDeputy As String = TextResources.GetString(27245)
                Dim userDeputy As String = TextResources.GetString(27258)
                ' From here on userName is the stored user, not the logged-in user, and this is
                ' the name written into the Sentinel029 control later.
                userName = storedUser
                Dim lastIndex As Integer = SentinelHolder141.Run(AppState.Representatives, PayloadReader.ReadInt32(60520))
                ' Every representative is visited with no early exit, so when several entries
                ' match the same user, the last one's Vertretung wins.
                For index As Integer = PayloadReader.ReadInt32(60524) To lastIndex Step PayloadReader.ReadInt32(60560)
                    ' This catches the deputy of the stored user, but only from entries whose
                    ' Vertretung does not compare as empty, so blank entries cannot wipe out the
                    ' default.
                    If SingletonHolder0102.Run(AppState.Representatives(index).Benutzername, storedUser, PayloadReader.ReadInt32(60528) <> 0) = PayloadReader.ReadInt32(60532) And SingletonHolder0102.Run(AppState.Representatives(index).Vertretung, "", PayloadReader.ReadInt32(60536) <> 0) <> PayloadReader.ReadInt32(60540) Then
                        ownerDeputy = AppState.Representatives(index).Vertretung
                    End If
                    ' This is the same test for the logged-in user's own entry, filling
                    ' userDeputy.
                    If SingletonHolder0102.Run(AppState.Representatives(index).Benutzername, AppState.CurrentUserData.Benutzername, PayloadReader.ReadInt32(60544) <> 0) = PayloadReader.ReadInt32(60548) And SingletonHolder0102.Run(AppState.Representatives(index).Vertretung, "", PayloadReader.ReadInt32(60552) <> 0) <> PayloadReader.ReadInt32(60556) Then
                        userDeputy = AppState.Representatives(index).Vertretung
                    End If
                Next
                ' The three tests are joined with And, not AndAlso, so each comparison and the
                ' rights lookup always run. The branch compares the stored user with the current
                ' user, ownerDeputy with userDeputy, and one entry of UserRechte against a
                ' configured value.
                If SingletonHolder0102.Run(storedUser, AppState.CurrentUserData.Benutzername, PayloadReader.ReadInt32(60564) <> 0) <> PayloadReader.ReadInt32(60568) And SingletonHolder0102.Run(ownerDeputy, userDeputy, PayloadReader.ReadInt32(60572) <> 0) <> PayloadReader.ReadInt32(60576) And If(AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(60580)), 1, 0) = PayloadReader.ReadInt32(60584) Then
                    ' In this branch the prompt only informs the user; overwrite is set from a
                    ' fixed value whatever the box returns.
                    Dim answer As MsgBoxResult = OnyxBeacon.Run(AppState.TranslateText(TextResources.GetString(27269)), CType(PayloadReader.ReadInt32(60588), MsgBoxStyle), AppState.TranslateText(TextResources.GetString(11016)))
                    overwrite = PayloadReader.ReadInt32(60592) <> 0
                Else
                    ' Here the user's answer, compared with a configured result code, decides the
                    ' overwrite flag.
                    If CInt(OnyxBeacon.Run(AppState.TranslateText(TextResources.GetString(27451)), CType(PayloadReader.ReadInt32(60596), MsgBoxStyle), AppState.TranslateText(TextResources.GetString(11016)))) = PayloadReader.ReadInt32(60600) Then
                        overwrite = PayloadReader.ReadInt32(60604) <> 0
                    Else
                        overwrite = PayloadReader.ReadInt32(60608) <> 0
                    End If
                End If
            Else
                overwrite = PayloadReader.ReadInt32(60612) <> 0
            End If
            ' Nothing below runs unless overwrite is True, so a declined prompt leaves the fan,
            ' the data row and the print options unchanged.
            If overwrite Then
                With AppState.ActiveFan.Kopfdaten
                    ' ReDim without Preserve throws away the previous header texts, so every index
                    ' that is not assigned below becomes Nothing.
                    ReDim .Kopftext(PayloadReader.ReadInt32(60616) - 1)
                    ' Three controls are filled before their text is copied into the header and
                    ' the row: one with a formatted value, one with the current user's Name and
                    ' one with userName. Moving these lines lower would copy stale text.
                    HandleSlot139.Invoke(SingletonHolder097.Invoke(Me), ObjectConverter.Run(Sentinel091.Run(), TextResources.GetString(6607)))
                    HandleSlot139.Invoke(SelfHolder070.Invoke(Me), AppState.CurrentUserData.Name)
                    HandleSlot139.Invoke(Sentinel029.Invoke(Me), userName)
                    ' The header entry gets the combined report name when the Sentinel0944 field
                    ' does not compare as empty, and that field's raw value otherwise.
                    If SingletonHolder0102.Run(NectarMarker.Invoke(Sentinel0944.Invoke(Me)), "", PayloadReader.ReadInt32(60620) <> 0) <> PayloadReader.ReadInt32(60624) Then
                        .Kopftext(PayloadReader.ReadInt32(60628)) = SelfHolder110.Run(ControlHost.Invoke(InstanceHolder062.Invoke(Me)), NectarMarker.Invoke(Sentinel0944.Invoke(Me)))
                    Else
                        .Kopftext(PayloadReader.ReadInt32(60632)) = NectarMarker.Invoke(Sentinel0944.Invoke(Me))
                    End If
                    .Kopftext(PayloadReader.ReadInt32(60636)) = ControlHost.Invoke(InstanceHolder050.Invoke(Me))
                    ' When the resource text is found in this header entry past the configured
                    ' position, two other header entries are cleared.
                    If TextPositionFinder.Run(.Kopftext(PayloadReader.ReadInt32(60640)), TextResources.GetString(6188), CType(PayloadReader.ReadInt32(60644), CompareMethod)) > PayloadReader.ReadInt32(60648) Then
                        .Kopftext(PayloadReader.ReadInt32(60652)) = ""
                        .Kopftext(PayloadReader.ReadInt32(60656)) = ""
                    End If
                    ' This entry joins the text now in the SingletonHolder097 control with the
                    ' text in Sentinel029, which was just set to userName, using a resource
                    ' separator.
                    .Kopftext(PayloadReader.ReadInt32(60660)) = HandleSlot012.Run(ControlHost.Invoke(SingletonHolder097.Invoke(Me)), TextResources.GetString(6610), ControlHost.Invoke(Sentinel029.Invoke(Me)))
                    .Kopftext(PayloadReader.ReadInt32(60664)) = ControlHost.Invoke(SingletonHolder020.Invoke(Me))
                    ' If the HandleSlot142 field compares as empty, both of its header entries are
                    ' set to empty strings so no text survives from the other branch.
                    If SingletonHolder0102.Run(NectarMarker.Invoke(HandleSlot142.Invoke(Me)), "", PayloadReader.ReadInt32(60668) <> 0) <> PayloadReader.ReadInt32(60672) Then
                        .Kopftext(PayloadReader.ReadInt32(60676)) = ControlHost.Invoke(SelfHolder137.Invoke(Me))
                        .Kopftext(PayloadReader.ReadInt32(60680)) = SelfHolder110.Run(ControlHost.Invoke(SelfHolder137.Invoke(Me)), NectarMarker.Invoke(HandleSlot142.Invoke(Me)))
                    Else
                        .Kopftext(PayloadReader.ReadInt32(60684)) = ""
                        .Kopftext(PayloadReader.ReadInt32(60688)) = ""
                    End If
                    .Kopftext(PayloadReader.ReadInt32(60692)) = ControlHost.Invoke(InstanceHolder61.Invoke(Me))
                    .Kopftext(PayloadReader.ReadInt32(60696)) = ControlHost.Invoke(NotesBoxAccessor.Invoke(Me))
                    .Kopftext(PayloadReader.ReadInt32(60700)) = ControlHost.Invoke(CedarTide.Invoke(Me))
                    .Kopftext(PayloadReader.ReadInt32(60704)) = ControlHost.Invoke(EmailBoxAccessor.Invoke(Me))
                End With
                Dim seriesCount As Integer = Salvia.Invoke(AppState.ProjectService, AppState.FanDataSet, AppState.ActiveSeriesIndex, AppState.CurrentUserData)
                Dim imageData As String = ""
                Dim displayForm As TELSANIX.FrmAnzeige = My.Forms.FrmAnzeige
                displayForm.ApplyScreenOptions(PayloadReader.ReadInt32(60708) <> 0)
                ' imageData starts empty and is passed to the service with the active fan; its
                ' value after this call is what gets stored in the row further down.
                Sentinel1402.Invoke(AppState.ProjectService, AppState.ActiveFan, imageData)
                ' reportBytes is handed to the serializer together with the fan, paths and screen
                ' and print options, and is decoded into the definition column afterwards.
                ReportSerializer.Invoke(AppState.ProjectService, AppState.ProjectFan, AppState.PathSettings, reportBytes, AppState.ActiveFan, AppState.ScreenOptions, AppState.PrintOptions)
                ' This fetches the row from the same table and column set used for storedUser, so
                ' the save updates that record in place.
                Dim row As DataRow = SingletonHolder0582.Invoke(Sentinel1274.Invoke(Gravel.Invoke(SentinelHolder065.Invoke(AppState.FanDataSet), TextResources.GetString(6545))), PayloadReader.ReadInt32(60712))
                RowWriter.Invoke(row, TextResources.GetString(27589), _firmNumber)
                ' This mirrors the branch at the start of the method: each side writes the flag,
                ' the report name, the owner and the combined fields from its own set of controls.
                If BoolValueReader.Invoke(SentinelHolder145.Invoke(Me)) Then
                    RowWriter.Invoke(row, TextResources.GetString(10684), PayloadReader.ReadInt32(60716) <> 0)
                    RowWriter.Invoke(row, TextResources.GetString(6562), SelfHolder110.Run(ControlHost.Invoke(InstanceHolder062.Invoke(Me)), NectarMarker.Invoke(Sentinel0944.Invoke(Me))))
                    RowWriter.Invoke(row, TextResources.GetString(6589), ControlHost.Invoke(InstanceHolder050.Invoke(Me)))
                    RowWriter.Invoke(row, TextResources.GetString(27104), "")
                    RowWriter.Invoke(row, TextResources.GetString(11037), HandleSlot133.Run(ControlHost.Invoke(InstanceHolder062.Invoke(Me)), TextFormatter.Run(NectarMarker.Invoke(Sentinel0944.Invoke(Me))), TextResources.GetString(3343), TextFormatter.Run(ControlHost.Invoke(InstanceHolder050.Invoke(Me)))))
                    RowWriter.Invoke(row, TextResources.GetString(27600), HandleSlot012.Run(TextFormatter.Run(NectarMarker.Invoke(Sentinel0944.Invoke(Me))), TextResources.GetString(3343), TextFormatter.Run(ControlHost.Invoke(InstanceHolder050.Invoke(Me)))))
                Else
                    RowWriter.Invoke(row, TextResources.GetString(10684), PayloadReader.ReadInt32(60720) <> 0)
                    RowWriter.Invoke(row, TextResources.GetString(6562), SelfHolder110.Run(ControlHost.Invoke(SelfHolder137.Invoke(Me)), NectarMarker.Invoke(HandleSlot142.Invoke(Me))))
                    RowWriter.Invoke(row, TextResources.GetString(6589), TextResources.GetString(561))
                    RowWriter.Invoke(row, TextResources.GetString(27104), HandleSlot133.Run(ControlHost.Invoke(InstanceHolder062.Invoke(Me)), NectarMarker.Invoke(Sentinel0944.Invoke(Me)), TextResources.GetString(3343), TextFormatter.Run(ControlHost.Invoke(InstanceHolder050.Invoke(Me)))))
                    RowWriter.Invoke(row, TextResources.GetString(11037), SelfHolder110.Run(ControlHost.Invoke(SelfHolder137.Invoke(Me)), TextFormatter.Run(NectarMarker.Invoke(HandleSlot142.Invoke(Me)))))
                    RowWriter.Invoke(row, TextResources.GetString(27600), TextFormatter.Run(NectarMarker.Invoke(HandleSlot142.Invoke(Me))))
                End If
                ' This column was already written in both branches; this later write replaces that
                ' value with the two header entries joined by the resource separator.
                RowWriter.Invoke(row, TextResources.GetString(27104), HandleSlot012.Run(TextFormatter.Run(AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(60724))), TextResources.GetString(3343), TextFormatter.Run(AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(60728)))))
                ' From here on every column is read back from the form controls, including those
                ' filled at the start of the header block, so those controls must be set first.
                RowWriter.Invoke(row, TextResources.GetString(6596), SelfHolder082.Run(ControlHost.Invoke(SingletonHolder097.Invoke(Me))))
                RowWriter.Invoke(row, TextResources.GetString(14393), TextFormatter.Run(ControlHost.Invoke(SelfHolder070.Invoke(Me))))
                RowWriter.Invoke(row, TextResources.GetString(6617), TextFormatter.Run(ControlHost.Invoke(Sentinel029.Invoke(Me))))
                RowWriter.Invoke(row, TextResources.GetString(15499), TextFormatter.Run(ControlTextReader.Invoke(Sentinel0334.Invoke(Me))))
                RowWriter.Invoke(row, TextResources.GetString(27123), TextFormatter.Run(ControlTextReader.Invoke(SingletonHolder145.Invoke(Me))))
                RowWriter.Invoke(row, TextResources.GetString(27140), TextFormatter.Run(ControlHost.Invoke(NotesBoxAccessor.Invoke(Me))))
                RowWriter.Invoke(row, TextResources.GetString(27167), TextFormatter.Run(ControlHost.Invoke(InstanceHolder61.Invoke(Me))))
                RowWriter.Invoke(row, TextResources.GetString(27202), TextFormatter.Run(ControlHost.Invoke(CedarTide.Invoke(Me))))
                RowWriter.Invoke(row, TextResources.GetString(11324), TextFormatter.Run(ControlHost.Invoke(SingletonHolder020.Invoke(Me))))
                RowWriter.Invoke(row, TextResources.GetString(27219), TextFormatter.Run(ControlHost.Invoke(EmailBoxAccessor.Invoke(Me))))
                Dim definition As String = ""
                ' Any exception while decoding is shown to the user and the save stops before
                ' the definition column is written.
                Try
                    definition = SingletonHolder042.Run(reportBytes)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                ' This runs only when decoding succeeded; on failure the method has already left
                ' after showing the message.
                RowWriter.Invoke(row, TextResources.GetString(11286), definition)
                RowWriter.Invoke(row, TextResources.GetString(11307), imageData)
                RowWriter.Invoke(row, TextResources.GetString(4151), AppState.ActiveSeriesIndex)

                ' The language list starts from P_Lang combined with a separator resource. Each
                ' checked list entry whose code compares differently from P_Lang is then combined
                ' onto it with the same separator, so P_Lang is never added twice.
                Dim languages As String = SelfHolder110.Run(AppState.Settings.P_Lang, TextResources.GetString(10752))
                ' The upper bound is the list's count less a configured amount, and it indexes
                ' both the checked state and AppState.Settings.SprachenKürzel, so the list and the
                ' code array must stay in the same order.
                Dim lastLanguage As Integer = SelfHolder107.Invoke(Lilac.Invoke(Sentinel1323.Invoke(Me))) - PayloadReader.ReadInt32(60732)
                For langIndex As Integer = PayloadReader.ReadInt32(60736) To lastLanguage Step PayloadReader.ReadInt32(60748)
                    If InstanceHolder09.Invoke(Sentinel1323.Invoke(Me), langIndex) Then
                        If SingletonHolder0102.Run(AppState.Settings.P_Lang, AppState.Settings.SprachenKürzel(langIndex), PayloadReader.ReadInt32(60740) <> 0) <> PayloadReader.ReadInt32(60744) Then
                            languages = HandleSlot012.Run(languages, AppState.Settings.SprachenKürzel(langIndex), TextResources.GetString(10752))
                        End If
                    End If
                Next
                RowWriter.Invoke(row, TextResources.GetString(10735), languages)

                ' ShowPreview is set before the summary is built, so BuildProjectSummary and
                ' anything it triggers see the new value.
                AppState.ShowPreview = PayloadReader.ReadInt32(60752) <> 0
                Dim reportOptions As AppState.PrintOptions2
                ' Each field of reportOptions comes from a control on PrintOptionsForm, and each
                ' checkbox state maps to one of two configured integers instead of a Boolean.
                reportOptions.Dreh = Sentinel023.Invoke(InstanceHolder0372.Invoke(My.Forms.PrintOptionsForm))
                reportOptions.Stell = Sentinel0802.Run(ControlTextReader.Invoke(InstanceHolder0432.Invoke(My.Forms.PrintOptionsForm)))
                If BoolValueReader.Invoke(InstanceHolder098.Invoke(My.Forms.PrintOptionsForm)) Then
                    reportOptions.StellMotor = PayloadReader.ReadInt32(60756)
                Else
                    reportOptions.StellMotor = PayloadReader.ReadInt32(60760)
                End If
                If SentinelHolder030.Invoke(SentinelHolder071.Invoke(My.Forms.PrintOptionsForm)) Then
                    reportOptions.ATEX = PayloadReader.ReadInt32(60764)
                Else
                    reportOptions.ATEX = PayloadReader.ReadInt32(60768)
                End If
                If SentinelHolder030.Invoke(SingletonHolder118.Invoke(My.Forms.PrintOptionsForm)) Then
                    reportOptions.FEPA = PayloadReader.ReadInt32(60772)
                Else
                    reportOptions.FEPA = PayloadReader.ReadInt32(60776)
                End If
                If SentinelHolder030.Invoke(InstanceHolder057.Invoke(My.Forms.PrintOptionsForm)) Then
                    reportOptions.Blocklager = PayloadReader.ReadInt32(60780)
                Else
                    reportOptions.Blocklager = PayloadReader.ReadInt32(60784)
                End If
                reportOptions.AKZ1 = ControlTextReader.Invoke(InstanceHolder068.Invoke(My.Forms.PrintOptionsForm))
                reportOptions.AKZ2 = ControlTextReader.Invoke(SingletonHolder0422.Invoke(My.Forms.PrintOptionsForm))

                ' The options are stored on PrintOptionsForm, and the follow-up call on this form
                ' runs, only when the summary result compared with an empty string gives the
                ' configured value; otherwise the row and header changes above stay, but the print
                ' options are not kept.
                If SingletonHolder0102.Run(ProjectOperations.BuildProjectSummary(overwrite, reportOptions, PayloadReader.ReadInt32(60788)), "", PayloadReader.ReadInt32(60792) <> 0) = PayloadReader.ReadInt32(60796) Then
                    My.Forms.PrintOptionsForm.Options = reportOptions
                    InstanceHolder019.Run(Me)
                End If
            End If
        End If
    End Sub
End Class
End Namespace
