' Handles text changes in the form's input boxes, range-checking and recomputing values. It first
' normalises the sending box's text and derives a code, BP1, from that box. Under a gate on two
' other controls, it either computes a value into Verbena's box or puts a fixed value into
' SingletonHolder0172's box. It then compares an interpolated value with Verbena's box and may
' warn and reset entries of _bpDefaults(_selectedIndex). A chain keyed on BP1 then bound-checks
' the box, and ReadPreset(_selectedIndex) finishes every path except one early exit.
Imports RVent2
Imports Ventilation

Namespace TELSANIX
    Partial Public Class FrmEingabe
        Inherits Form

        ''' <summary>
        ''' Expects sender to be a TextBox; all reads of the box go through ControlHost and
        ''' AppState.ToNumber or InstanceHolder452.
        ''' </summary>
        Private Sub OnInputTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim cmd As TextBox
            Dim BP As Single
            Dim Qh_analog As Single
            Dim BPinterpoliert As Single
            Dim BP1 As Integer
            Dim BPstr As String
            Dim BPvorgegebentext As String
            Dim BPtext As String

            ' CType throws InvalidCastException when sender is not a TextBox, so this handler must
            ' only be wired to text boxes.
            cmd = CType(sender, TextBox)
            ' BP1 chooses which of the blocks below run: the recalculation block for four codes,
            ' and at most one branch of the range-check chain.
            BP1 = SelfHolder135.Run(ControlAccessor.Invoke(cmd))
            HandleSlot139.Invoke(cmd, AppState.ToText(CObj(AppState.ToNumber(ControlHost.Invoke(cmd)))))
            ' BPstr is passed as the last argument of every OnyxBeacon call below, so all warnings
            ' in this handler share it.
            BPstr = AppState.Settings.capt(PayloadReader.ReadInt32(50804))

            ' The recalculation runs only when both controls' states equal the values read from
            ' PayloadReader; otherwise control goes straight to the range checks.
            If Sentinel023.Invoke(SingletonHolder1122.Invoke(Me)) = PayloadReader.ReadInt32(50808) And
                If(CheckReader.Invoke(SingletonHolder022.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(50812) Then
                If BP1 = PayloadReader.ReadInt32(50816) Or BP1 = PayloadReader.ReadInt32(50820) Or BP1 = PayloadReader.ReadInt32(50824) Or BP1 = PayloadReader.ReadInt32(50828) Then
                    ' Each boolean is turned into 1 or 0 and compared unsigned with a configured
                    ' value, so both Pike and SingletonHolder0172 must pass InstanceHolder0712 in
                    ' the configured way.
                    If CInt(CUInt(If(InstanceHolder0712.Invoke(Pike.Invoke(Me)), 1, 0)) > CUInt(CLng(PayloadReader.ReadInt32(50832)) And &HFFFFFFFFL)) = PayloadReader.ReadInt32(50836) And
                        CInt(CUInt(If(InstanceHolder0712.Invoke(SingletonHolder0172.Invoke(Me)), 1, 0)) > CUInt(CLng(PayloadReader.ReadInt32(50840)) And &HFFFFFFFFL)) = PayloadReader.ReadInt32(50844) Then
                        ' BP is derived from the number in SingletonHolder0172's box, scaled and
                        ' offset by configured constants and passed through Wisp.Run. It is then
                        ' offset, passed through Gorse2.Run, divided and written into Verbena's
                        ' box.
                        BP = CSng(PayloadReader.ReadDouble(50848) * Wisp.Run((PayloadReader.ReadDouble(50856) - PayloadReader.ReadDouble(50864) * AppState.ToNumber(ControlHost.Invoke(SingletonHolder0172.Invoke(Me))) / PayloadReader.ReadDouble(50872)) / PayloadReader.ReadDouble(50880), PayloadReader.ReadDouble(50888)) * PayloadReader.ReadDouble(50896))
                        HandleSlot139.Invoke(Verbena.Invoke(Me), AppState.ToText(CObj(Gorse2.Run(BP + PayloadReader.ReadDouble(50904)) / PayloadReader.ReadDouble(50912))))
                    Else
                        Qh_analog = PayloadReader.ReadSingle(50920)
                        ' Without the computation, SingletonHolder0172's box gets a fixed value
                        ' instead, formatted through ObjectFormatter and TextFormatter.
                        HandleSlot139.Invoke(SingletonHolder0172.Invoke(Me), TextFormatter.Run(ObjectFormatter.Run(CObj(Qh_analog))))
                    End If
                    ' InterpolateValue turns Pike's number into the value compared with Verbena's
                    ' box just below.
                    BPinterpoliert = InterpolateValue(AppState.ToNumber(ControlHost.Invoke(Pike.Invoke(Me))))
                    ' The warning fires only when the outcome of the comparison matches the
                    ' configured flag and JasperSignal is checked.
                    If If(Not (BPinterpoliert >= AppState.ToNumber(ControlHost.Invoke(Verbena.Invoke(Me)))), 1, 0) = PayloadReader.ReadInt32(50924) And
                        CheckReader.Invoke(JasperSignal.Invoke(Me)) Then
                        BPtext = AppState.Settings.capt(PayloadReader.ReadInt32(50928))
                        BPvorgegebentext = AppState.Settings.capt(PayloadReader.ReadInt32(50932))
                        ' The message is BPtext and BPvorgegebentext joined by resource 11756.
                        OnyxBeacon.Run(HandleSlot012.Run(BPtext, TextResources.GetResource(11756), BPvorgegebentext), CType(PayloadReader.ReadInt32(50936), MsgBoxStyle), BPstr)
                        Sentinel0953.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(50940) <> 0)
                        ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(50944) <> 0)
                        ' Overwrites the stored value of the current preset's unit entry. The next
                        ' line shows it rounded to that entry's Dezimal places.
                        _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(50948)).BPval = PayloadReader.ReadSingle(50952)
                        HandleSlot139.Invoke(SingletonHolder012.Invoke(Me), NumberFormatter.Run(Sentinel004.Run(_bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(50956)).BPval, _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(50960)).Dezimal)))
                        ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(50964) <> 0)
                        ControlChecker.Invoke(OptionBoxHolder.Invoke(Me), PayloadReader.ReadInt32(50968) <> 0)
                        HandleSlot139.Invoke(Sentinel1482.Invoke(Me), TextResources.GetResource(561))
                        ' BPval2 is recomputed from a fixed input and the unit's Faktor by the
                        ' output service, then parsed back with InstanceHolder452 before being
                        ' displayed with Dezimal places.
                        _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(50972)).BPval2 = InstanceHolder452.Run(AppState.ToText(CObj(SingletonHolder1272.Invoke(AppState.OutputService, PayloadReader.ReadSingle(50976), _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(50980)).Faktor, PayloadReader.ReadInt32(50984) <> 0))))
                        HandleSlot139.Invoke(OptionBoxHolder.Invoke(Me), NumberFormatter.Run(Sentinel004.Run(_bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(50988)).BPval2, _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(50992)).Dezimal)))
                        ' For these two codes the handler ends here, so neither the range checks
                        ' nor ReadPreset run.
                        If BP1 = PayloadReader.ReadInt32(50996) Or BP1 = PayloadReader.ReadInt32(51000) Then
                            Sentinel1364.Invoke(SingletonHolder012.Invoke(Me))
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Only the first matching code is checked. The first five codes test a single upper
            ' bound and call Sentinel1364 on the box after warning.
            If BP1 = PayloadReader.ReadInt32(51004) Then
                ' Not(x <= bound) gives 1 when the entry exceeds the bound, for example text 120
                ' against a bound of 100. The warning shows when that 1 or 0 equals the configured
                ' value.
                If If(Not (AppState.ToNumber(ControlHost.Invoke(cmd)) <= PayloadReader.ReadSingle(51008)), 1, 0) = PayloadReader.ReadInt32(51012) Then
                    BPtext = AppState.Settings.capt(PayloadReader.ReadInt32(51016))
                    BPvorgegebentext = AppState.Settings.capt(PayloadReader.ReadInt32(51020))
                    OnyxBeacon.Run(HandleSlot012.Run(BPtext, TextResources.GetResource(11756), BPvorgegebentext), CType(PayloadReader.ReadInt32(51024), MsgBoxStyle), BPstr)
                    Sentinel1364.Invoke(cmd)
                End If
            ElseIf BP1 = PayloadReader.ReadInt32(51028) Then
                If If(Not (AppState.ToNumber(ControlHost.Invoke(cmd)) <= PayloadReader.ReadSingle(51032)), 1, 0) = PayloadReader.ReadInt32(51036) Then
                    BPtext = AppState.Settings.capt(PayloadReader.ReadInt32(51040))
                    BPvorgegebentext = AppState.Settings.capt(PayloadReader.ReadInt32(51044))
                    OnyxBeacon.Run(HandleSlot012.Run(BPtext, TextResources.GetResource(11756), BPvorgegebentext), CType(PayloadReader.ReadInt32(51048), MsgBoxStyle), BPstr)
                    Sentinel1364.Invoke(cmd)
                End If
            ElseIf BP1 = PayloadReader.ReadInt32(51052) Then
                If If(Not (AppState.ToNumber(ControlHost.Invoke(cmd)) <= PayloadReader.ReadSingle(51056)), 1, 0) = PayloadReader.ReadInt32(51060) Then
                    BPtext = AppState.Settings.capt(PayloadReader.ReadInt32(51064))
                    BPvorgegebentext = AppState.Settings.capt(PayloadReader.ReadInt32(51068))
                    OnyxBeacon.Run(HandleSlot012.Run(BPtext, TextResources.GetResource(11756), BPvorgegebentext), CType(PayloadReader.ReadInt32(51072), MsgBoxStyle), BPstr)
                    Sentinel1364.Invoke(cmd)
                End If
            ElseIf BP1 = PayloadReader.ReadInt32(51076) Then
                If If(Not (AppState.ToNumber(ControlHost.Invoke(cmd)) <= PayloadReader.ReadSingle(51080)), 1, 0) = PayloadReader.ReadInt32(51084) Then
                    BPtext = AppState.Settings.capt(PayloadReader.ReadInt32(51088))
                    BPvorgegebentext = AppState.Settings.capt(PayloadReader.ReadInt32(51092))
                    OnyxBeacon.Run(HandleSlot012.Run(BPtext, TextResources.GetResource(11756), BPvorgegebentext), CType(PayloadReader.ReadInt32(51096), MsgBoxStyle), BPstr)
                    Sentinel1364.Invoke(cmd)
                End If
            ElseIf BP1 = PayloadReader.ReadInt32(51100) Then
                If If(Not (AppState.ToNumber(ControlHost.Invoke(cmd)) <= PayloadReader.ReadSingle(51104)), 1, 0) = PayloadReader.ReadInt32(51108) Then
                    BPtext = AppState.Settings.capt(PayloadReader.ReadInt32(51112))
                    BPvorgegebentext = AppState.Settings.capt(PayloadReader.ReadInt32(51116))
                    OnyxBeacon.Run(HandleSlot012.Run(BPtext, TextResources.GetResource(11756), BPvorgegebentext), CType(PayloadReader.ReadInt32(51120), MsgBoxStyle), BPstr)
                    Sentinel1364.Invoke(cmd)
                End If
            ElseIf BP1 = PayloadReader.ReadInt32(51124) Then
                ' This code checks both bounds and only warns, so Sentinel1364 is not called on
                ' the box.
                If AppState.ToNumber(ControlHost.Invoke(cmd)) < PayloadReader.ReadSingle(51128) Or
                    AppState.ToNumber(ControlHost.Invoke(cmd)) > PayloadReader.ReadSingle(51132) Then
                    BPtext = AppState.Settings.capt(PayloadReader.ReadInt32(51136))
                    BPvorgegebentext = AppState.Settings.capt(PayloadReader.ReadInt32(51140))
                    OnyxBeacon.Run(HandleSlot012.Run(BPtext, TextResources.GetResource(11756), BPvorgegebentext), CType(PayloadReader.ReadInt32(51144), MsgBoxStyle), BPstr)
                End If
            ElseIf BP1 = PayloadReader.ReadInt32(51148) Then
                ' Bounds are scaled by the unit's Faktor and the text is parsed by
                ' InstanceHolder452. For example, bounds 2 and 10 with a Faktor of 0.5 accept
                ' entries from 1 to 5.
                If InstanceHolder452.Run(ControlHost.Invoke(cmd)) < PayloadReader.ReadSingle(51152) * _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51156)).Faktor Or
                    InstanceHolder452.Run(ControlHost.Invoke(cmd)) > PayloadReader.ReadSingle(51160) * _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(51164)).Faktor Then
                    BPtext = AppState.Settings.capt(PayloadReader.ReadInt32(51168))
                    BPvorgegebentext = AppState.Settings.capt(PayloadReader.ReadInt32(51172))
                    OnyxBeacon.Run(HandleSlot012.Run(BPtext, TextResources.GetResource(11756), BPvorgegebentext), CType(PayloadReader.ReadInt32(51176), MsgBoxStyle), BPstr)
                End If
            End If

            ' Runs after the range checks on every path except the early Exit Sub above.
            ReadPreset(_selectedIndex)
        End Sub
    End Class
End Namespace
