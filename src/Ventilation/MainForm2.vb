' Wires the event handlers and caption setup for a Windows Forms window. The check box click and
' combo selection handlers both get an index from the sending control through AppState.ToIndex.
' Each compares that index with values from PayloadReader before acting: the check box handler
' calls Hub, and the combo handler may open an entry in MainForm5. The key press handler limits
' text boxes to digits. Closing the form may reset the shared CadListItems array.
' ApplySettingsToControls fills the form title and control texts from AppState.Settings.capt.
Namespace Ventilation
Partial Class MainForm2
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form Designer generierter Code "

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EnableCheck As System.Windows.Forms.CheckBox
#End Region
    ''' <summary>
    ''' OnFormClosed reads one entry of this array and may replace the whole array with a new one.
    ''' The new array has an upper bound of the read value minus one, so its length equals the read
    ''' value and every element starts out unset.
    ''' </summary>
    Friend CadListItems() As RVent2.Obj_CADListe

    ''' <summary>
    ''' Bound to Click, so it runs on each user click of the box. Hub.Invoke is called only when the
    ''' derived index equals the value read from PayloadReader, and nothing happens otherwise.
    ''' </summary>
    Private Sub OnEnableCheckChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EnableCheck.Click
        Dim box As System.Windows.Forms.CheckBox = CType(eventSender, System.Windows.Forms.CheckBox)
        Dim index As Integer = AppState.ToIndex(ObjectValueGetter.Run(ControlAccessor.Invoke(box)))
        If index = PayloadReader.ReadInt32(27912) Then Hub.Invoke(InstanceHolder1113.Invoke(Me), SentinelHolder030.Invoke(box))
    End Sub

    Private Sub OnTextBoxEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim box As System.Windows.Forms.TextBox = CType(eventSender, System.Windows.Forms.TextBox)
        SelfHolder080.Invoke(box)
    End Sub

    ''' <summary>
    ''' Tab returns at once, and control characters below a space, such as Backspace (Chr(8)), fall
    ''' through untouched. The Index read from the box plays no part in the filtering.
    ''' </summary>
    Private Sub OnNumericKeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim Index As Integer
        Dim box As System.Windows.Forms.TextBox = CType(eventSender, System.Windows.Forms.TextBox)
        Index = SelfHolder135.Run(ControlAccessor.Invoke(box))
        If eventArgs.KeyChar = Chr(System.Windows.Forms.Keys.Tab) Then
            Exit Sub
        ElseIf eventArgs.KeyChar >= " " And (eventArgs.KeyChar < "0" Or eventArgs.KeyChar > "9") Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub OnComboSelectionChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim box As System.Windows.Forms.ComboBox = CType(eventSender, System.Windows.Forms.ComboBox)
        Dim index As Integer = AppState.ToIndex(ObjectValueGetter.Run(ControlAccessor.Invoke(box)))
        ' Runs on every selection change, before the check below and whatever its outcome.
        UpdateControlStates()
        ' MainForm5.ShowEntry opens only when the index matches either of two read values and the
        ' Sentinel023 result for the box is greater than a third read value.
        If (index = PayloadReader.ReadInt32(27948) Or index = PayloadReader.ReadInt32(27952)) And Sentinel023.Invoke(box) > PayloadReader.ReadInt32(27956) Then My.Forms.MainForm5.ShowEntry(index)
    End Sub

    Private Sub OnFormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs)
        ' The MainForm5 handling and the array reset depend on the Zubloaded value of a single
        ' CadListItems entry.
        If CadListItems(PayloadReader.ReadInt32(27960)).Zubloaded = PayloadReader.ReadInt32(27964) Then
            SingletonHolder135.Invoke(My.Forms.MainForm5)
            CadListItems = New RVent2.Obj_CADListe(PayloadReader.ReadInt32(27968) - 1) {}
        End If
        ' Runs whether or not the branch above was taken.
        SingletonHolder135.Run(Me)
    End Sub

    ''' <summary>
    ''' Each PayloadReader value picks the caption entry for one control. The form title goes
    ''' through LumenToken, and the other controls are split between TextSetter and
    ''' Velvet.SetContent.
    ''' </summary>
    Private Sub ApplySettingsToControls()
        With AppState.Settings
            LumenToken.SetFormText(Me, .capt(PayloadReader.ReadInt32(27972)))
            TextSetter.Invoke(CaptionHolder1.Invoke(Me), .capt(PayloadReader.ReadInt32(27976)))
            TextSetter.Invoke(CaptionHolder2.Invoke(Me), .capt(PayloadReader.ReadInt32(27980)))
            TextSetter.Invoke(HandleSlot040.Invoke(Me), .capt(PayloadReader.ReadInt32(27984)))
            TextSetter.Invoke(SingletonHolder1052.Invoke(Me), .capt(PayloadReader.ReadInt32(27988)))
            TextSetter.Invoke(SentinelHolder090.Invoke(Me), .capt(PayloadReader.ReadInt32(27992)))
            TextSetter.Invoke(SingletonHolder1242.Invoke(Me), .capt(PayloadReader.ReadInt32(27996)))
            TextSetter.Invoke(Sentinel141.Invoke(Me), .capt(PayloadReader.ReadInt32(28000)))
            Velvet.SetContent(InstanceHolder0632.Invoke(Me), .capt(PayloadReader.ReadInt32(28004)))
            Velvet.SetContent(CaptionHolder3.Invoke(Me), .capt(PayloadReader.ReadInt32(28008)))
            Velvet.SetContent(InstanceHolder0502.Invoke(Me), .capt(PayloadReader.ReadInt32(28012)))
            Velvet.SetContent(SingletonHolder0752.Invoke(Me), .capt(PayloadReader.ReadInt32(28016)))
            Velvet.SetContent(InstanceHolder402.Invoke(Me), .capt(PayloadReader.ReadInt32(28020)))
            Velvet.SetContent(Sentinel1234.Invoke(Me), .capt(PayloadReader.ReadInt32(28024)))
            Velvet.SetContent(RightControlFinder.Invoke(Me), .capt(PayloadReader.ReadInt32(28028)))
            Velvet.SetContent(LeftControlFinder.Invoke(Me), .capt(PayloadReader.ReadInt32(28032)))
            Velvet.SetContent(SingletonHolder119.Invoke(Me), .capt(PayloadReader.ReadInt32(28036)))
            Velvet.SetContent(Sentinel0264.Invoke(Me), .capt(PayloadReader.ReadInt32(28040)))
            TextSetter.Invoke(HandleSlot109.Invoke(Me), .capt(PayloadReader.ReadInt32(28044)))
            TextSetter.Invoke(SelfHolder047.Invoke(Me), .capt(PayloadReader.ReadInt32(28048)))
        End With
    End Sub

End Class
End Namespace
