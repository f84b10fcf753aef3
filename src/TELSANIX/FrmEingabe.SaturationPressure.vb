' Evaluates a piecewise-linear function of one value, with every threshold, slope and offset read
' from PayloadReader at fixed byte offsets, and wires form events to preset recomputation and a
' diffusor dialog. Selection changes always rerun ReadPreset for _selectedIndex, while the
' checkbox callback and the apply button act only when _flagState1 is True. The apply path depends
' on call order: it raises _flagState3, and Eingabe_Pressureloss clears it before showing the
' modal dialog. ChkBox6 is ticked afterwards only if the flag was raised again while the dialog
' was open.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports TELSANIX.AdditionalIVs
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Tests the segments from top to bottom and returns the result of the first one whose test
	''' holds, so reordering the branches changes the result wherever their tests overlap. Each
	''' segment computes slope * (t - anchor) + base; for instance, a slope of 2, anchor 10 and base
	''' 1 map t = 12 to 5. Some segments read their coefficients as Double and others as Single, and
	''' Double results are narrowed to Single on assignment, which Option Strict Off permits.
	''' </summary>
	Private Function InterpolateValue(ByVal t As Single) As Single
		' The inner If yields 1 when t is below the threshold and 0 otherwise, and the stored
		' Int32 decides which of those two outcomes selects this segment. A NaN t also counts as
		' below, because every comparison with NaN is False.
		If If(Not (t >= PayloadReader.ReadSingle(52760)), 1, 0) = PayloadReader.ReadInt32(52764) Then
			InterpolateValue = PayloadReader.ReadDouble(52768) * (t - PayloadReader.ReadSingle(52776)) + PayloadReader.ReadDouble(52780)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(52788)), 1, 0) = PayloadReader.ReadInt32(52792) Then
			InterpolateValue = PayloadReader.ReadDouble(52796) * (t - PayloadReader.ReadSingle(52804)) + PayloadReader.ReadDouble(52808)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(52816)), 1, 0) = PayloadReader.ReadInt32(52820) Then
			InterpolateValue = PayloadReader.ReadDouble(52824) * (t - PayloadReader.ReadSingle(52832)) + PayloadReader.ReadDouble(52836)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(52844)), 1, 0) = PayloadReader.ReadInt32(52848) Then
			InterpolateValue = PayloadReader.ReadSingle(52852) * (t - PayloadReader.ReadSingle(52856)) + PayloadReader.ReadSingle(52860)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(52864)), 1, 0) = PayloadReader.ReadInt32(52868) Then
			InterpolateValue = PayloadReader.ReadSingle(52872) * (t - PayloadReader.ReadSingle(52876)) + PayloadReader.ReadSingle(52880)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(52884)), 1, 0) = PayloadReader.ReadInt32(52888) Then
			InterpolateValue = PayloadReader.ReadSingle(52892) * (t - PayloadReader.ReadSingle(52896)) + PayloadReader.ReadSingle(52900)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(52904)), 1, 0) = PayloadReader.ReadInt32(52908) Then
			InterpolateValue = PayloadReader.ReadDouble(52912) * (t - PayloadReader.ReadSingle(52920)) + PayloadReader.ReadDouble(52924)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(52932)), 1, 0) = PayloadReader.ReadInt32(52936) Then
			InterpolateValue = PayloadReader.ReadDouble(52940) * (t - PayloadReader.ReadSingle(52948)) + PayloadReader.ReadDouble(52952)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(52960)), 1, 0) = PayloadReader.ReadInt32(52964) Then
			InterpolateValue = PayloadReader.ReadSingle(52968) * (t - PayloadReader.ReadSingle(52972)) + PayloadReader.ReadSingle(52976)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(52980)), 1, 0) = PayloadReader.ReadInt32(52984) Then
			InterpolateValue = PayloadReader.ReadDouble(52988) * (t - PayloadReader.ReadSingle(52996)) + PayloadReader.ReadDouble(53000)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53008)), 1, 0) = PayloadReader.ReadInt32(53012) Then
			InterpolateValue = PayloadReader.ReadDouble(53016) * (t - PayloadReader.ReadSingle(53024)) + PayloadReader.ReadDouble(53028)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53036)), 1, 0) = PayloadReader.ReadInt32(53040) Then
			InterpolateValue = PayloadReader.ReadDouble(53044) * (t - PayloadReader.ReadSingle(53052)) + PayloadReader.ReadDouble(53056)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53064)), 1, 0) = PayloadReader.ReadInt32(53068) Then
			InterpolateValue = PayloadReader.ReadDouble(53072) * (t - PayloadReader.ReadSingle(53080)) + PayloadReader.ReadDouble(53084)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53092)), 1, 0) = PayloadReader.ReadInt32(53096) Then
			InterpolateValue = PayloadReader.ReadDouble(53100) * (t - PayloadReader.ReadSingle(53108)) + PayloadReader.ReadDouble(53112)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53120)), 1, 0) = PayloadReader.ReadInt32(53124) Then
			InterpolateValue = PayloadReader.ReadDouble(53128) * (t - PayloadReader.ReadSingle(53136)) + PayloadReader.ReadDouble(53140)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53148)), 1, 0) = PayloadReader.ReadInt32(53152) Then
			InterpolateValue = PayloadReader.ReadDouble(53156) * (t - PayloadReader.ReadSingle(53164)) + PayloadReader.ReadDouble(53168)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53176)), 1, 0) = PayloadReader.ReadInt32(53180) Then
			InterpolateValue = PayloadReader.ReadDouble(53184) * (t - PayloadReader.ReadSingle(53192)) + PayloadReader.ReadDouble(53196)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53204)), 1, 0) = PayloadReader.ReadInt32(53208) Then
			' In these last three segments the stored Single is added to t rather than subtracted
			' from it.
			InterpolateValue = PayloadReader.ReadDouble(53212) * (t + PayloadReader.ReadSingle(53220)) + PayloadReader.ReadDouble(53224)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53232)), 1, 0) = PayloadReader.ReadInt32(53236) Then
			InterpolateValue = PayloadReader.ReadDouble(53240) * (t + PayloadReader.ReadSingle(53248)) + PayloadReader.ReadDouble(53252)
		ElseIf If(Not (t >= PayloadReader.ReadSingle(53260)), 1, 0) = PayloadReader.ReadInt32(53264) Then
			InterpolateValue = PayloadReader.ReadDouble(53268) * (t + PayloadReader.ReadSingle(53276)) + PayloadReader.ReadDouble(53280)
		Else
			' Reached when no segment test matches, and returns one stored constant whatever t is.
			InterpolateValue = PayloadReader.ReadSingle(53288)
		End If
	End Function
	
	Private Sub HandleUnusedEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub
	
	Private Sub OnSelectionChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Recomputes on every selection change, without the _flagState1 gate that chkbox5Check
		' applies.
		ReadPreset(_selectedIndex)
	End Sub
	
	Private Sub OnFormShown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub
	
	Public Sub chkbox5Check(ByVal Check As Boolean)
		' The preset is recomputed only once _flagState1 is set.
		If _flagState1 = True Then
			ReadPreset(_selectedIndex)
		End If
	End Sub
	
	Private Sub OnApplyClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If _flagState1 = True Then
			' Raised before the dialog so that the check after it can see whether the dialog round
			' trip set the flag again.
			_flagState3 = True
			' The diffusor is kept in slot 0 (see SetDiffusor).
			Eingabe_Pressureloss(Me, _bpDefaults(0).Diffusor)
			' Eingabe_Pressureloss has already cleared the flag, so this holds only if something
			' during the modal dialog set it back to True.
			If _flagState3 = True Then
				ChkBox6.Checked = True
			End If
		End If
	End Sub
	
	''' <summary>
	''' Opens the diffusor dialog on the given diffusor. Saving there hands the diffusor back
	''' through SetDiffusor, which sets _flagState3 again; cancelling leaves it cleared.
	''' </summary>
	Private Sub Eingabe_Pressureloss(ByVal owner As Form, ByVal Diffusor As RVent2.obj_Diffusor)
		' Clearing the flag before ShowDialog is what lets OnApplyClicked tell a handed-back
		' diffusor from none. Clearing it after the dialog instead would erase that result.
		_flagState3 = False
		Dim dialog As New DiffusorForm
		dialog.ShowDiffusor(Diffusor)
		' ShowDialog is modal with owner as its parent window, and it blocks until the dialog
		' closes, so OnApplyClicked reads _flagState3 only after the user is done.
		dialog.ShowDialog(owner)
	End Sub
End Class
End Namespace
