' Sets up a Windows Forms window whose captions, list entries and control states come from the
' shared AppState and from integers read through PayloadReader. On load it either closes and
' disposes itself at once in server mode, or fills captions, builds the CadLists array and seeds
' its combo boxes from the active fan and the current user. Caption indexes, array size, selected
' indexes and boolean flags are all read from the payload at run time rather than written inline.
' UpdateControlStates is public and recomputes which inputs are enabled from three text fields and
' four selections.
Imports System.Drawing.Printing
Imports vb = Microsoft.VisualBasic

Namespace Ventilation
Partial Friend Class CadDataForm
    Inherits Form

    ''' <summary>
    ''' Sized in OnFormLoad. Only the element at a payload-chosen index is filled by CadListLoader.
    ''' </summary>
    Private CadLists As RVent2.Obj_CADListe()


    ''' <summary>
    ''' Each control's text is looked up in captions.capt by an index read from the payload. The
    ''' offsets step by 4 (24612, 24616, 24620, …), one 32-bit integer per control, so adding a
    ''' control means taking the next free offset.
    ''' </summary>
    Private Sub ApplySettingsToControls()
        Dim captions As RVent2.obj_Einstellungen = AppState.Settings

        LumenToken.SetFormText(Me, captions.capt(PayloadReader.ReadInt32(24612)))

        TextSetter.SetText(Nook.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24616)))
        TextSetter.SetText(Sentinel0252.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24620)))

        TextSetter.SetText(InstanceHolder342.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24624)))
        TextSetter.SetText(Xylem.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24628)))
        TextSetter.SetText(AmberSignal.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24632)))

        TextSetter.SetText(Sentinel0914.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24636)))
        TextSetter.SetText(LabelSlot8.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24640)))
        TextSetter.SetText(Sentinel1324.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24644)))

        TextSetter.SetText(LabelSlot10.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24648)))
        TextSetter.SetText(SelfHolder118.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24652)))

        ' These four controls get their text through Velvet.SetContent. SelfHolder100 is also the
        ' control whose checked state mirrors sendemail in OnFormLoad, and SelfHolder085 is the
        ' one UpdateControlStates enables.
        Velvet.SetContent(SelfHolder100.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24656)))
        Velvet.SetContent(HandleSlot072.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24660)))
        Velvet.SetContent(TextSlot3.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24664)))
        Velvet.SetContent(SelfHolder085.GetControl(Me), captions.capt(PayloadReader.ReadInt32(24668)))

    End Sub
    Private Sub OnFormLoad(sender As System.Object, e As System.EventArgs)
        ' In server mode the form closes and disposes itself before ApplySettingsToControls runs,
        ' so nothing is loaded.
        If AppState.IsServerMode Then
            Call InstanceHolder019.CloseForm(Me)
            SingletonHolder135.DisposeForm(Me)
            Exit Sub
        End If
        ApplySettingsToControls()

        ' ReDim takes an upper bound, hence the minus one: a payload count of 3 gives indices 0 to
        ' 2.
        ReDim CadLists(PayloadReader.ReadInt32(24672) - 1)
        ' The index read here must fall inside the bounds just set, or the access throws
        ' IndexOutOfRangeException.
        CadListLoader.FillList(AppState.OutputService, CadLists(PayloadReader.ReadInt32(24676)), AppState.LimitDataSet)

        With CadLists(PayloadReader.ReadInt32(24680))
            'Baufühung für Strömungsmaschinen
            If SingletonHolder0102.Compare(AppState.ActiveFan.Vorgabe.BAUFORM, TextResources.GetResource(6440), PayloadReader.ReadInt32(24684) <> 0) = PayloadReader.ReadInt32(24688) Or
            SingletonHolder0102.Compare(AppState.ActiveFan.Vorgabe.BAUFORM, TextResources.GetResource(3276), PayloadReader.ReadInt32(24692) <> 0) = PayloadReader.ReadInt32(24696) Then
                ' The two comparisons on BAUFORM are joined with Or, not OrElse, so both always
                ' run before Vine and Xylem get their flag.
                Hub.SetFlag(Vine.GetControl(Me), PayloadReader.ReadInt32(24700) <> 0)
                Hub.SetFlag(Xylem.GetControl(Me), PayloadReader.ReadInt32(24704) <> 0)
            End If

            'VD-Laufzeit
            If SingletonHolder0102.Compare(AppState.CurrentUserData.Laufzeit, TextResources.GetResource(6194), PayloadReader.ReadInt32(24708) <> 0) = PayloadReader.ReadInt32(24712) And AppState.IsServerMode Then
                ControlChecker.SetEnabled(SelfHolder100.GetControl(Me), PayloadReader.ReadInt32(24716) <> 0)
            End If

            ' The shared PathSettings value is overwritten every time the form loads, not only
            ' when the user changes the check box, and the box is then set from it.
            AppState.PathSettings.eMail.sendemail = PayloadReader.ReadInt32(24720) <> 0
            SingletonHolder1262.SetChecked(SelfHolder100.GetControl(Me), AppState.PathSettings.eMail.sendemail)

            ' The printer name is added before the selection is set, so the payload index can
            ' point at the new item.
            ItemAdderWithIndex.AddItem(Sentinel0372.GetItems(SingletonHolder101.GetControl(Me)), AppState.CurrentUserData.Drucker)
            InstanceHolder1142.SetSelectedIndex(SingletonHolder101.GetControl(Me), PayloadReader.ReadInt32(24724))

            ItemAdderWithIndex.AddItem(Sentinel0372.GetItems(InstanceHolder0732.GetControl(Me)), AppState.CurrentUserData.Name)
            InstanceHolder1142.SetSelectedIndex(InstanceHolder0732.GetControl(Me), PayloadReader.ReadInt32(24728))

            ' This runs before InstanceHolder077 gets its selected index below, so any BAUFORM
            ' entry it adds is already in the list.
            CheckWeightAndShowForm()
            With AppState.Settings
                ' Both caption entries are added to SingletonHolder1002's list before its selected
                ' index is set further down.
                Dim n As Integer = ItemAdderWithIndex.AddItem(Sentinel0372.GetItems(SingletonHolder1002.GetControl(Me)), .capt(PayloadReader.ReadInt32(24732)))
                Dim m As Integer = ItemAdderWithIndex.AddItem(Sentinel0372.GetItems(SingletonHolder1002.GetControl(Me)), .capt(PayloadReader.ReadInt32(24736)))

                InstanceHolder1142.SetSelectedIndex(InstanceHolder077.GetControl(Me), PayloadReader.ReadInt32(24740))
                InstanceHolder1142.SetSelectedIndex(SingletonHolder1002.GetControl(Me), PayloadReader.ReadInt32(24744))
                ' Sentinel155's value passes through ValueStage and then SingletonHolder133 before
                ' Sentinel053 combines it with a payload integer to form Sentinel1464's text.
                HandleSlot139.SetText(Sentinel1464.GetControl(Me), Sentinel053.Combine(SingletonHolder133.Convert(ValueStage.Convert(Sentinel155.GetValue())), PayloadReader.ReadInt32(24748)))

            End With
        End With

    End Sub
    ''' <summary>
    ''' Adds the active fan's BAUFORM to InstanceHolder077's list only when comparing Gewicht with 0
    ''' yields more than the payload threshold. It does not open any form.
    ''' </summary>
    Public Sub CheckWeightAndShowForm()
        With AppState.ActiveFan.Vorgabe
            If DecimalComparer.Compare(.Gewicht, 0D) > PayloadReader.ReadInt32(24752) Then
                Dim n As Integer = ItemAdderWithIndex.AddItem(Sentinel0372.GetItems(InstanceHolder077.GetControl(Me)), .BAUFORM)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Only closes the form through InstanceHolder019; nothing is stored here.
    ''' </summary>
    Private Sub OnSaveClick(sender As System.Object, e As System.EventArgs)
        Call InstanceHolder019.CloseForm(Me)
    End Sub

    Private Sub OnRefreshClick(sender As System.Object, e As System.EventArgs)
        RefreshView()

    End Sub

    ''' <summary>
    ''' Kompl starts from a payload flag and may be overwritten by two separate checks in order, so
    ''' the later check wins when both match. The result enables SelfHolder085.
    ''' </summary>
    Public Sub UpdateControlStates()
        Dim Kompl As Boolean = PayloadReader.ReadInt32(24756) <> 0
        ' Each text is normalized with TextFormatter.Format and compared to the empty string.
        ' Because And and Or do not short-circuit, all three fields are always read.
        If SingletonHolder0102.Compare(TextFormatter.Format(ControlHost.GetText(InstanceHolder78.GetControl(Me))), "", PayloadReader.ReadInt32(24760) <> 0) = PayloadReader.ReadInt32(24764) And _
           (SingletonHolder0102.Compare(TextFormatter.Format(ControlHost.GetText(Sentinel075.GetControl(Me))), "", PayloadReader.ReadInt32(24768) <> 0) = PayloadReader.ReadInt32(24772) Or _
            SingletonHolder0102.Compare(TextFormatter.Format(ControlHost.GetText(HandleSlot019.GetControl(Me))), "", PayloadReader.ReadInt32(24776) <> 0) = PayloadReader.ReadInt32(24780)) Then Kompl = PayloadReader.ReadInt32(24784) <> 0
        ' SelectedIndex is -1 when a combo box has no selection, so a threshold above -1 catches
        ' an empty choice in any of the four lists.
        If Sentinel023.GetSelectedIndex(InstanceHolder077.GetControl(Me)) < PayloadReader.ReadInt32(24788) Or _
       Sentinel023.GetSelectedIndex(Sentinel021.GetControl(Me)) < PayloadReader.ReadInt32(24792) Or _
       Sentinel023.GetSelectedIndex(SingletonHolder1002.GetControl(Me)) < PayloadReader.ReadInt32(24796) Or _
       Sentinel023.GetSelectedIndex(Vine.GetControl(Me)) < PayloadReader.ReadInt32(24800) Then Kompl = PayloadReader.ReadInt32(24804) <> 0
        ControlChecker.SetEnabled(SelfHolder085.GetControl(Me), Kompl)
        ' When all three texts give the same result, all four inputs get fixed states. Otherwise
        ' the pair Sentinel075/HandleSlot019 follows InstanceHolder78's text, and the pair
        ' Sentinel1464/InstanceHolder78 follows the other two texts.
        If SingletonHolder0102.Compare(TextFormatter.Format(ControlHost.GetText(InstanceHolder78.GetControl(Me))), "", PayloadReader.ReadInt32(24808) <> 0) = PayloadReader.ReadInt32(24812) And _
           SingletonHolder0102.Compare(TextFormatter.Format(ControlHost.GetText(Sentinel075.GetControl(Me))), "", PayloadReader.ReadInt32(24816) <> 0) = PayloadReader.ReadInt32(24820) And _
           SingletonHolder0102.Compare(TextFormatter.Format(ControlHost.GetText(HandleSlot019.GetControl(Me))), "", PayloadReader.ReadInt32(24824) <> 0) = PayloadReader.ReadInt32(24828) Then
            ControlChecker.SetEnabled(Sentinel1464.GetControl(Me), PayloadReader.ReadInt32(24832) <> 0)
            ControlChecker.SetEnabled(InstanceHolder78.GetControl(Me), PayloadReader.ReadInt32(24836) <> 0)
            ControlChecker.SetEnabled(Sentinel075.GetControl(Me), PayloadReader.ReadInt32(24840) <> 0)
            ControlChecker.SetEnabled(HandleSlot019.GetControl(Me), PayloadReader.ReadInt32(24844) <> 0)
        Else
            If SingletonHolder0102.Compare(TextFormatter.Format(ControlHost.GetText(InstanceHolder78.GetControl(Me))), "", PayloadReader.ReadInt32(24848) <> 0) = PayloadReader.ReadInt32(24852) Then
                ControlChecker.SetEnabled(Sentinel075.GetControl(Me), PayloadReader.ReadInt32(24856) <> 0)
                ControlChecker.SetEnabled(HandleSlot019.GetControl(Me), PayloadReader.ReadInt32(24860) <> 0)
            Else
                ControlChecker.SetEnabled(Sentinel075.GetControl(Me), PayloadReader.ReadInt32(24864) <> 0)
                ControlChecker.SetEnabled(HandleSlot019.GetControl(Me), PayloadReader.ReadInt32(24868) <> 0)
            End If
            If SingletonHolder0102.Compare(TextFormatter.Format(ControlHost.GetText(Sentinel075.GetControl(Me))), "", PayloadReader.ReadInt32(24872) <> 0) = PayloadReader.ReadInt32(24876) And _
               SingletonHolder0102.Compare(TextFormatter.Format(ControlHost.GetText(HandleSlot019.GetControl(Me))), "", PayloadReader.ReadInt32(24880) <> 0) = PayloadReader.ReadInt32(24884) Then
                ControlChecker.SetEnabled(Sentinel1464.GetControl(Me), PayloadReader.ReadInt32(24888) <> 0)
                ControlChecker.SetEnabled(InstanceHolder78.GetControl(Me), PayloadReader.ReadInt32(24892) <> 0)
            Else
                ControlChecker.SetEnabled(Sentinel1464.GetControl(Me), PayloadReader.ReadInt32(24896) <> 0)
                ControlChecker.SetEnabled(InstanceHolder78.GetControl(Me), PayloadReader.ReadInt32(24900) <> 0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The sender is converted to TextBox implicitly, so this handler must only be attached to
    ''' TextBox controls. Any other sender makes the conversion fail at run time.
    ''' </summary>
    Private Sub OnTextBoxLeave(sender As System.Object, e As System.EventArgs)
        Dim txb As TextBox = sender
        SelfHolder080.Process(txb)
    End Sub

End Class
End Namespace
