' Handles a change on the print options form by mapping the control that raised it to a numbered
' selection. For some controls the mapping also depends on the fan's BAUFORM value. For a
' selection above a threshold, it reloads the active fan's parameters and then either reports the
' fan's errors and messages or refreshes the dependent controls and rows. The _isInitialized field
' guards the handler and is changed around the update, so the order of its two writes matters.
Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits Form

    ''' <summary>
    ''' Shared change handler: the sender must be a Control, since it is cast without a check and an
    ''' invalid cast throws.
    ''' </summary>
    Private Sub RefreshStatus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The handler does nothing unless _isInitialized, turned into 1 or 0, equals the stored
        ' value read here.
        If If(_isInitialized, 1, 0) = PayloadReader.ReadInt32(21248) Then
            Dim senderControl As Control = CType(sender, Control)
            ' Starts at a default value, so a sender that matches none of the branches below keeps
            ' this value and may fail the threshold test further down.
            Dim selection As Integer = PayloadReader.ReadInt32(21252)
            With AppState.ActiveFan.Vorgabe
                ' Each branch compares a value derived from the sender against a different text
                ' resource; the first match decides the selection, so the order of the branches
                ' matters if two could match.
                If SingletonHolder0102.Invoke(Sentinel0414.Run(senderControl), TextResources.GetResource(7099), PayloadReader.ReadInt32(21256) <> 0) = PayloadReader.ReadInt32(21260) Then
                    ' Here a matching sender only changes the selection when BAUFORM matches one
                    ' of two resource strings; otherwise the default from above is kept.
                    If SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(21264) <> 0) = PayloadReader.ReadInt32(21268) Or SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(3269), PayloadReader.ReadInt32(21272) <> 0) = PayloadReader.ReadInt32(21276) Then selection = PayloadReader.ReadInt32(21280)
                ElseIf SingletonHolder0102.Invoke(Sentinel0414.Run(senderControl), TextResources.GetResource(7075), PayloadReader.ReadInt32(21284) <> 0) = PayloadReader.ReadInt32(21288) Then
                    If SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(21292) <> 0) = PayloadReader.ReadInt32(21296) Or SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(3269), PayloadReader.ReadInt32(21300) <> 0) = PayloadReader.ReadInt32(21304) Then selection = PayloadReader.ReadInt32(21308)
                ElseIf SingletonHolder0102.Invoke(Sentinel0414.Run(senderControl), TextResources.GetResource(7027), PayloadReader.ReadInt32(21312) <> 0) = PayloadReader.ReadInt32(21316) Then
                    If SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(21320) <> 0) = PayloadReader.ReadInt32(21324) Or SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(3269), PayloadReader.ReadInt32(21328) <> 0) = PayloadReader.ReadInt32(21332) Then selection = PayloadReader.ReadInt32(21336)
                ElseIf SingletonHolder0102.Invoke(Sentinel0414.Run(senderControl), TextResources.GetResource(7123), PayloadReader.ReadInt32(21340) <> 0) = PayloadReader.ReadInt32(21344) Then
                    ' These last two sender cases set the selection whatever the BAUFORM value is.
                    selection = PayloadReader.ReadInt32(21348)
                ElseIf SingletonHolder0102.Invoke(Sentinel0414.Run(senderControl), TextResources.GetResource(7006), PayloadReader.ReadInt32(21352) <> 0) = PayloadReader.ReadInt32(21356) Then
                    selection = PayloadReader.ReadInt32(21360)
                End If

                ' Only selections above this threshold cause any reload or UI change; otherwise
                ' the handler ends without touching state.
                If selection > PayloadReader.ReadInt32(21364) Then

                    ' Changing the guard flag before the update makes the check at the top decide
                    ' whether events raised by the following control changes re-enter this
                    ' handler.
                    _isInitialized = PayloadReader.ReadInt32(21368) <> 0

                    Dim impeller As RVent1.Laufrad1 = Sentinel1404.Invoke()
                    Dim flag As Boolean = PayloadReader.ReadInt32(21372) <> 0
                    ' The form-level calls on either side of LoadParameters bracket the reload
                    ' with paired settings, applied before and then restored after it.
                    SelfHolder117.Invoke(Me, PayloadReader.ReadInt32(21376) <> 0)
                    HandleSlot118.Run(Me, Sentinel0923.Invoke())
                    Dim fan As RVent2.obj_Ventilator = AppState.ActiveFan

                    ' Three selections share one LoadParameters argument and two others each get
                    ' their own; any other selection loads nothing but still runs the checks
                    ' below.
                    If selection = PayloadReader.ReadInt32(21380) Or selection = PayloadReader.ReadInt32(21384) Or selection = PayloadReader.ReadInt32(21388) Then
                        LoadParameters(fan, PayloadReader.ReadInt32(21392))
                    ElseIf selection = PayloadReader.ReadInt32(21396) Then
                        LoadParameters(fan, PayloadReader.ReadInt32(21400))
                    ElseIf selection = PayloadReader.ReadInt32(21404) Then
                        LoadParameters(fan, PayloadReader.ReadInt32(21408))
                    End If

                    ' Undoes the settings applied before the reload, using the second value read
                    ' here.
                    SelfHolder117.Invoke(Me, PayloadReader.ReadInt32(21412) <> 0)
                    HandleSlot118.Run(Me, HandleSlot146.Invoke())
                    ' Takes the error branch when either the console error list or the message
                    ' list reaches past the stored bound, so a problem from either source stops
                    ' the refresh.
                    If SentinelHolder141.Invoke(fan.Konsole.Fehler, PayloadReader.ReadInt32(21416)) > PayloadReader.ReadInt32(21420) Or SentinelHolder141.Invoke(fan.Meldung, PayloadReader.ReadInt32(21424)) > PayloadReader.ReadInt32(21428) Then
                        ' After a failed load, the control tied to the current selection is
                        ' switched according to its current state, and the two AKZ selections push
                        ' the stored Ausführung values back into their controls.
                        If selection = PayloadReader.ReadInt32(21432) Then
                            If SentinelHolder030.Run(SentinelHolder071.Run(Me)) Then
                                SingletonHolder1262.Run(SentinelHolder071.Run(Me), PayloadReader.ReadInt32(21436) <> 0)
                            Else
                                SingletonHolder1262.Run(SentinelHolder071.Run(Me), PayloadReader.ReadInt32(21440) <> 0)
                            End If
                        ElseIf selection = PayloadReader.ReadInt32(21444) Then
                            If SentinelHolder030.Run(SingletonHolder118.Run(Me)) Then
                                SingletonHolder1262.Run(SingletonHolder118.Run(Me), PayloadReader.ReadInt32(21448) <> 0)
                            Else
                                SingletonHolder1262.Run(SingletonHolder118.Run(Me), PayloadReader.ReadInt32(21452) <> 0)
                            End If
                        ElseIf selection = PayloadReader.ReadInt32(21456) Then
                            If SentinelHolder030.Run(InstanceHolder057.Run(Me)) Then
                                SingletonHolder1262.Run(InstanceHolder057.Run(Me), PayloadReader.ReadInt32(21460) <> 0)
                            Else
                                SingletonHolder1262.Run(InstanceHolder057.Run(Me), PayloadReader.ReadInt32(21464) <> 0)
                            End If
                        ElseIf selection = PayloadReader.ReadInt32(21468) Then
                            InstanceHolder50.Run(InstanceHolder068.Run(Me), AppState.ActiveFan.Vorgabe.Ausführung.AKZ1)
                        ElseIf selection = PayloadReader.ReadInt32(21472) Then
                            InstanceHolder50.Run(SingletonHolder0422.Run(Me), AppState.ActiveFan.Vorgabe.Ausführung.AKZ2)
                        End If

                        ' The report starts empty and gets one separator resource plus text for
                        ' each error, then for each message, in that order.
                        Dim message As String = ""
                        Dim lastError As Integer = SentinelHolder141.Invoke(fan.Konsole.Fehler, PayloadReader.ReadInt32(21476))
                        ' The loop bounds and step come from stored values; if the start is past
                        ' lastError, the loop body never runs.
                        For errorIndex As Integer = PayloadReader.ReadInt32(21480) To lastError Step PayloadReader.ReadInt32(21484)
                            message = HandleSlot012.Invoke(message, TextResources.GetResource(11756), fan.Konsole.Fehler(errorIndex))
                        Next
                        Dim lastMessage As Integer = SentinelHolder141.Invoke(fan.Meldung, PayloadReader.ReadInt32(21488))
                        For messageIndex As Integer = PayloadReader.ReadInt32(21492) To lastMessage Step PayloadReader.ReadInt32(21496)
                            message = HandleSlot012.Invoke(message, TextResources.GetResource(11756), fan.Meldung(messageIndex).Text1)
                        Next
                        ' Shows the collected text with the style and caption read here; the fan
                        ' is not written back on this path.
                        OnyxBeacon.Invoke(message, CType(PayloadReader.ReadInt32(21500), MsgBoxStyle), TextResources.GetResource(11345))
                    Else
                        ' On success the fan is written back to AppState before the dependent
                        ' controls and the characteristic editor read it.
                        AppState.ActiveFan = fan
                        ' Each control is set depending on the other's state, and when that check
                        ' fails, only a BAUFORM match still applies the setting.
                        If SentinelHolder030.Run(SentinelHolder071.Run(Me)) Then
                            ControlChecker.Run(InstanceHolder057.Run(Me), PayloadReader.ReadInt32(21504) <> 0)
                        Else
                            If SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(21508) <> 0) = PayloadReader.ReadInt32(21512) Or SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(3269), PayloadReader.ReadInt32(21516) <> 0) = PayloadReader.ReadInt32(21520) Then ControlChecker.Run(InstanceHolder057.Run(Me), PayloadReader.ReadInt32(21524) <> 0)
                        End If
                        If SentinelHolder030.Run(InstanceHolder057.Run(Me)) Then
                            ControlChecker.Run(SentinelHolder071.Run(Me), PayloadReader.ReadInt32(21528) <> 0)
                        Else
                            If SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(21532) <> 0) = PayloadReader.ReadInt32(21536) Or SingletonHolder0102.Invoke(.BAUFORM, TextResources.GetResource(3269), PayloadReader.ReadInt32(21540) <> 0) = PayloadReader.ReadInt32(21544) Then ControlChecker.Run(SentinelHolder071.Run(Me), PayloadReader.ReadInt32(21548) <> 0)
                        End If
                        ' Recalculates with null sender and args, then rebuilds the parameter rows
                        ' from the updated fan.
                        _characteristicEditor.OnRecalculate(Nothing, Nothing)
                        FillParameterRows()
                    End If
                    ' Runs on both the error and success paths so the save state reflects the
                    ' result.
                    UpdateSaveEnabled()
                    ' Restores the guard so the next user change passes the check at the top
                    ' again.
                    _isInitialized = PayloadReader.ReadInt32(21552) <> 0
                End If

            End With
        End If

    End Sub

End Class
End Namespace
