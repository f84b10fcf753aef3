' Handles the motor tab of the item list form. Combo-box and text-box events lead into two Process
' methods, which write the control's text into a target reached from the form. ShowMotorTab and
' ApplyMotorSelection place one control relative to a tab page using the same steps, with a Hub
' call before and after. ApplyMotorSelection then uses the compare fan's motor to set
' _list._isActive and passes that value to _list.
Namespace Ventilation
Partial Class ItemListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A selection change and validation both run the same processing, so the text is applied
    ''' whichever event fires.
    ''' </summary>
    Private Sub HandleComboSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ProcessComboInput()
    End Sub
    Private Sub HandleComboValidated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ProcessComboInput()
    End Sub

    Public Sub ProcessComboInput()
        ' The combo comes from the form through Sentinel0024, not from sender, so both handlers
        ' act on the same control, and SelfHolder064 gates all work on it.
        Dim cb As ComboBox = Sentinel0024.Invoke(Me)
        If SelfHolder064.Invoke(cb) Then
            InstanceHolder120.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me)), ControlTextReader.Invoke(cb))
            ' And evaluates all three conditions without short-circuiting; the text is copied
            ' further only when the current index and both values read from the target match
            ' stored numbers.
            If _currentIndex = PayloadReader.ReadInt32(41612) And SingletonHolder035.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me))) = PayloadReader.ReadInt32(41616) And SingletonHolder094.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me))) = PayloadReader.ReadInt32(41620) Then
                ' Each of these six lines selects an entry by a stored index through
                ' HandleSlot048, reaches a target within it, and writes the same combo text there.
                InstanceHolder120.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), PayloadReader.ReadInt32(41624))), PayloadReader.ReadInt32(41628)), ControlTextReader.Invoke(cb))
                InstanceHolder120.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), PayloadReader.ReadInt32(41632))), PayloadReader.ReadInt32(41636)), ControlTextReader.Invoke(cb))
                InstanceHolder120.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), PayloadReader.ReadInt32(41640))), PayloadReader.ReadInt32(41644)), ControlTextReader.Invoke(cb))
                InstanceHolder120.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), PayloadReader.ReadInt32(41648))), PayloadReader.ReadInt32(41652)), ControlTextReader.Invoke(cb))
                InstanceHolder120.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), PayloadReader.ReadInt32(41656))), PayloadReader.ReadInt32(41660)), ControlTextReader.Invoke(cb))
                InstanceHolder120.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), PayloadReader.ReadInt32(41664))), PayloadReader.ReadInt32(41668)), ControlTextReader.Invoke(cb))
            End If
            Hub.Invoke(cb, PayloadReader.ReadInt32(41672) <> 0)
            InstanceHolder0832.Invoke(Sentinel0372.Invoke(cb))
        End If
        cb = Nothing
    End Sub
    Private Sub HandleTextBoxLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ProcessTextBoxInput()
    End Sub
    Public Sub ProcessTextBoxInput()
        ' Works like ProcessComboInput without the conditional copying, so the text box's value
        ' goes only to the first target.
        Dim tbx As TextBox = FlintLantern.Invoke(Me)
        If SelfHolder064.Invoke(tbx) Then
            InstanceHolder120.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me)), ControlHost.Invoke(tbx))
            Hub.Invoke(tbx, PayloadReader.ReadInt32(41676) <> 0)
        End If
        tbx = Nothing
    End Sub
    Public Sub ShowMotorTab()
        Hub.Invoke(Jetty2.Invoke(Me), PayloadReader.ReadInt32(41680) <> 0)
        Dim tp As TabPage = SingletonHolder061.Invoke(Talon.Invoke(Me))
        Sentinel0503.Invoke(Sentinel0872.Invoke(tp), Jetty2.Invoke(Me))
        ' The offset is the difference of the two HandleSlot092 values minus a stored factor times
        ' AppState.ReferenceHeight, so the gap scales with the reference height; for example 300 -
        ' 40 - 0.5 * 100 = 210 before Evaluate and CInt.
        SelfHolder104.Invoke(Jetty2.Invoke(Me), CInt(SingletonHolder1222.Evaluate(HandleSlot092.Invoke(tp) - HandleSlot092.Invoke(Jetty2.Invoke(Me)) - PayloadReader.ReadSingle(41684) * AppState.ReferenceHeight)))
        ' Uses the same calculation with SingletonHolder0992 values and a separately stored
        ' factor.
        LeftSetter.Invoke(Jetty2.Invoke(Me), CInt(SingletonHolder1222.Evaluate(SingletonHolder0992.Invoke(tp) - SingletonHolder0992.Invoke(Jetty2.Invoke(Me)) - PayloadReader.ReadSingle(41688) * AppState.ReferenceHeight)))
        tp = Nothing
        Velvet.SetContent(Jetty2.Invoke(Me), AppState.Settings.capt(PayloadReader.ReadInt32(41692)))
        Hub.Invoke(Jetty2.Invoke(Me), PayloadReader.ReadInt32(41696) <> 0)
    End Sub
    Public Sub ApplyMotorSelection()
        ' The placement matches ShowMotorTab, but every factor and flag here is read from its own
        ' stored position, so the two methods can differ.
        Hub.Invoke(Jetty2.Invoke(Me), PayloadReader.ReadInt32(41700) <> 0)
        Dim tp As TabPage = SingletonHolder061.Invoke(Talon.Invoke(Me))
        Sentinel0503.Invoke(Sentinel0872.Invoke(tp), Jetty2.Invoke(Me))
        SelfHolder104.Invoke(Jetty2.Invoke(Me), CInt(SingletonHolder1222.Evaluate(HandleSlot092.Invoke(tp) - HandleSlot092.Invoke(Jetty2.Invoke(Me)) - PayloadReader.ReadSingle(41704) * AppState.ReferenceHeight)))
        LeftSetter.Invoke(Jetty2.Invoke(Me), CInt(SingletonHolder1222.Evaluate(SingletonHolder0992.Invoke(tp) - SingletonHolder0992.Invoke(Jetty2.Invoke(Me)) - PayloadReader.ReadSingle(41708) * AppState.ReferenceHeight)))
        tp = Nothing
        Hub.Invoke(Jetty2.Invoke(Me), PayloadReader.ReadInt32(41712) <> 0)
        ' The result of comparing the motor's Artikelnr picks the branch; both branches set
        ' _isActive and a caption and write air data parameters, but only the Else branch first
        ' passes the motor to _list.
        If SingletonHolder0102.Evaluate(AppState.CompareFan.Motor.Artikelnr, "", PayloadReader.ReadInt32(41716) <> 0) = PayloadReader.ReadInt32(41720) Then
            _list._isActive = PayloadReader.ReadInt32(41724) <> 0
            Velvet.SetContent(Jetty2.Invoke(Me), AppState.Settings.capt(PayloadReader.ReadInt32(41728)))
            ConsoleMaterials.WriteAirDataParameters()
        Else
            _list._isActive = PayloadReader.ReadInt32(41732) <> 0
            Velvet.SetContent(Jetty2.Invoke(Me), AppState.Settings.capt(PayloadReader.ReadInt32(41736)))
            HandleSlot099.Invoke(_list, AppState.CompareFan.Motor)
            ConsoleMaterials.WriteAirDataParameters()
        End If
        ' Runs after either branch, so _list receives whichever _isActive value was just set.
        Sentinel1213.Invoke(_list, _list._isActive)
    End Sub
End Class
End Namespace
