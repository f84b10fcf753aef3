' Handles a selection change on a combo box by reading the box's value into modeValue and acting
' only when the form's _flagState1 flag matches a value read from PayloadReader. For one mode, it
' tests a further value taken from SingletonHolder1122 and runs one of three blocks. Each block
' passes form controls, with Boolean arguments, to ControlChecker and similar routines. Two of
' those blocks also write BPval and BPval2 into unit entries of _bpDefaults for the current
' _selectedIndex and then format them back into controls. Two other modes each make a single
' Sentinel1364 call on another control. Every path that passes the flag test ends with ReadPreset
' on _selectedIndex, so that call sees the entry edited here.
Option Strict Off
Option Explicit On

Imports RVent1.gModL
Imports RVent2.gModL
Imports RVent1
Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sender is cast straight to ComboBox, so this handler must only be wired to a ComboBox;
    ''' any other sender makes the CType throw InvalidCastException.
    ''' </summary>
    Private Sub OnModeSelectionChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim modeValue As Integer
        Dim modeBox As System.Windows.Forms.ComboBox = CType(eventSender, System.Windows.Forms.ComboBox)
        modeValue = SelfHolder135.Run(ControlAccessor.Invoke(modeBox))

        ' If(_flagState1, 1, 0) turns the Boolean into 0 or 1 so it can be compared with an
        ' Integer from PayloadReader; when they differ, nothing below runs, ReadPreset included.
        If If(_flagState1, 1, 0) = PayloadReader.ReadInt32(51252) Then

            ' modeValue is tested against three values in turn; a mode that matches none of them
            ' goes straight to ReadPreset with no control or preset changes.
            If modeValue = PayloadReader.ReadInt32(51256) Then
                ' Sentinel023 of SingletonHolder1122 is evaluated again in the ElseIf rather than
                ' stored, so when this test fails the expression is computed a second time.
                If Sentinel023.Invoke(SingletonHolder1122.Invoke(Me)) = PayloadReader.ReadInt32(51260) Then
                    ControlChecker.Invoke(InstanceHolder014.Invoke(Me), PayloadReader.ReadInt32(51264) <> 0)
                    ' The second argument is derived from InstanceHolder014 after the line above
                    ' has passed it a value, so these two calls must stay in this order; the same
                    ' pairing repeats in the other two blocks.
                    ControlChecker.Invoke(InstanceHolder372.Invoke(Me), InstanceHolder0712.Invoke(InstanceHolder014.Invoke(Me)))
                    ControlChecker.Invoke(SentinelHolder148.Invoke(Me), PayloadReader.ReadInt32(51268) <> 0)
                    ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(51272) <> 0)
                    ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(51276) <> 0)
                    ControlChecker.Invoke(ControlHolder667.Invoke(Me), PayloadReader.ReadInt32(51280) <> 0)
                    ControlChecker.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51284) <> 0)
                    ControlChecker.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(51288) <> 0)
                    ControlChecker.Invoke(JasperSignal.Invoke(Me), PayloadReader.ReadInt32(51292) <> 0)
                    ControlChecker.Invoke(InstanceHolder0552.Invoke(Me), PayloadReader.ReadInt32(51296) <> 0)
                    HandleSlot139.Invoke(InstanceHolder014.Invoke(Me), AppState.ToText(PayloadReader.ReadInt32(51300)))
                    HandleSlot139.Invoke(SentinelHolder148.Invoke(Me), AppState.ToText(PayloadReader.ReadDouble(51304)))
                    ' The With block writes BPval into one EinheitSel entry of the current preset,
                    ' and the next HandleSlot139 call reads BPval and Dezimal back through
                    ' Sentinel004 and NumberFormatter, so the displayed text follows the stored
                    ' value.
                    With _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51312))
                        .BPval = PayloadReader.ReadSingle(51316)
                    End With
                    HandleSlot139.Invoke(SingletonHolder012.Invoke(Me), NumberFormatter.Run(Sentinel004.Run(_bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51320)).BPval, _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51324)).Dezimal)))
                    HandleSlot139.Invoke(Sentinel1482.Invoke(Me), AppState.ToText(PayloadReader.ReadInt32(51328)))
                    With _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51332))
                        ' BPval2 comes from a PayloadReader single combined with the entry's
                        ' Faktor by SingletonHolder1272 on AppState.OutputService. It is turned to
                        ' text by AppState.ToText and parsed back by InstanceHolder452, so it is
                        ' stored with whatever rounding that text round trip gives.
                        .BPval2 = InstanceHolder452.Run(AppState.ToText(SingletonHolder1272.Invoke(AppState.OutputService, PayloadReader.ReadSingle(51336), _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51340)).Faktor, PayloadReader.ReadInt32(51344) <> 0)))
                    End With
                    ' The same display step as for BPval, here showing BPval2 on ControlHolder667
                    ' with the same entry's Dezimal setting.
                    HandleSlot139.Invoke(ControlHolder667.Invoke(Me), NumberFormatter.Run(Sentinel004.Run(_bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51348)).BPval2, _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51352)).Dezimal)))
                ElseIf Sentinel023.Invoke(SingletonHolder1122.Invoke(Me)) = PayloadReader.ReadInt32(51356) Then
                    ControlChecker.Invoke(InstanceHolder014.Invoke(Me), PayloadReader.ReadInt32(51360) <> 0)
                    ControlChecker.Invoke(InstanceHolder372.Invoke(Me), InstanceHolder0712.Invoke(InstanceHolder014.Invoke(Me)))
                    ControlChecker.Invoke(SentinelHolder148.Invoke(Me), PayloadReader.ReadInt32(51364) <> 0)
                    ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(51368) <> 0)
                    ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(51372) <> 0)
                    ControlChecker.Invoke(ControlHolder667.Invoke(Me), PayloadReader.ReadInt32(51376) <> 0)
                    ControlChecker.Invoke(SingletonHolder048.Invoke(Me), PayloadReader.ReadInt32(51380) <> 0)
                    ControlChecker.Invoke(Pike.Invoke(Me), PayloadReader.ReadInt32(51384) <> 0)
                    ControlChecker.Invoke(Verbena.Invoke(Me), PayloadReader.ReadInt32(51388) <> 0)
                    ControlChecker.Invoke(SingletonHolder0172.Invoke(Me), PayloadReader.ReadInt32(51392) <> 0)
                    ControlChecker.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51396) <> 0)
                    ' IrisMarker receives both the ControlChecker call above and a
                    ' SingletonHolder1262 call here, each with its own Boolean.
                    SingletonHolder1262.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51400) <> 0)
                    SingletonHolder1262.Invoke(SingletonHolder079.Invoke(Me), PayloadReader.ReadInt32(51404) <> 0)
                    SingletonHolder1262.Invoke(SingletonHolder0192.Invoke(Me), PayloadReader.ReadInt32(51408) <> 0)
                    SingletonHolder1262.Invoke(ControlHolder921.Invoke(Me), PayloadReader.ReadInt32(51412) <> 0)
                    ControlChecker.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(51416) <> 0)
                    ControlChecker.Invoke(JasperSignal.Invoke(Me), PayloadReader.ReadInt32(51420) <> 0)
                    ControlChecker.Invoke(InstanceHolder0552.Invoke(Me), PayloadReader.ReadInt32(51424) <> 0)
                    HandleSlot139.Invoke(SentinelHolder148.Invoke(Me), AppState.ToText(PayloadReader.ReadDouble(51428)))
                    Sentinel0953.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(51436) <> 0)
                    ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(51440) <> 0)
                    Dim isChecked As Boolean = Sentinel1364.Invoke(SingletonHolder012.Invoke(Me))
                    ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(51444) <> 0)
                    ControlChecker.Invoke(ControlHolder667.Invoke(Me), PayloadReader.ReadInt32(51448) <> 0)
                Else
                    ' The Else block repeats the first block's control sequence and its BPval and
                    ' BPval2 writes with constants from later PayloadReader offsets, but it sets
                    ' no text on InstanceHolder014 or SentinelHolder148.
                    ControlChecker.Invoke(InstanceHolder014.Invoke(Me), PayloadReader.ReadInt32(51452) <> 0)
                    ControlChecker.Invoke(InstanceHolder372.Invoke(Me), InstanceHolder0712.Invoke(InstanceHolder014.Invoke(Me)))
                    ControlChecker.Invoke(SentinelHolder148.Invoke(Me), PayloadReader.ReadInt32(51456) <> 0)
                    ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(51460) <> 0)
                    ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(51464) <> 0)
                    ControlChecker.Invoke(ControlHolder667.Invoke(Me), PayloadReader.ReadInt32(51468) <> 0)
                    ControlChecker.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(51472) <> 0)
                    ControlChecker.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(51476) <> 0)
                    ControlChecker.Invoke(JasperSignal.Invoke(Me), PayloadReader.ReadInt32(51480) <> 0)
                    ControlChecker.Invoke(InstanceHolder0552.Invoke(Me), PayloadReader.ReadInt32(51484) <> 0)
                    With _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51488))
                        .BPval = PayloadReader.ReadSingle(51492)
                    End With
                    HandleSlot139.Invoke(SingletonHolder012.Invoke(Me), NumberFormatter.Run(Sentinel004.Run(_bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51496)).BPval, _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51500)).Dezimal)))
                    HandleSlot139.Invoke(Sentinel1482.Invoke(Me), AppState.ToText(PayloadReader.ReadInt32(51504)))
                    With _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51508))
                        .BPval2 = InstanceHolder452.Run(AppState.ToText(SingletonHolder1272.Invoke(AppState.OutputService, PayloadReader.ReadSingle(51512), _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51516)).Faktor, PayloadReader.ReadInt32(51520) <> 0)))
                    End With
                    HandleSlot139.Invoke(ControlHolder667.Invoke(Me), NumberFormatter.Run(Sentinel004.Run(_bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51524)).BPval2, _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51528)).Dezimal)))
                End If
            ElseIf modeValue = PayloadReader.ReadInt32(51532) Then
                ' For this mode the only step before ReadPreset is the Sentinel1364 call on
                ' ControlHolder8A5; no preset fields are written.
                Sentinel1364.Invoke(ControlHolder8A5.Invoke(Me))
            ElseIf modeValue = PayloadReader.ReadInt32(51536) Then
                ' Same pattern as the mode above, applied to InstanceHolder1272 instead.
                Sentinel1364.Invoke(InstanceHolder1272.Invoke(Me))
            End If

            ' ReadPreset runs after whichever branch was taken, using the same _selectedIndex that
            ' indexed _bpDefaults above.
            ReadPreset(_selectedIndex)
        End If

    End Sub

End Class
End Namespace
