' Loads a form for the active fan. FormLoad rebuilds the CadListItems array, fills one entry, and
' loads limit and control data into entries. It then fills list controls and sets control states,
' reading every index, count, bound and flag through PayloadReader. UpdateBauformVisibility shows
' the fan's BAUFORM and switches controls by it; FormLoad calls it before its own inlet-box rule,
' and it is public so it can be run again. The click handlers only hand off to other routines.
Namespace Ventilation
Partial Friend Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resized in FormLoad to a length read from the payload; ReDim without Preserve drops any
    ''' earlier elements.
    ''' </summary>
    Private _cadDataItems As RVent2.Obj_CADDaten()

    ''' <summary>
    ''' Order matters: settings go to controls first, then CadListItems is rebuilt, and only after
    ''' that are its entries indexed and loaded.
    ''' </summary>
    Private Sub FormLoad(sender As Object, e As EventArgs)
        ApplySettingsToControls()
        ' ReDim takes an upper bound, so the count minus one gives exactly that many entries; a
        ' count of zero leaves an empty array, and the indexing below would then throw.
        ReDim CadListItems(PayloadReader.ReadInt32(28052) - 1)
        Dim a As Integer

        ' This payload index must be below the count read above, or IndexOutOfRangeException is
        ' thrown.
        With CadListItems(PayloadReader.ReadInt32(28056))
            .Zubehor_Fehler = PayloadReader.ReadInt32(28060)
            .Z_Prop = SingletonHolder123.Combine(PayloadReader.ReadInt32(28064), PayloadReader.ReadInt32(28068))
        End With

        ReDim _cadDataItems(PayloadReader.ReadInt32(28072) - 1)
        CadListLoader.Load(AppState.OutputService, CadListItems(PayloadReader.ReadInt32(28076)), AppState.LimitDataSet)
        SingletonHolder038.Load(AppState.OutputService, CadListItems(PayloadReader.ReadInt32(28080)), AppState.ControlDataSet)
        ' Applied only in server mode; otherwise this control is left as it is.
        If AppState.IsServerMode Then Hub.Apply(InstanceHolder0632.GetControl(Me), PayloadReader.ReadInt32(28084) <> 0)

        With CadListItems(PayloadReader.ReadInt32(28088))
            ItemAdderWithIndex.Add(Sentinel0372.GetItems(InstanceHolder1113.GetControl(Me)), TextResources.GetResource(15937))
            ItemAdderWithIndex.Add(Sentinel0372.GetItems(InstanceHolder1113.GetControl(Me)), TextResources.GetResource(10214))
            ItemAdderWithIndex.Add(Sentinel0372.GetItems(InstanceHolder1113.GetControl(Me)), TextResources.GetResource(15944))
            InstanceHolder1142.Apply(InstanceHolder1113.GetControl(Me), PayloadReader.ReadInt32(28092))

            ' The loop runs from a payload start to this bound; when the start lies past the bound
            ' with a positive step, no flange entries are added before the following Apply.
            Dim lastSs As Integer = SentinelHolder141.GetBound(.Flansch_SS, PayloadReader.ReadInt32(28096))
            For a = PayloadReader.ReadInt32(28100) To lastSs Step PayloadReader.ReadInt32(28104)
                ItemAdderWithIndex.Add(Sentinel0372.GetItems(InstanceHolder1412.GetControl(Me)), .Flansch_SS(a))
            Next
            InstanceHolder1142.Apply(InstanceHolder1412.GetControl(Me), PayloadReader.ReadInt32(28108))

            Dim lastDs As Integer = SentinelHolder141.GetBound(.Flansch_DS, PayloadReader.ReadInt32(28112))
            For a = PayloadReader.ReadInt32(28116) To lastDs Step PayloadReader.ReadInt32(28120)
                ItemAdderWithIndex.Add(Sentinel0372.GetItems(DsListHolder.GetControl(Me)), .Flansch_DS(a))
            Next
            InstanceHolder1142.Apply(DsListHolder.GetControl(Me), PayloadReader.ReadInt32(28124))
        End With

        ' VB's And does not short-circuit, so the Laufzeit comparison runs even outside server
        ' mode; the check is applied only when both conditions hold.
        If SingletonHolder0102.Compare(AppState.CurrentUserData.Laufzeit, TextResources.GetResource(6194), PayloadReader.ReadInt32(28128) <> 0) = PayloadReader.ReadInt32(28132) And AppState.IsServerMode Then ControlChecker.Apply(Sentinel1033.GetControl(Me), PayloadReader.ReadInt32(28136) <> 0)

        ' The email flag is overwritten from the payload on every load, then pushed into the same
        ' control the Laufzeit check may just have changed.
        AppState.PathSettings.eMail.sendemail = PayloadReader.ReadInt32(28140) <> 0
        SingletonHolder1262.Apply(Sentinel1033.GetControl(Me), AppState.PathSettings.eMail.sendemail)

        ' Runs before the inlet-box rule below, so that rule's switch comes after the design-based
        ' ones.
        UpdateBauformVisibility()
        ' The twin form's rule (CadDataForm.OnFormLoad): the designs 6440 and 3276 have no inlet box.
        If SingletonHolder0102.Compare(AppState.ActiveFan.Vorgabe.BAUFORM, TextResources.GetResource(6440), PayloadReader.ReadInt32(24684) <> 0) = PayloadReader.ReadInt32(24688) Or
           SingletonHolder0102.Compare(AppState.ActiveFan.Vorgabe.BAUFORM, TextResources.GetResource(3276), PayloadReader.ReadInt32(24692) <> 0) = PayloadReader.ReadInt32(24696) Then
            ' Or also evaluates both comparisons; a match on either design triggers this single
            ' switch.
            Hub.Apply(Vine.Invoke(Me), PayloadReader.ReadInt32(24700) <> 0)
        End If

        With AppState.Settings
            ItemAdderWithIndex.Add(Sentinel0372.GetItems(SingletonHolder1452.GetControl(Me)), .capt(PayloadReader.ReadInt32(28144)))
            ItemAdderWithIndex.Add(Sentinel0372.GetItems(SingletonHolder1452.GetControl(Me)), .capt(PayloadReader.ReadInt32(28148)))
        End With
        InstanceHolder1142.Apply(SingletonHolder1452.GetControl(Me), PayloadReader.ReadInt32(28152))

        ' The value from Sentinel155 passes through YearReader, formatting and a
        ' payload-parameterised conversion before it is set on the control.
        HandleSlot139.Apply(HandleSlot006.GetControl(Me), Sentinel053.Convert(SingletonHolder133.Format(YearReader.Convert(Sentinel155.GetValue())), PayloadReader.ReadInt32(28156)))

        ' Telefon is converted to a Double and must equal the payload value exactly; both branches
        ' set the same two flange lists, only with different payload flags.
        If InstanceHolder1292.ToDouble(AppState.CurrentUserData.Telefon) = PayloadReader.ReadDouble(28160) Then
            ControlChecker.Apply(InstanceHolder1412.GetControl(Me), PayloadReader.ReadInt32(28168) <> 0)
            ControlChecker.Apply(DsListHolder.GetControl(Me), PayloadReader.ReadInt32(28172) <> 0)
        Else
            ControlChecker.Apply(InstanceHolder1412.GetControl(Me), PayloadReader.ReadInt32(28176) <> 0)
            ControlChecker.Apply(DsListHolder.GetControl(Me), PayloadReader.ReadInt32(28180) <> 0)
        End If
        ' Last step: the list that received the three resource entries gets its final switch here.
        Hub.Apply(InstanceHolder1113.GetControl(Me), PayloadReader.ReadInt32(28184) <> 0)
    End Sub

    ''' <summary>
    ''' The first check rewrites both controls in either branch, but the second touches its five
    ''' controls only on a match, so rerunning this after a design change does not reset them.
    ''' </summary>
    Public Sub UpdateBauformVisibility()
        With AppState.ActiveFan.Vorgabe
            Velvet.SetContent(HandleSlot103.GetControl(Me), .BAUFORM)

            If SingletonHolder0102.Compare(.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(28188) <> 0) = PayloadReader.ReadInt32(28192) Then
                Hub.Apply(SingletonHolder0752.GetControl(Me), PayloadReader.ReadInt32(28196) <> 0)
                Hub.Apply(InstanceHolder402.GetControl(Me), PayloadReader.ReadInt32(28200) <> 0)
            Else
                Hub.Apply(SingletonHolder0752.GetControl(Me), PayloadReader.ReadInt32(28204) <> 0)
                Hub.Apply(InstanceHolder402.GetControl(Me), PayloadReader.ReadInt32(28208) <> 0)
            End If

            If SingletonHolder0102.Compare(.BAUFORM, TextResources.GetResource(3241), PayloadReader.ReadInt32(28212) <> 0) = PayloadReader.ReadInt32(28216) Then
                Hub.Apply(LeftControlFinder.GetControl(Me), PayloadReader.ReadInt32(28220) <> 0)
                Hub.Apply(Sentinel1234.GetControl(Me), PayloadReader.ReadInt32(28224) <> 0)
                Hub.Apply(RightControlFinder.GetControl(Me), PayloadReader.ReadInt32(28228) <> 0)
                Hub.Apply(SingletonHolder119.GetControl(Me), PayloadReader.ReadInt32(28232) <> 0)
                Hub.Apply(Sentinel0264.GetControl(Me), PayloadReader.ReadInt32(28236) <> 0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Delegates entirely to InstanceHolder019, passing the form.
    ''' </summary>
    Private Sub OnSaveClick(sender As Object, e As EventArgs)
        InstanceHolder019.Invoke(Me)
    End Sub

    ''' <summary>
    ''' Hands off to ConfirmSettings with no checks of its own.
    ''' </summary>
    Private Sub OnConfirmClick(sender As Object, e As EventArgs)
        ConfirmSettings()
    End Sub
End Class
End Namespace
