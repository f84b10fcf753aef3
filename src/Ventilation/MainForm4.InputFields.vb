' Event handlers for a customer and order entry form that fill its fields, reset them, check them
' and keep two customer pickers in step. InitializeControls loads project data and the current
' user's name and login into controls, and RadioButtonChanged writes the same three values again
' after clearing other fields, so both leave those fields alike. ValidateInputs reduces many field
' checks to one flag for HandleSlot084. ComboSelectionChanged maps between customer name and
' number through AppState.Customers, using _comboSyncing so that a nested call made while it
' updates the partner control skips its body. KeyPressFilter screens typed characters against an
' allowed set from TextResources.
Namespace Ventilation
Partial Class MainForm4
    Inherits System.Windows.Forms.Form

    Private Sub InitializeControls(sender As Object, unused As EventArgs)

        ' Sentinel1542 combines the project data service, the boolean of SentinelHolder145's
        ' control and the path settings. InstanceHolder065 then applies the result to
        ' Sentinel0944's control, the same control ValidateInputs reads when that boolean holds.
        InstanceHolder065.Invoke(Sentinel0944.Invoke(Me), Sentinel1542.Invoke(AppState.ProjectDataService, BoolValueReader.Invoke(SentinelHolder145.Invoke(Me)), AppState.PathSettings))
        HandleSlot139.Invoke(InstanceHolder050.Invoke(Me), TextResources.GetResource(27607))
        ' The same value is written again in RadioButtonChanged, so the field shows the same
        ' content after start-up and after a reset.
        HandleSlot139.Invoke(SingletonHolder097.Invoke(Me), ObjectConverter.Execute(CObj(Sentinel091.Execute()), TextResources.GetResource(6607)))
        HandleSlot139.Invoke(SelfHolder070.Invoke(Me), AppState.CurrentUserData.Name)
        HandleSlot139.Invoke(Sentinel029.Invoke(Me), AppState.CurrentUserData.Benutzername)

    End Sub

    Private Sub RadioButtonChanged(sender As Object, unused As EventArgs)

        ' DirectCast throws InvalidCastException if this handler is wired to anything other than a
        ' RadioButton.
        Dim rb As RadioButton = DirectCast(sender, RadioButton)

        ' The reset below runs only when the comparison of the radio button's Sentinel0414 value
        ' with resource 7248 differs from the stored constant.
        If SingletonHolder0102.Execute(Sentinel0414.Invoke(rb), TextResources.GetResource(7248), PayloadReader.ReadInt32(60800) <> 0) <> PayloadReader.ReadInt32(60804) Then
            TextSetter.Invoke(SingletonHolder034.Invoke(Me), AppState.Settings.capt(PayloadReader.ReadInt32(60808)))
            ' Putting _defaultText and _orderPrefix into these controls before the ControlChecker
            ' calls means their state is set on known text.
            HandleSlot139.Invoke(InstanceHolder062.Invoke(Me), _defaultText)
            ControlChecker.Invoke(InstanceHolder062.Invoke(Me), PayloadReader.ReadInt32(60812) <> 0)
            ControlChecker.Invoke(Sentinel0944.Invoke(Me), PayloadReader.ReadInt32(60816) <> 0)
            ControlChecker.Invoke(InstanceHolder050.Invoke(Me), PayloadReader.ReadInt32(60820) <> 0)
            ControlChecker.Invoke(InstanceHolder1342.Invoke(Me), PayloadReader.ReadInt32(60824) <> 0)
            HandleSlot139.Invoke(SelfHolder137.Invoke(Me), _orderPrefix)
            ControlChecker.Invoke(SelfHolder137.Invoke(Me), PayloadReader.ReadInt32(60828) <> 0)
            ControlChecker.Invoke(HandleSlot142.Invoke(Me), PayloadReader.ReadInt32(60832) <> 0)
            ' This repeats InitializeControls' writes, so the user fields are restored after the
            ' reset.
            HandleSlot139.Invoke(SingletonHolder097.Invoke(Me), ObjectConverter.Execute(CObj(Sentinel091.Execute()), TextResources.GetResource(6607)))
            HandleSlot139.Invoke(SelfHolder070.Invoke(Me), AppState.CurrentUserData.Name)
            HandleSlot139.Invoke(Sentinel029.Invoke(Me), AppState.CurrentUserData.Benutzername)
        End If

    End Sub

    Private Sub ValidateInputs(sender As Object, unused As EventArgs)

        ' Each check below can only overwrite isValid with a stored constant and never combines
        ' with its earlier value. The final flag is therefore set by the last check that fires, or
        ' keeps this start value if none fires.
        Dim isValid As Boolean = PayloadReader.ReadInt32(60836) <> 0
        Dim trimmed As String

        ' This is the same boolean passed to Sentinel1542 at start-up. It chooses whether
        ' Sentinel0944 or HandleSlot142 supplies the text tested below.
        If BoolValueReader.Invoke(SentinelHolder145.Invoke(Me)) Then
            trimmed = SingletonHolder151.Execute(NectarMarker.Invoke(Sentinel0944.Invoke(Me)), TextResources.GetResource(6188), "", PayloadReader.ReadInt32(60840), PayloadReader.ReadInt32(60844), CType(PayloadReader.ReadInt32(60848), CompareMethod))
            If If(SingletonHolder1232.Execute(trimmed) = PayloadReader.ReadInt32(60852), 1, 0) = PayloadReader.ReadInt32(60856) Then isValid = PayloadReader.ReadInt32(60860) <> 0
            ' Only in this branch is InstanceHolder050's value also compared numerically against a
            ' threshold read as a double.
            If InstanceHolder1292.Execute(ControlHost.Invoke(InstanceHolder050.Invoke(Me))) < PayloadReader.ReadDouble(60864) Then isValid = PayloadReader.ReadInt32(60872) <> 0
        Else
            trimmed = SingletonHolder151.Execute(NectarMarker.Invoke(HandleSlot142.Invoke(Me)), TextResources.GetResource(6188), "", PayloadReader.ReadInt32(60876), PayloadReader.ReadInt32(60880), CType(PayloadReader.ReadInt32(60884), CompareMethod))
            If If(SingletonHolder1232.Execute(trimmed) = PayloadReader.ReadInt32(60888), 1, 0) = PayloadReader.ReadInt32(60892) Then isValid = PayloadReader.ReadInt32(60896) <> 0
        End If

        ' Each of these lines compares one field's text with the empty string, so an untouched
        ' field can change the flag.
        If SingletonHolder0102.Execute(ControlHost.Invoke(SingletonHolder097.Invoke(Me)), "", PayloadReader.ReadInt32(60900) <> 0) = PayloadReader.ReadInt32(60904) Then isValid = PayloadReader.ReadInt32(60908) <> 0
        If SingletonHolder0102.Execute(ControlHost.Invoke(SelfHolder070.Invoke(Me)), "", PayloadReader.ReadInt32(60912) <> 0) = PayloadReader.ReadInt32(60916) Then isValid = PayloadReader.ReadInt32(60920) <> 0
        If SingletonHolder0102.Execute(ControlHost.Invoke(Sentinel029.Invoke(Me)), "", PayloadReader.ReadInt32(60924) <> 0) = PayloadReader.ReadInt32(60928) Then isValid = PayloadReader.ReadInt32(60932) <> 0
        If SingletonHolder0102.Execute(ControlTextReader.Invoke(Sentinel0334.Invoke(Me)), "", PayloadReader.ReadInt32(60936) <> 0) = PayloadReader.ReadInt32(60940) Then isValid = PayloadReader.ReadInt32(60944) <> 0
        If SingletonHolder0102.Execute(ControlTextReader.Invoke(SingletonHolder145.Invoke(Me)), "", PayloadReader.ReadInt32(60948) <> 0) = PayloadReader.ReadInt32(60952) Then isValid = PayloadReader.ReadInt32(60956) <> 0
        ' And does not short-circuit, so SecondRadioButtonAccessor is always read, even when the first comparison
        ' already fails.
        If SingletonHolder0102.Execute(ControlHost.Invoke(NotesBoxAccessor.Invoke(Me)), "", PayloadReader.ReadInt32(60960) <> 0) = PayloadReader.ReadInt32(60964) And BoolValueReader.Invoke(SecondRadioButtonAccessor.Invoke(Me)) Then isValid = PayloadReader.ReadInt32(60968) <> 0
        If SingletonHolder0102.Execute(ControlHost.Invoke(CedarTide.Invoke(Me)), "", PayloadReader.ReadInt32(60972) <> 0) = PayloadReader.ReadInt32(60976) Then isValid = PayloadReader.ReadInt32(60980) <> 0
        If SingletonHolder0102.Execute(ControlHost.Invoke(EmailBoxAccessor.Invoke(Me)), "", PayloadReader.ReadInt32(60984) <> 0) = PayloadReader.ReadInt32(60988) Then isValid = PayloadReader.ReadInt32(60992) <> 0

        ' HandleSlot084 receives the single combined result, never the individual checks.
        ControlChecker.Invoke(HandleSlot084.Invoke(Me), isValid)

    End Sub

    Private Sub ComboSelectionChanged(sender As Object, unused As EventArgs)

        If If(_comboSyncing, 1, 0) = PayloadReader.ReadInt32(60996) Then
            Dim combo As ComboBox = DirectCast(sender, ComboBox)
            _comboSyncing = PayloadReader.ReadInt32(61000) <> 0
            Dim index As Integer

            If SingletonHolder0102.Execute(Sentinel0414.Invoke(combo), TextResources.GetResource(9998), PayloadReader.ReadInt32(61004) <> 0) = PayloadReader.ReadInt32(61008) Then
                ' The number field is cleared first, so a name with no matching customer leaves it
                ' empty rather than holding a stale number.
                InstanceHolder50.Invoke(SingletonHolder145.Invoke(Me), "")
                Dim upperBound As Integer = SentinelHolder141.Execute(AppState.Customers, PayloadReader.ReadInt32(61012))
                ' Exit For stops at the first match, so with duplicate names the earliest entry in
                ' AppState.Customers wins.
                For index = PayloadReader.ReadInt32(61016) To upperBound Step PayloadReader.ReadInt32(61028)
                    If SingletonHolder0102.Execute(ControlTextReader.Invoke(combo), AppState.Customers(index).Kunde, PayloadReader.ReadInt32(61020) <> 0) = PayloadReader.ReadInt32(61024) Then
                        InstanceHolder50.Invoke(SingletonHolder145.Invoke(Me), AppState.Customers(index).KundenNr)
                        Exit For
                    End If
                Next
            Else
                ' This branch does not clear the name field beforehand, so when no customer number
                ' matches, Sentinel0334 keeps its previous text.
                Dim lastIndex As Integer = SentinelHolder141.Execute(AppState.Customers, PayloadReader.ReadInt32(61032))
                For index = PayloadReader.ReadInt32(61036) To lastIndex Step PayloadReader.ReadInt32(61048)
                    If SingletonHolder0102.Execute(ControlTextReader.Invoke(combo), AppState.Customers(index).KundenNr, PayloadReader.ReadInt32(61040) <> 0) = PayloadReader.ReadInt32(61044) Then
                        InstanceHolder50.Invoke(Sentinel0334.Invoke(Me), AppState.Customers(index).Kunde)
                        Exit For
                    End If
                Next
            End If

            _comboSyncing = PayloadReader.ReadInt32(61052) <> 0
        End If

    End Sub

    Private Sub KeyPressFilter(ByVal sender As Object, ByVal unused As KeyPressEventArgs)

        Dim allowedChars As String = TextResources.GetResource(27616)

        ' One key value, compared with a stored constant, bypasses the filter entirely.
        If InstanceHolder022.Invoke(unused) <> PayloadReader.ReadInt32(61056) Then
            ' TextPositionFinder looks up the typed character inside allowedChars. When the
            ' position equals the stored constant, InstanceHolder023 sets a boolean on the event
            ' arguments.
            If TextPositionFinder.Execute(allowedChars, CharToStringConverter.Execute(InstanceHolder022.Invoke(unused)), CType(PayloadReader.ReadInt32(61060), CompareMethod)) = PayloadReader.ReadInt32(61064) Then InstanceHolder023.Invoke(unused, PayloadReader.ReadInt32(61068) <> 0)
        End If

    End Sub
End Class
End Namespace
