' Startup code for FrmAnzeige that fills the form from application state when HandleFormLoad runs.
' The handler sets up the display panel and lays it out, then writes the status-bar panels with
' version, mode, run-time and user text. It builds one menu entry per configured language and sets
' checkboxes and control states from AppState.ScreenOptions and the load result. The order
' matters: AppState.InitializeSettings runs before the settings are read, and the language menu
' exists before SetLanguage is called. Flags, indexes and comparison targets come from
' PayloadReader and TextResources rather than literals.
Option Strict Off
Option Explicit On
Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmAnzeige
  Inherits System.Windows.Forms.Form

  Private Sub HandleFormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    ' IsRetry is assigned here and again near the end, so every step in between sees this first
    ' value.
    AppState.IsRetry = PayloadReader.ReadInt32(8420) <> 0
    Jasmine.Apply(Me)
    Sentinel0503.Attach(Sentinel0872.GetTarget(Me), DisplayPanel)
    Hub.Apply(DisplayPanel, PayloadReader.ReadInt32(8424) <> 0)
    ' The panel is laid out before it is drawn, and the resize handler then runs directly so the
    ' form's layout is set before any real resize event.
    DisplayPanel.ResizeLayout()
    DisplayPanel.DrawPlot()
    OnFormResize(ObjectValueGetter.GetSender(eventSender), eventArgs)
    ' The status-bar panel at a payload-given index gets resource 6129 formatted with
    ' HandleSlot020's text.
    InstanceHolder0852.SetText(InstanceHolder99.GetPanel(InstanceHolder108.GetPanels(InstanceHolder75.GetControl(Me)), PayloadReader.ReadInt32(8428)), SelfHolder110.FormatText(TextResources.GetResource(6129), HandleSlot020.GetText()))
    FormRefresher.Refresh(Me)
    ' Runs before the splash image, path settings, language lists and screen options below are
    ' read from AppState.
    AppState.InitializeSettings()
    InstanceHolder0402.Apply(Sentinel1084.GetControl(Me), AppState.SplashImage)
    ' When the server-mode flag equals the payload value, one control follows UseLocalData.
    ' Otherwise that control and a second one get fixed states from the payload.
    If If(AppState.IsServerMode, 1, 0) = PayloadReader.ReadInt32(8432) Then
      SelfHolder091.SetState(Sentinel1513.GetControl(Me), AppState.UseLocalData)
    Else
      SelfHolder091.SetState(Sentinel1513.GetControl(Me), PayloadReader.ReadInt32(8436) <> 0)
      SelfHolder091.SetState(SelfHolder036.GetControl(Me), PayloadReader.ReadInt32(8440) <> 0)
    End If

    ' idx is reused as the counter of both the run-time loop and the language-menu loop.
    Dim idx As Integer
    Dim modeText As String = ""
    If AppState.IsServerMode Then
      modeText = TextResources.GetResource(3311)
    Else
      ' Outside server mode the label depends on whether DataProvider matches resource 6140. The
      ' third argument is a payload flag passed through to the comparison.
      If SingletonHolder0102.Compare(AppState.PathSettings.DataProvider, TextResources.GetResource(6140), PayloadReader.ReadInt32(8444) <> 0) = PayloadReader.ReadInt32(8448) Then
        modeText = TextResources.GetResource(1749)
      Else
        modeText = TextResources.GetResource(6175)
      End If
    End If
    ' A suffix chosen from the ProjektProvider comparison is appended only after a successful
    ' load. Otherwise modeText keeps just the provider part.
    If AppState.LoadSucceeded Then
      If SingletonHolder0102.Compare(AppState.PathSettings.ProjektProvider, TextResources.GetResource(6140), PayloadReader.ReadInt32(8452) <> 0) = PayloadReader.ReadInt32(8456) Then
        modeText = SelfHolder110.FormatText(modeText, TextResources.GetResource(6178))
      Else
        modeText = SelfHolder110.FormatText(modeText, TextResources.GetResource(6183))
      End If
    End If
    ' Rewrites a status panel as the concatenation of the version resource, HandleSlot020's text,
    ' a separator and the mode text built above.
    InstanceHolder0852.SetText(InstanceHolder99.GetPanel(InstanceHolder108.GetPanels(InstanceHolder75.GetControl(Me)), PayloadReader.ReadInt32(8460)), HandleSlot133.Concat(TextResources.GetResource(6129), HandleSlot020.GetText(), TextResources.GetResource(6188), modeText))

    Dim runCount As Integer
    If If(AppState.CurrentUserData.Connected, 1, 0) = PayloadReader.ReadInt32(8464) Then
      ' Laufzeit is parsed, rounded and then cut to an integer by Fix. If runCount is below the
      ' payload start value, the positive-step loop runs zero times and no text is appended.
      runCount = CInt(Fix(SingletonHolder1222.Round(InstanceHolder1292.Parse(AppState.CurrentUserData.Laufzeit))))
      For idx = PayloadReader.ReadInt32(8468) To runCount Step PayloadReader.ReadInt32(8480)
        ' Each pass reads the panel's current text and appends resource 6191, so the suffix
        ' accumulates once per loop iteration.
        InstanceHolder0852.SetText(InstanceHolder99.GetPanel(InstanceHolder108.GetPanels(InstanceHolder75.GetControl(Me)), PayloadReader.ReadInt32(8472)), SelfHolder110.FormatText(SentinelHolder123.GetText(InstanceHolder99.GetPanel(InstanceHolder108.GetPanels(InstanceHolder75.GetControl(Me)), PayloadReader.ReadInt32(8476))), TextResources.GetResource(6191)))
      Next
    ElseIf SingletonHolder0102.Compare(AppState.CurrentUserData.Laufzeit, TextResources.GetResource(6194), PayloadReader.ReadInt32(8484) <> 0) = PayloadReader.ReadInt32(8488) Then
      ' When not connected, a Laufzeit equal to resource 6194 appends resource 6203 once instead.
      InstanceHolder0852.SetText(InstanceHolder99.GetPanel(InstanceHolder108.GetPanels(InstanceHolder75.GetControl(Me)), PayloadReader.ReadInt32(8492)), SelfHolder110.FormatText(SentinelHolder123.GetText(InstanceHolder99.GetPanel(InstanceHolder108.GetPanels(InstanceHolder75.GetControl(Me)), PayloadReader.ReadInt32(8496))), TextResources.GetResource(6203)))
    End If

    Dim userPanel As StatusBarPanel = InstanceHolder99.GetPanel(InstanceHolder108.GetPanels(InstanceHolder75.GetControl(Me)), PayloadReader.ReadInt32(8500))
    ' The array length comes from the payload. Company (through FieldReader.Read), department,
    ' user name and two resource separators go to payload-given slots and are joined into one
    ' panel text.
    Dim parts As String() = New String(PayloadReader.ReadInt32(8504) - 1) {}
    parts(PayloadReader.ReadInt32(8508)) = FieldReader.Read(AppState.CurrentUserData.Firma)
    parts(PayloadReader.ReadInt32(8512)) = TextResources.GetResource(3343)
    parts(PayloadReader.ReadInt32(8516)) = AppState.CurrentUserData.Abteilung
    parts(PayloadReader.ReadInt32(8520)) = TextResources.GetResource(6208)
    parts(PayloadReader.ReadInt32(8524)) = AppState.CurrentUserData.Benutzername
    InstanceHolder0852.SetText(userPanel, Sentinel073.Join(parts))

    ' The upper bound of SprachenIndex sets how many language entries are added to the header
    ' menu.
    Dim lastLanguage As Integer = SentinelHolder141.GetUpperBound(AppState.Settings.SprachenIndex, PayloadReader.ReadInt32(8528))
    For idx = PayloadReader.ReadInt32(8532) To lastLanguage Step PayloadReader.ReadInt32(8544)
      InstanceHolder1173.Add(MenuItemsAccessor.GetItems(EmberVault.GetHeaderLabel(Me)), SelfHolder110.FormatText(TextResources.GetResource(6211), TextFormatter.Format(SingletonHolder133.ToText(idx))), New System.EventHandler(AddressOf OnLanguageMenuClick))
      ' Fetches the item just added by counting back from the end of the menu collection, because
      ' Add does not return it here.
      Dim item As MenuItem = SingletonHolder0682.GetItem(MenuItemsAccessor.GetItems(EmberVault.GetHeaderLabel(Me)), MapleLedger.GetCount(MenuItemsAccessor.GetItems(EmberVault.GetHeaderLabel(Me))) - PayloadReader.ReadInt32(8536))
      Heron.Assign(item, idx)
      ' The Tag holds the language index, and the caption is then replaced by SprachenText for
      ' that index.
      Sentinel0383.SetTag(item, CObj(idx))
      Weir.SetText(item, AppState.Settings.SprachenText(idx))
      ' Only the entry whose index equals the saved S_Lang receives the payload flag through
      ' InstanceHolder44.
      If AppState.Settings.S_Lang = idx Then
        InstanceHolder44.Apply(item, PayloadReader.ReadInt32(8540) <> 0)
      End If
      item = Nothing
    Next

    With AppState.ScreenOptions
      SingletonHolder1262.Apply(AllPointsBoxAccessor.GetControl(DisplayPanel), .TabellenAlle)
      DisplayPanel.ResizeZone = .TabellenPos

      ' The operating point at a payload index decides the OnyxMarker state by comparing its
      ' BAUFORM with resource 1185.
      If SingletonHolder0102.Compare(AppState.OperatingPoints(PayloadReader.ReadInt32(8548)).Vorgabe.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(8552) <> 0) = PayloadReader.ReadInt32(8556) Then
        Sentinel0672.Apply(OnyxMarker.GetControl(Me), PayloadReader.ReadInt32(8560) <> 0)
      Else
        Sentinel0672.Apply(OnyxMarker.GetControl(Me), PayloadReader.ReadInt32(8564) <> 0)
      End If

      ' A Btopt element is written just before the chain reads Btopt. Each chain is an ElseIf
      ' sequence, so at most one control is changed, the first whose value matches.
      .Btopt(PayloadReader.ReadInt32(8568)) = PayloadReader.ReadInt32(8572)
      If .Btopt(PayloadReader.ReadInt32(8576)) = PayloadReader.ReadInt32(8580) Then
        CheckedSetter.Apply(SentinelHolder056.GetControl(Me), PayloadReader.ReadInt32(8584) <> 0)
      ElseIf .Btopt(PayloadReader.ReadInt32(8588)) = PayloadReader.ReadInt32(8592) Then
        CheckedSetter.Apply(OnyxMarker.GetControl(Me), PayloadReader.ReadInt32(8596) <> 0)
      ElseIf .Btopt(PayloadReader.ReadInt32(8600)) = PayloadReader.ReadInt32(8604) Then
        CheckedSetter.Apply(Sentinel0183.GetControl(Me), PayloadReader.ReadInt32(8608) <> 0)
      ElseIf .Btopt(PayloadReader.ReadInt32(8612)) = PayloadReader.ReadInt32(8616) Then
        CheckedSetter.Apply(SelfHolder036.GetControl(Me), PayloadReader.ReadInt32(8620) <> 0)
      End If

      .Btopt(PayloadReader.ReadInt32(8624)) = PayloadReader.ReadInt32(8628)
      If .Btopt(PayloadReader.ReadInt32(8632)) = PayloadReader.ReadInt32(8636) Then
        CheckedSetter.Apply(InstanceHolder0722.GetControl(Me), PayloadReader.ReadInt32(8640) <> 0)
      ElseIf .Btopt(PayloadReader.ReadInt32(8644)) = PayloadReader.ReadInt32(8648) Then
        CheckedSetter.Apply(Sentinel0122.GetControl(Me), PayloadReader.ReadInt32(8652) <> 0)
      ElseIf .Btopt(PayloadReader.ReadInt32(8656)) = PayloadReader.ReadInt32(8660) Then
        CheckedSetter.Apply(InstanceHolder07.GetControl(Me), PayloadReader.ReadInt32(8664) <> 0)
      End If

      ' No write comes before this chain, so it reads Btopt as ScreenOptions already held it.
      If .Btopt(PayloadReader.ReadInt32(8668)) = PayloadReader.ReadInt32(8672) Then
        CheckedSetter.Apply(Gale.GetControl(Me), PayloadReader.ReadInt32(8676) <> 0)
      ElseIf .Btopt(PayloadReader.ReadInt32(8680)) = PayloadReader.ReadInt32(8684) Then
        CheckedSetter.Apply(ValueLocator.GetControl(Me), PayloadReader.ReadInt32(8688) <> 0)
      ElseIf .Btopt(PayloadReader.ReadInt32(8692)) = PayloadReader.ReadInt32(8696) Then
        CheckedSetter.Apply(InstanceHolder125.GetControl(Me), PayloadReader.ReadInt32(8700) <> 0)
      End If

      .Btopt(PayloadReader.ReadInt32(8704)) = PayloadReader.ReadInt32(8708)
      If .Btopt(PayloadReader.ReadInt32(8712)) = PayloadReader.ReadInt32(8716) Then
        CheckedSetter.Apply(Wicket.GetControl(Me), PayloadReader.ReadInt32(8720) <> 0)
      End If
    End With

    ' Called only after the language menu exists, passing the screen and print language settings.
    SetLanguage(AppState.Settings.S_Lang, AppState.Settings.P_Lang, PayloadReader.ReadInt32(8724))
    AppState.ClampFormToScreen(Me, PayloadReader.ReadInt32(8728))
    ' These four control states are set only when LoadSucceeded matches the payload value.
    If If(AppState.LoadSucceeded, 1, 0) = PayloadReader.ReadInt32(8732) Then
      SelfHolder091.SetState(SingletonHolder0882.GetControl(Me), PayloadReader.ReadInt32(8736) <> 0)
      SelfHolder091.SetState(InstanceHolder042.GetControl(Me), PayloadReader.ReadInt32(8740) <> 0)
      SelfHolder091.SetState(InstanceHolder114.GetControl(Me), PayloadReader.ReadInt32(8744) <> 0)
      SelfHolder091.SetState(Elm2.GetControl(Me), PayloadReader.ReadInt32(8748) <> 0)
    End If
    BuildWindowCaption()
    AppState.IsRetry = PayloadReader.ReadInt32(8752) <> 0
    InstanceHolder1043.Apply(Me)
    ' LoadDefaults runs last, after the caption is built and IsRetry is assigned again.
    LoadDefaults()
  End Sub

End Class
End Namespace
