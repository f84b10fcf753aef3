' Drives a form: LoadDefaults decides from the current operating point whether to open the input
' form or refresh the chart. The language menu handler switches the active language and
' retranslates the menu. The resize handler fits the panel and chart to the form. SetLanguage
' stores the choice in AppState.Settings, applies it, then rebuilds the view and redraws the plot.
' Shared state lives in AppState and in fixed integers read from PayloadReader.
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmAnzeige
    Inherits System.Windows.Forms.Form

#Region "Ereignisse"
    Friend Sub LoadDefaults()
        Dim OK As Boolean
        Dim startIndex As Integer
        ' The admin flag becomes 0 or 1 so it can be compared with a stored integer, and each
        ' branch picks its own flag and starting index for the scan below.
        If If(AppState.HasAdminRights, 1, 0) = PayloadReader.ReadInt32(8756) Then
            SelfHolder091.Invoke(Sentinel1262.Invoke(Me), PayloadReader.ReadInt32(8760) <> 0)
            startIndex = PayloadReader.ReadInt32(8764)
        Else
            SelfHolder091.Invoke(Sentinel1262.Invoke(Me), PayloadReader.ReadInt32(8768) <> 0)
            startIndex = PayloadReader.ReadInt32(8772)
        End If
        Dim EinheitOK As Integer = PayloadReader.ReadInt32(8776)
        For i As Integer = startIndex To SentinelHolder141.Execute(AppState.SeriesNames, PayloadReader.ReadInt32(8780)) Step PayloadReader.ReadInt32(8820)
            If SingletonHolder0102.Execute(AppState.OperatingPoints(PayloadReader.ReadInt32(8784)).Vorgabe.BAUREIHE, AppState.SeriesNames(i), PayloadReader.ReadInt32(8788) <> 0) = PayloadReader.ReadInt32(8792) Then
                ' OK starts False and is only ever set, never cleared, so one qualifying series is
                ' enough; And evaluates both tests on every match.
                If SingletonHolder0102.Execute(AppState.OperatingPoints(PayloadReader.ReadInt32(8796)).Vorgabe.BAUFORM, "", PayloadReader.ReadInt32(8800) <> 0) <> PayloadReader.ReadInt32(8804) And AppState.OperatingPoints(PayloadReader.ReadInt32(8808)).Vorgabe.Freq > PayloadReader.ReadInt32(8812) Then OK = PayloadReader.ReadInt32(8816) <> 0
            End If
        Next
        ' EinheitOK keeps its stored default unless the scan succeeded, in which case the result
        ' of UpdateSeriesEntry replaces it and chooses the branch below.
        If OK Then EinheitOK = AppState.UpdateSeriesEntry(AppState.OperatingPoints(PayloadReader.ReadInt32(8824)).Vorgabe.BAUREIHE, AppState.OperatingPoints(PayloadReader.ReadInt32(8828)).Vorgabe.BAUFORM, AppState.OperatingPoints(PayloadReader.ReadInt32(8832)).Vorgabe.Freq, 0D, 0D, 0D, PayloadReader.ReadInt32(8836), "", "")
        If EinheitOK = PayloadReader.ReadInt32(8840) Then
            ShowInputForm()
        Else
            ' ActivePointCount is reset only when BAUREIHE compares as stored against text
            ' resource 6226, before the chart is updated and rendered.
            If SingletonHolder0102.Execute(AppState.OperatingPoints(PayloadReader.ReadInt32(8844)).Vorgabe.BAUREIHE, TextResources.GetResource(6226), PayloadReader.ReadInt32(8848) <> 0) = PayloadReader.ReadInt32(8852) Then AppState.ActivePointCount = PayloadReader.ReadInt32(8856)
            DisplayPanel.UpdateChart(PayloadReader.ReadInt32(8860))
            DisplayPanel.Render(PayloadReader.ReadInt32(8864))
        End If
    End Sub

    Private Sub OnLanguageMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim clickedItem As MenuItem = DirectCast(sender, MenuItem)
        Dim mI As MenuItem
        ' First pass: each item whose Orchid value matches the clicked item's gets one flag value
        ' and triggers SetLanguage, and every other item gets the other value.
        For Each mI In MenuItemsAccessor.Invoke(EmberVault.GetHeaderLabel(Me))
            If StringHelper.Execute(Orchid.Invoke(mI), Orchid.Invoke(clickedItem), PayloadReader.ReadInt32(8868) <> 0) Then
                InstanceHolder44.Invoke(mI, PayloadReader.ReadInt32(8872) <> 0)
                With AppState.Settings
                    ' Index and code come from parallel Settings arrays at the position
                    ' SelfHolder135 derives from the item.
                    SetLanguage(.SprachenIndex(SelfHolder135.Execute(Orchid.Invoke(mI))), .SprachenKürzel(SelfHolder135.Execute(Orchid.Invoke(mI))), PayloadReader.ReadInt32(8876))
                End With
            Else
                InstanceHolder44.Invoke(mI, PayloadReader.ReadInt32(8880) <> 0)
            End If
        Next
        ' Runs after SetLanguage has stored the new language, and rebuilds each caption from its
        ' original text rather than from an already translated one.
        With AppState.Settings
            For Each mI In MenuItemsAccessor.Invoke(EmberVault.GetHeaderLabel(Me))
                .SprachenText(SelfHolder135.Execute(Orchid.Invoke(mI))) = AppState.TranslateText(.SprachenTextOrg(SelfHolder135.Execute(Orchid.Invoke(mI))))
                Weir.SetText(mI, .SprachenText(SelfHolder135.Execute(Orchid.Invoke(mI))))
            Next
        End With
    End Sub

    Private Sub OnFormResize(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mainPanel As Panel = InstanceHolder192.Invoke(Me)
        Dim formSize As System.Drawing.Size = Sentinel0012.Execute(Me)
        WidthSetter.Invoke(mainPanel, Sentinel0033.Execute(formSize) - SingletonHolder0412.Invoke(InstanceHolder192.Invoke(Me)))
        Dim chart As ImageSelector = DisplayPanel
        LeftSetter.Invoke(chart, PayloadReader.ReadInt32(8884))
        SelfHolder104.Invoke(chart, HandleSlot092.Invoke(InstanceHolder192.Invoke(Me)) + Fennel2.Invoke(InstanceHolder192.Invoke(Me)) + PayloadReader.ReadInt32(8888))
        formSize = Sentinel0012.Execute(Me)
        ' If the form is wider than the sum of four chart measures, the chart takes exactly that
        ' sum; otherwise it fills the form width minus a stored margin. With a sum of 600, a form
        ' width of 800 gives 600, and a width of 500 gives 500 minus the margin.
        If Sentinel0033.Execute(formSize) > SingletonHolder0992.Invoke(Sentinel1472.Invoke(chart)) + SingletonHolder0992.Invoke(SelfHolder136.Invoke(chart)) + SingletonHolder0992.Invoke(InstanceHolder136.Invoke(chart)) + SingletonHolder0992.Invoke(Sentinel1463.Invoke(chart)) Then
            WidthSetter.Invoke(chart, SingletonHolder0992.Invoke(Sentinel1472.Invoke(chart)) + SingletonHolder0992.Invoke(SelfHolder136.Invoke(chart)) + SingletonHolder0992.Invoke(InstanceHolder136.Invoke(chart)) + SingletonHolder0992.Invoke(Sentinel1463.Invoke(chart)))
        Else
            formSize = Sentinel0012.Execute(Me)
            WidthSetter.Invoke(chart, Sentinel0033.Execute(formSize) - PayloadReader.ReadInt32(8892))
        End If
        formSize = Sentinel0012.Execute(Me)
        ' Height uses the same rule: the form height minus two values from the form is compared
        ' against four chart measures.
        If SizeReader.Execute(formSize) - HandleSlot092.Invoke(InstanceHolder192.Invoke(Me)) - HandleSlot092.Invoke(InstanceHolder75.Invoke(Me)) > HandleSlot092.Invoke(SentinelHolder023.Invoke(chart)) + HandleSlot092.Invoke(TextHAccessor.Invoke(chart)) + HandleSlot092.Invoke(InstanceHolder136.Invoke(chart)) + HandleSlot092.Invoke(InstanceHolder070.Invoke(chart)) Then
            DualHolder01.Invoke(chart, HandleSlot092.Invoke(SentinelHolder023.Invoke(chart)) + HandleSlot092.Invoke(TextHAccessor.Invoke(chart)) + HandleSlot092.Invoke(InstanceHolder136.Invoke(chart)) + HandleSlot092.Invoke(InstanceHolder070.Invoke(chart)))
        Else
            formSize = Sentinel0012.Execute(Me)
            DualHolder01.Invoke(chart, SizeReader.Execute(formSize) - HandleSlot092.Invoke(InstanceHolder192.Invoke(Me)) - HandleSlot092.Invoke(InstanceHolder75.Invoke(Me)) - PayloadReader.ReadInt32(8896))
        End If
    End Sub
#End Region

    Private Sub SetLanguage(ByVal languageIndex As Integer, ByVal languageCode As String, ByVal mode As Integer)
        With AppState.Settings
            .S_Lang = languageIndex
            .P_Lang = languageCode
        End With
        ' Settings already holds the new index and code when passed here, and mode is forwarded
        ' unchanged.
        LanguageApplier.Invoke(AppState.OutputService, AppState.Settings, mode, Gravel.Invoke(SentinelHolder065.Invoke(AppState.MaterialDataSet), TextResources.GetResource(6237)))
        ' View setup and plotting run after the language is applied, so they see the updated
        ' Settings.
        InitializeView()
        DisplayPanel.DrawAnnotatedPlot()
    End Sub

End Class
End Namespace
