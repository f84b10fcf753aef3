' Handles the checked-changed events of option buttons and check boxes on the input form. Each
' handler turns the sender into an index and runs the branch whose stored integer matches that
' index. Every constant, both the index keys and the Boolean arguments, is fetched at run time
' through PayloadReader.ReadInt32 at fixed offsets. Both handlers first test the shared
' _flagState1 field against a stored value. The check-box handler reassigns that field around its
' own work, which decides whether events raised by its control updates reach either handler's
' body.
Option Strict Off
Option Explicit On

Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
	Inherits Form

	''' <summary>
	''' Handles an option button change. Three of the indices pass fixed Booleans to the same three
	''' controls through ControlChecker. The other three pass them to two controls through Hub and
	''' to one through Sentinel0953, then call ReadPreset.
	''' </summary>
	Private Sub OnRadioButtonCheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Integer
		' With Option Strict Off the Object sender is cast implicitly, so a sender that is not a
		' RadioButton throws InvalidCastException here.
		Dim Button As RadioButton = eventSender
		' The index is what SelfHolder135.ToIndex returns for the value ControlAccessor reads from
		' the sender; if it matches none of the stored keys below, the handler changes nothing.
		Index = SelfHolder135.ToIndex(ControlAccessor.Invoke(Button))

		' The Boolean flag becomes 1 or 0 so it can be compared with the stored integer; when they
		' differ, the whole event is ignored.
		If If(_flagState1, 1, 0) = PayloadReader.ReadInt32(51540) Then
			If Index = PayloadReader.ReadInt32(51544) Then
				ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(51548) <> 0)
				Dim firstState As Boolean = Sentinel1364.Invoke(SingletonHolder012.Invoke(Me))
				ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(51552) <> 0)
				ControlChecker.Invoke(FieldHolder0667.Invoke(Me), PayloadReader.ReadInt32(51556) <> 0)
			ElseIf Index = PayloadReader.ReadInt32(51560) Then
				ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(51564) <> 0)
				ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(51568) <> 0)
				Sentinel1364.Invoke(Sentinel1482.Invoke(Me))
				ControlChecker.Invoke(FieldHolder0667.Invoke(Me), PayloadReader.ReadInt32(51572) <> 0)
			ElseIf Index = PayloadReader.ReadInt32(51576) Then
				ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(51580) <> 0)
				ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(51584) <> 0)
				ControlChecker.Invoke(FieldHolder0667.Invoke(Me), PayloadReader.ReadInt32(51588) <> 0)
				Dim thirdState As Boolean = Sentinel1364.Invoke(FieldHolder0667.Invoke(Me))
			ElseIf Index = PayloadReader.ReadInt32(51592) Then
				Hub.Invoke(InstanceHolder1262.Invoke(Me), PayloadReader.ReadInt32(51596) <> 0)
				Hub.Invoke(FieldHolder0691.Invoke(Me), PayloadReader.ReadInt32(51600) <> 0)
				Sentinel0953.Invoke(GaleRelay.Invoke(Me), PayloadReader.ReadInt32(51604) <> 0)
				' ReadPreset runs only after this branch's three updates, with the current
				' _selectedIndex.
				ReadPreset(_selectedIndex)
			ElseIf Index = PayloadReader.ReadInt32(51608) Then
				Hub.Invoke(InstanceHolder1262.Invoke(Me), PayloadReader.ReadInt32(51612) <> 0)
				Hub.Invoke(FieldHolder0691.Invoke(Me), PayloadReader.ReadInt32(51616) <> 0)
				' Differs from the preceding branch only in handing FieldHolder0590 instead of
				' GaleRelay's control to Sentinel0953; the next branch adds a Sentinel1364 call on
				' the first control.
				Sentinel0953.Invoke(FieldHolder0590.Invoke(Me), PayloadReader.ReadInt32(51620) <> 0)
				ReadPreset(_selectedIndex)
			ElseIf Index = PayloadReader.ReadInt32(51624) Then
				Hub.Invoke(InstanceHolder1262.Invoke(Me), PayloadReader.ReadInt32(51628) <> 0)
				Hub.Invoke(FieldHolder0691.Invoke(Me), PayloadReader.ReadInt32(51632) <> 0)
				Sentinel0953.Invoke(FieldHolder0590.Invoke(Me), PayloadReader.ReadInt32(51636) <> 0)
				Dim sixthState As Boolean = Sentinel1364.Invoke(InstanceHolder1262.Invoke(Me))
				ReadPreset(_selectedIndex)
			End If
		End If
	End Sub

	''' <summary>
	''' Handles a check box change. Each index branch sets a group of controls through
	''' SingletonHolder1262, choosing its values by whether SentinelHolder030 reports True for the
	''' sender. Afterwards four controls are refreshed from four others.
	''' </summary>
	Private Sub OnCheckBoxCheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Integer
		Dim Box As CheckBox = eventSender
		Index = SelfHolder135.ToIndex(ControlAccessor.Invoke(Box))

		If If(_flagState1, 1, 0) = PayloadReader.ReadInt32(51640) Then
			' Reassigned before any control is touched, so events fired by the updates below test
			' their gate against this value; it is reassigned again at the end.
			_flagState1 = PayloadReader.ReadInt32(51644) <> 0
			If Index = PayloadReader.ReadInt32(51648) Then
				If SentinelHolder030.Invoke(Box) Then
					SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51652) <> 0)
					SingletonHolder1262.Invoke(SingletonHolder0192.Invoke(Me), PayloadReader.ReadInt32(51656) <> 0)
					SingletonHolder1262.Invoke(FieldHolder0921.Invoke(Me), PayloadReader.ReadInt32(51660) <> 0)
				Else
					SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51664) <> 0)
					SingletonHolder1262.Invoke(SingletonHolder0192.Invoke(Me), PayloadReader.ReadInt32(51668) <> 0)
					SingletonHolder1262.Invoke(FieldHolder0921.Invoke(Me), PayloadReader.ReadInt32(51672) <> 0)
				End If
			ElseIf Index = PayloadReader.ReadInt32(51676) Then
				If SentinelHolder030.Invoke(Box) Then
					SingletonHolder1262.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51680) <> 0)
					SingletonHolder1262.Invoke(SingletonHolder0192.Invoke(Me), PayloadReader.ReadInt32(51684) <> 0)
					SingletonHolder1262.Invoke(FieldHolder0921.Invoke(Me), PayloadReader.ReadInt32(51688) <> 0)
				Else
					' The Boolean becomes 1 or 0 and is compared with the stored Int32 widened to
					' an unsigned 32-bit Long. For example, a stored -1 becomes 4294967295, so the
					' comparison is False. The result, 1 or 0, is negated to -1 or 0 before it is
					' matched against the second stored value.
					If -If(If(InstanceHolder0712.Invoke(IrisMarker.Invoke(Me)), 1L, 0L) > (PayloadReader.ReadInt32(51692) And &HFFFFFFFFL), 1, 0) = PayloadReader.ReadInt32(51696) Then
						SingletonHolder1262.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51700) <> 0)
						SingletonHolder1262.Invoke(SingletonHolder0192.Invoke(Me), PayloadReader.ReadInt32(51704) <> 0)
						SingletonHolder1262.Invoke(FieldHolder0921.Invoke(Me), PayloadReader.ReadInt32(51708) <> 0)
					Else
						SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51712) <> 0)
					End If
				End If
			ElseIf Index = PayloadReader.ReadInt32(51716) Then
				If SentinelHolder030.Invoke(Box) Then
					' Same test with other offsets; both outcomes here pass values to
					' SingletonHolder079 and FieldHolder0921, and only the first also to
					' IrisMarker.
					If -If(If(InstanceHolder0712.Invoke(IrisMarker.Invoke(Me)), 1L, 0L) > (PayloadReader.ReadInt32(51720) And &HFFFFFFFFL), 1, 0) = PayloadReader.ReadInt32(51724) Then
						SingletonHolder1262.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51728) <> 0)
						SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51732) <> 0)
						SingletonHolder1262.Invoke(FieldHolder0921.Invoke(Me), PayloadReader.ReadInt32(51736) <> 0)
					Else
						SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51740) <> 0)
						SingletonHolder1262.Invoke(FieldHolder0921.Invoke(Me), PayloadReader.ReadInt32(51744) <> 0)
					End If
				Else
					If -If(If(InstanceHolder0712.Invoke(IrisMarker.Invoke(Me)), 1L, 0L) > (PayloadReader.ReadInt32(51748) And &HFFFFFFFFL), 1, 0) = PayloadReader.ReadInt32(51752) Then
						SingletonHolder1262.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51756) <> 0)
						SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51760) <> 0)
						SingletonHolder1262.Invoke(FieldHolder0921.Invoke(Me), PayloadReader.ReadInt32(51764) <> 0)
					Else
						SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51768) <> 0)
						SingletonHolder1262.Invoke(FieldHolder0921.Invoke(Me), PayloadReader.ReadInt32(51772) <> 0)
					End If
				End If
			ElseIf Index = PayloadReader.ReadInt32(51776) Then
				If SentinelHolder030.Invoke(Box) Then
					SingletonHolder1262.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51780) <> 0)
					SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51784) <> 0)
					SingletonHolder1262.Invoke(SingletonHolder0192.Invoke(Me), PayloadReader.ReadInt32(51788) <> 0)
				Else
					SingletonHolder1262.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51792) <> 0)
					SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51796) <> 0)
					SingletonHolder1262.Invoke(SingletonHolder0192.Invoke(Me), PayloadReader.ReadInt32(51800) <> 0)
				End If
			ElseIf Index = PayloadReader.ReadInt32(51804) Then
				' Here the sender's own state is forwarded directly rather than as a stored
				' constant, to SelfHolder050 and below to FieldHolder0919 and SentinelHolder107.
				ControlChecker.Invoke(SelfHolder050.Invoke(Me), SentinelHolder030.Invoke(Box))
				' When _selectedIndex exceeds the stored threshold, FieldHolder0676 gets a fixed
				' value instead of following the sender.
				If _selectedIndex > PayloadReader.ReadInt32(51808) Then
					ControlChecker.Invoke(FieldHolder0676.Invoke(Me), PayloadReader.ReadInt32(51812) <> 0)
				Else
					ControlChecker.Invoke(FieldHolder0676.Invoke(Me), SentinelHolder030.Invoke(Box))
				End If
				ControlChecker.Invoke(FieldHolder0919.Invoke(Me), SentinelHolder030.Invoke(Box))
				ControlChecker.Invoke(SentinelHolder107.Invoke(Me), SentinelHolder030.Invoke(Box))
				If SentinelHolder030.Invoke(Box) Then
				Else
					' Only when the sender reads False: SelfHolder050 is given an empty string and
					' FieldHolder0919 gets one more SingletonHolder1262 call.
					HandleSlot139.Invoke(SelfHolder050.Invoke(Me), "")
					SingletonHolder1262.Invoke(FieldHolder0919.Invoke(Me), PayloadReader.ReadInt32(51816) <> 0)
				End If
			ElseIf Index = PayloadReader.ReadInt32(51820) Then
			End If
			' Runs after whichever branch matched, and also when none did. Each of four controls
			' is passed the SentinelHolder030 reading of a paired control, so they follow the
			' state the branch left behind.
			ControlChecker.Invoke(SingletonHolder048.Invoke(Me), SentinelHolder030.Invoke(IrisMarker.Invoke(Me)))
			ControlChecker.Invoke(Pike.Invoke(Me), SentinelHolder030.Invoke(SingletonHolder079.Invoke(Me)))
			ControlChecker.Invoke(Verbena.Invoke(Me), SentinelHolder030.Invoke(SingletonHolder0192.Invoke(Me)))
			ControlChecker.Invoke(SingletonHolder0172.Invoke(Me), SentinelHolder030.Invoke(FieldHolder0921.Invoke(Me)))
			' Final reassignment of the shared gate, made after every update in this handler has
			' raised its events.
			_flagState1 = PayloadReader.ReadInt32(51824) <> 0
		End If
	End Sub

End Class
End Namespace
