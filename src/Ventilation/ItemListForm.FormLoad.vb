' Prepares ItemListForm when it loads and keeps its header panel placed afterwards. The load
' handler applies user rights to controls, decides from the specification and fan list whether the
' compare fan is reloaded from tables, lays out panels and tab contents, and refreshes calculator
' and material grids. AppState holds the state the steps share: ActiveFan, CompareFan,
' IsInitialized, ShowDetails, IsValid. The IsInitialized value left by the first branch decides
' whether the impeller reload runs, so the steps' order matters. HandleLayoutChanged repeats the
' header sizing and right-alignment; HandleFormShown does nothing.
Option Strict Off
Option Explicit On


Imports System.Math
Imports RVent1

Namespace Ventilation
Partial Friend Class ItemListForm
	Inherits System.Windows.Forms.Form
	
	
	
	Private Sub HandleFormLoad2(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' HandleSlot118 is called on FrmAnzeige and on this form here, and again near the end with
		' HandleSlot146's value, so the two call pairs bracket the whole load.
		HandleSlot118.Invoke(My.Forms.FrmAnzeige, Sentinel0923.GetValue())
		HandleSlot118.Invoke(Me, Sentinel0923.GetValue())
		AppState.ClampFormToScreen(Me, PayloadReader.ReadInt32(37720))
		BuildToolbar()
		ApplyResources()
		
		' user rights
		ControlChecker.Invoke(CheckBox16Accessor.Invoke(Me), AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(37724)))
		' Each control is paired with one UserRechte entry whose index comes from PayloadReader;
		' Sage goes through SelfHolder091 instead of ControlChecker.
		ControlChecker.Invoke(InstanceHolder087.Invoke(Me), AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(37728)))
		ControlChecker.Invoke(IrisLantern.Invoke(Me), AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(37732)))
		ControlChecker.Invoke(Eaves.Invoke(Me), AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(37736)))
		SelfHolder091.Invoke(Sage.Invoke(Me), AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(37740)))
		
		Dim valueA As Decimal, valueB As Decimal
		Dim message As String = ""
		' _basePower and the active fan are handed to HandleSlot135 along with the empty message
		' and two Decimal variables.
		Dim outputResult As Integer = HandleSlot135.Invoke(AppState.OutputService, AppState.PathSettings, AppState.ActiveFan, _basePower, valueA, valueB, message)
		Dim tables As System.Data.DataSet = Reed.GetValue()
		
		' VB's And does not short-circuit, so both the series comparison and the NVent test are
		' always evaluated. If both hold, only IsInitialized is set; otherwise the active fan is
		' taken as the compare fan.
		If SingletonHolder0102.GetValue(AppState.SpecificationList(PayloadReader.ReadInt32(37744)).BAUREIHE, TextResources.GetResource(6226), PayloadReader.ReadInt32(37748) <> 0) = PayloadReader.ReadInt32(37752) And AppState.FanList.NVent = PayloadReader.ReadInt32(37756) Then
			AppState.IsInitialized = PayloadReader.ReadInt32(37760) <> 0
		Else
			AppState.CompareFan = AppState.ActiveFan
			If AppState.IsInitialized Then
				' New String(n - 1) {} creates n elements, indexes 0 to n - 1, where n is the
				' value read from PayloadReader.
				If DriftLantern.GetValue(AppState.CompareFan.Konsole.Fehler) Then AppState.CompareFan.Konsole.Fehler = New String(PayloadReader.ReadInt32(37764) - 1) {}
				AppState.IsInitialized = PayloadReader.ReadInt32(37768) <> 0
				AppState.ShowDetails = PayloadReader.ReadInt32(37772) <> 0
				AppState.IsValid = PayloadReader.ReadInt32(37776) <> 0
				ConsoleMaterials.ClearZeroMassMaterials(AppState.CompareFan)
			End If
		End If
		
		' Same series test as above but without the NVent check; it only chooses the flag passed
		' to Hub for InstanceHolder0062.
		If SingletonHolder0102.GetValue(AppState.SpecificationList(PayloadReader.ReadInt32(37780)).BAUREIHE, TextResources.GetResource(6226), PayloadReader.ReadInt32(37784) <> 0) = PayloadReader.ReadInt32(37788) Then
			Hub.Invoke(InstanceHolder0062.Invoke(Me), PayloadReader.ReadInt32(37792) <> 0)
		Else
			Hub.Invoke(InstanceHolder0062.Invoke(Me), PayloadReader.ReadInt32(37796) <> 0)
		End If
		
		Dim loadResult As Integer
		Dim impeller As RVent1.Laufrad1
		' The Boolean is turned into 1 or 0 to compare with the stored integer, so this block
		' depends on the IsInitialized value set by the branch above.
		If If(AppState.IsInitialized, 1, 0) = PayloadReader.ReadInt32(37800) Then
			' Series and type are copied from the active fan first, so the load below works on the
			' active fan's selection.
			AppState.CompareFan.Vorgabe.BAUREIHE = AppState.ActiveFan.Vorgabe.BAUREIHE
			AppState.CompareFan.Vorgabe.TYP = AppState.ActiveFan.Vorgabe.TYP
			impeller = Sentinel1404.GetValue()
			BasaltMarker.Invoke(impeller, tables, AppState.LookupTable, AppState.PathSettings)
			AppState.EnumerateTables(tables)
			' SelfHolder065 receives the impeller and tables after BasaltMarker and
			' EnumerateTables have run on them; its integer result decides the outcome.
			loadResult = SelfHolder065.Invoke(impeller, tables, AppState.CompareFan, AppState.LookupTable, AppState.PathSettings)
			If loadResult = PayloadReader.ReadInt32(37804) Then
				If DriftLantern.GetValue(AppState.CompareFan.Konsole.Fehler) Then AppState.CompareFan.Konsole.Fehler = New String(PayloadReader.ReadInt32(37808) - 1) {}
				AppState.IsInitialized = PayloadReader.ReadInt32(37812) <> 0
				AppState.ShowDetails = PayloadReader.ReadInt32(37816) <> 0
				AppState.IsValid = PayloadReader.ReadInt32(37820) <> 0
				ConsoleMaterials.ClearZeroMassMaterials(AppState.CompareFan)
				' Only on the matching result does the reloaded compare fan become the active fan,
				' after its flags and zero-mass materials are reset.
				AppState.ActiveFan = AppState.CompareFan
			End If
		End If
		
		InstanceHolder041.Invoke(Talon.Invoke(Me), PayloadReader.ReadInt32(37824))
		_currentIndex = PayloadReader.ReadInt32(37828)
		ShowMotorTab()
		
		' layout
		Dim headerPanel As System.Windows.Forms.Panel = SentinelHolder028.Invoke(Me)
		WidthSetter.Invoke(headerPanel, SingletonHolder0992.Invoke(Dianthus.Invoke(Me)))
		DualHolder01.Invoke(headerPanel, HandleSlot092.Invoke(Dianthus.Invoke(Me)))
		Dim clientArea As System.Drawing.Size = Sentinel0012.GetValue(Me)
		' Left equals the value Sentinel0033 takes from the client size minus the panel width, so
		' if that value is 800 and the panel is 250 wide, Left is 550.
		LeftSetter.Invoke(headerPanel, Sentinel0033.GetValue(clientArea) - SingletonHolder0992.Invoke(headerPanel))
		SelfHolder104.Invoke(Dianthus.Invoke(Me), PayloadReader.ReadInt32(37832))
		LeftSetter.Invoke(Dianthus.Invoke(Me), PayloadReader.ReadInt32(37836))
		' Sentinel0014 takes its position from Dianthus after Dianthus has been moved, so it
		' follows Dianthus.
		SelfHolder104.Invoke(Sentinel0014.Invoke(Me), Fennel2.Invoke(Dianthus.Invoke(Me)))
		LeftSetter.Invoke(Sentinel0014.Invoke(Me), SingletonHolder0412.Invoke(Dianthus.Invoke(Me)))
		Hub.Invoke(Dianthus.Invoke(Me), PayloadReader.ReadInt32(37840) <> 0)
		Hub.Invoke(headerPanel, PayloadReader.ReadInt32(37844) <> 0)
		
		BuildRowControls()
		
		Dim tabs As System.Windows.Forms.TabControl = Talon.Invoke(Me)
		' A stored factor times ReferenceHeight gives each dimension; a factor of 0.5 with
		' ReferenceHeight 600 gives 300 before CInt.
		Sentinel0653.Invoke(tabs, New System.Drawing.Size(CInt(SingletonHolder1222.GetValue(PayloadReader.ReadSingle(37848) * AppState.ReferenceHeight)), CInt(SingletonHolder1222.GetValue(PayloadReader.ReadSingle(37852) * AppState.ReferenceHeight))))
		
		Dim calculatorPage As System.Windows.Forms.TabPage = Sentinel072.Invoke(Me)
		Sentinel0503.Invoke(Sentinel0872.Invoke(calculatorPage), _calculator)
		SelfHolder104.Invoke(_calculator, CInt(SingletonHolder1222.GetValue(PayloadReader.ReadSingle(37856) * AppState.ReferenceHeight)))
		' Left is the right edge of Sentinel0543 plus a scaled margin. The width below subtracts
		' the same sum from the page width, with its own margin factor, so the calculator fills
		' the remainder.
		LeftSetter.Invoke(_calculator, CInt(SingletonHolder1222.GetValue(SingletonHolder0992.Invoke(Sentinel0543.Invoke(Me)) + SingletonHolder0412.Invoke(Sentinel0543.Invoke(Me)) + PayloadReader.ReadSingle(37860) * AppState.ReferenceHeight)))
		WidthSetter.Invoke(_calculator, CInt(SingletonHolder1222.GetValue(SingletonHolder0992.Invoke(Sentinel072.Invoke(Me)) - (SingletonHolder0992.Invoke(Sentinel0543.Invoke(Me)) + SingletonHolder0412.Invoke(Sentinel0543.Invoke(Me)) + PayloadReader.ReadSingle(37864) * AppState.ReferenceHeight))))
		' Height is CheckBox16Accessor's Fennel2 value minus a scaled amount.
		DualHolder01.Invoke(_calculator, CInt(SingletonHolder1222.GetValue(Fennel2.Invoke(CheckBox16Accessor.Invoke(Me)) - PayloadReader.ReadSingle(37868) * AppState.ReferenceHeight)))
		
		Dim listPage As System.Windows.Forms.TabPage = Sentinel0854.Invoke(Me)
		Sentinel0503.Invoke(Sentinel0872.Invoke(listPage), _list)
		SelfHolder104.Invoke(_list, CInt(SingletonHolder1222.GetValue(PayloadReader.ReadSingle(37872) * AppState.ReferenceHeight)))
		LeftSetter.Invoke(_list, CInt(SingletonHolder1222.GetValue(PayloadReader.ReadSingle(37876) * AppState.ReferenceHeight)))
		
		Hub.Invoke(_list, PayloadReader.ReadInt32(37880) <> 0)
		Hub.Invoke(_calculator, PayloadReader.ReadInt32(37884) <> 0)
		
		FanCalculator.ExportDefaults()
		ConsoleMaterials.ConfigureGridLayout()
		ConsoleMaterials.ApplyColumnWidths()
		' Setpoints are refreshed with the point count and NVent after the reload, so they see
		' whichever fan is now active.
		FanCalculator.RefreshSetpoints(AppState.ActivePointCount, AppState.FanList.NVent, PayloadReader.ReadInt32(37888) <> 0)
		
		HandleSlot118.Invoke(My.Forms.FrmAnzeige, HandleSlot146.GetValue())
		HandleSlot118.Invoke(Me, HandleSlot146.GetValue())
		
		' Settings are reinitialised only when AppState marks them dirty.
		If AppState.IsDirty Then InitializeSettings()
		
		' Both fields are read from controls through ControlHost and SelfHolder113 only after all
		' layout steps have run.
		_limitValueA = SelfHolder113.GetValue(ControlHost.Invoke(LimitFieldAccessor.Invoke(Me)))
		_heightScale = SelfHolder113.GetValue(ControlHost.Invoke(NectarAnchor.Invoke(Me)))
		
		' Repeats the first series and NVent test; when it holds, the stored selection is loaded
		' from the selection control's text and three controls are updated.
		If SingletonHolder0102.GetValue(AppState.SpecificationList(PayloadReader.ReadInt32(37892)).BAUREIHE, TextResources.GetResource(6226), PayloadReader.ReadInt32(37896) <> 0) = PayloadReader.ReadInt32(37900) And AppState.FanList.NVent = PayloadReader.ReadInt32(37904) Then
			LoadSelection(ControlTextReader.Invoke(SelectionAccessor.Invoke(Me)))
			SingletonHolder1262.Invoke(SelfHolder063.Invoke(Me), PayloadReader.ReadInt32(37908) <> 0)
			SingletonHolder1262.Invoke(CheckBox16Accessor.Invoke(Me), PayloadReader.ReadInt32(37912) <> 0)
			SingletonHolder1262.Invoke(InstanceHolder087.Invoke(Me), PayloadReader.ReadInt32(37916) <> 0)
		End If
	End Sub
	
	
	''' <summary>
	''' Handler with no body.
	''' </summary>
	Private Sub HandleFormShown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub
	
	
	Private Sub HandleLayoutChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim headerPanel As System.Windows.Forms.Panel = SentinelHolder028.Invoke(Me)
		' Header height is the sum of the HandleSlot092 values of Sentinel077 and Sentinel016 plus
		' a scaled margin, then the panel is right-aligned as during load.
		SelfHolder104.Invoke(headerPanel, CInt(SingletonHolder1222.GetValue(HandleSlot092.Invoke(Sentinel077.Invoke(Me)) + HandleSlot092.Invoke(Sentinel016.Invoke(Me)) + PayloadReader.ReadSingle(37920) * AppState.ReferenceHeight)))
		Dim clientArea As System.Drawing.Size = Sentinel0012.GetValue(Me)
		LeftSetter.Invoke(headerPanel, Sentinel0033.GetValue(clientArea) - SingletonHolder0992.Invoke(headerPanel))
	End Sub

End Class
End Namespace
