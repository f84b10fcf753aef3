' Sets up the form when it loads. It fills a checked language list from the settings, and it fills
' customer and company lists. It takes prefixes from the company that matches the user's firm. It
' then copies fields of one row of a fan data table into the form's controls and picks one of two
' layouts from a field of that row. It connects the input controls to ValidateInputs and finally
' checks the languages whose codes appear in a field of that row. _lastValue and _orderPrefix are
' set in the company loop before the fan-row branch reads them, and _comboSyncing is assigned near
' the start and again at the end.
Namespace Ventilation
    Partial Friend Class MainForm4
        Inherits Form

        ''' <summary>
        ''' InitializeComponent2 is called before any control accessor is used. Every call that
        ''' follows reaches the controls through the Invoke(Me) accessors.
        ''' </summary>
        Private Sub FormLoad(ByVal sender As Object, ByVal e As EventArgs)
            InitializeComponent2()
            ' Acts on the same Lilac result of the language list that the next loop adds items to.
            Inch.Invoke(Lilac.Invoke(Sentinel1323.Invoke(Me)))
            Dim index As Integer
            Dim languageCodes As String
            Dim fanRow As DataRow
            Dim position As Integer
            Dim languageCode As String

            With AppState.Settings
                ' SprachenText and SprachenKürzel are read at the same index, so the two arrays
                ' must stay parallel: the text at position i belongs to the code at position i.
                ' The position of each added item then matches its index in SprachenKürzel, and
                ' the check-state loop at the end of the method relies on this.
                For index = PayloadReader.ReadInt32(60188) To SentinelHolder141.InvokeStatic(.SprachenText, PayloadReader.ReadInt32(60184)) Step PayloadReader.ReadInt32(60200)
                    SentinelHolder132.Invoke(Lilac.Invoke(Sentinel1323.Invoke(Me)), .SprachenText(index))
                    ' Acts on the text whose code matches the settings' P_Lang. If several codes
                    ' match, the call is made once for each of them.
                    If SingletonHolder0102.InvokeStatic(.SprachenKürzel(index), .P_Lang, PayloadReader.ReadInt32(60192) <> 0) = PayloadReader.ReadInt32(60196) Then SingletonHolder1512.Invoke(Sentinel1323.Invoke(Me), .SprachenText(index))
                Next
            End With

            ' _comboSyncing is assigned here before the lists are filled and assigned again as the
            ' last step. Any code that reads it in between sees the first value.
            _comboSyncing = PayloadReader.ReadInt32(60204) <> 0

            ' Gets the project data service, the customer array, the user's firm and the path
            ' settings. AppState.Customers is read right after, so this call comes before the
            ' loop.
            SingletonHolder0242.Invoke(AppState.ProjectDataService, AppState.Customers, AppState.CurrentUserData.Firma, AppState.PathSettings)

            For index = PayloadReader.ReadInt32(60212) To SentinelHolder141.InvokeStatic(AppState.Customers, PayloadReader.ReadInt32(60208)) Step PayloadReader.ReadInt32(60216)
                ' Each customer adds Kunde to one list and KundenNr to the other in the same pass.
                ' Both lists therefore hold the same customer at the same position.
                ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(Sentinel0334.Invoke(Me)), AppState.Customers(index).Kunde)
                ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder145.Invoke(Me)), AppState.Customers(index).KundenNr)
            Next
            _firmNumber = AppState.CurrentUserData.Firma
            For index = PayloadReader.ReadInt32(60224) To SentinelHolder141.InvokeStatic(AppState.Companies, PayloadReader.ReadInt32(60220)) Step PayloadReader.ReadInt32(60236)
                ' The right index does not depend on the loop variable. Either every company is
                ' added to the list or none is.
                If AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(60228)) Then
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0742.Invoke(Me)), AppState.Companies(index).FirmenName)
                    ' The selected position is the array index minus an offset. It only lines up
                    ' when the list holds one entry for each company, in array order, starting
                    ' from the loop's start index.
                    If AppState.Companies(index).FirmaNr = AppState.CurrentUserData.Firma Then InstanceHolder1142.Invoke(SingletonHolder0742.Invoke(Me), index - PayloadReader.ReadInt32(60232))
                End If
                ' This runs whether or not the right is held. If no company matches the user's
                ' firm, both prefixes keep their earlier values. If several match, the last one
                ' wins.
                If AppState.Companies(index).FirmaNr = AppState.CurrentUserData.Firma Then
                    _lastValue = AppState.Companies(index).PräfixAngebot
                    _orderPrefix = AppState.Companies(index).PräfixAuftrag
                End If
            Next
            ' A second right index controls the enabled-style flag passed to the company list and
            ' to one more control.
            If AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(60240)) Then
                Hub.Invoke(SingletonHolder0742.Invoke(Me), PayloadReader.ReadInt32(60244) <> 0)
                Hub.Invoke(Honeysuckle.Invoke(Me), PayloadReader.ReadInt32(60248) <> 0)
            End If

            ' The table is chosen by a resource name and the row by a fixed index. Every field
            ' read below comes from this single row.
            fanRow = SingletonHolder0582.Invoke(Sentinel1274.Invoke(Gravel.Invoke(SentinelHolder065.Invoke(AppState.FanDataSet), TextResources.GetString(6545))), PayloadReader.ReadInt32(60252))
            ControlChecker.Invoke(SentinelHolder145.Invoke(Me), PayloadReader.ReadInt32(60256) <> 0)
            ' The result of this comparison on one row field decides between two layouts. Both
            ' branches set _defaultText and the same six controls, but with different flags and
            ' sources.
            If StringHelper.InvokeStatic(RowValueReader.Invoke(fanRow, TextResources.GetString(10684)), CObj(PayloadReader.ReadInt32(60260) <> 0), PayloadReader.ReadInt32(60264) <> 0) Then
                ' The comparison is turned into 1 or 0 and then compared to a constant. That
                ' constant decides which outcome takes the Jigsaw path and which falls back to
                ' _lastValue.
                If If(SingletonHolder1232.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6562)))) < PayloadReader.ReadInt32(60268), 1, 0) = PayloadReader.ReadInt32(60272) Then
                    _defaultText = Jigsaw.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6562))), PayloadReader.ReadInt32(60276))
                Else
                    _defaultText = _lastValue
                End If
                Sentinel0953.Invoke(SentinelHolder145.Invoke(Me), PayloadReader.ReadInt32(60280) <> 0)
                TextSetter.Invoke(SingletonHolder034.Invoke(Me), AppState.Settings.capt(PayloadReader.ReadInt32(60284)))
                HandleSlot139.Invoke(InstanceHolder062.Invoke(Me), _lastValue)
                ' Writes the part of the field that goes beyond the company prefix. The second
                ' argument is the difference of the two measures, so 7 and 3 pass 4.
                If SingletonHolder1232.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6562)))) > SingletonHolder1232.InvokeStatic(_lastValue) Then InstanceHolder065.Invoke(Sentinel0944.Invoke(Me), Sentinel053.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6562))), SingletonHolder1232.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6562)))) - SingletonHolder1232.InvokeStatic(_lastValue)))
                HandleSlot139.Invoke(InstanceHolder050.Invoke(Me), CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6589))))
                ' Empties two controls that the other branch fills with _orderPrefix and the rest
                ' of the row field.
                HandleSlot139.Invoke(SelfHolder137.Invoke(Me), "")
                InstanceHolder065.Invoke(HandleSlot142.Invoke(Me), "")
                ControlChecker.Invoke(InstanceHolder062.Invoke(Me), PayloadReader.ReadInt32(60288) <> 0)
                ControlChecker.Invoke(Sentinel0944.Invoke(Me), PayloadReader.ReadInt32(60292) <> 0)
                ControlChecker.Invoke(InstanceHolder050.Invoke(Me), PayloadReader.ReadInt32(60296) <> 0)
                ControlChecker.Invoke(InstanceHolder1342.Invoke(Me), PayloadReader.ReadInt32(60300) <> 0)
                ControlChecker.Invoke(SelfHolder137.Invoke(Me), PayloadReader.ReadInt32(60304) <> 0)
                ControlChecker.Invoke(HandleSlot142.Invoke(Me), PayloadReader.ReadInt32(60308) <> 0)
                ' If the formatted text of that control equals a fixed resource string, the
                ' control is overwritten with text built from an OLE Automation date. A second
                ' control receives a fixed resource text.
                If SingletonHolder0102.InvokeStatic(TextFormatter.InvokeStatic(NectarMarker.Invoke(Sentinel0944.Invoke(Me))), TextResources.GetString(3343), PayloadReader.ReadInt32(60312) <> 0) = PayloadReader.ReadInt32(60316) Then
                    InstanceHolder065.Invoke(Sentinel0944.Invoke(Me), Sentinel053.InvokeStatic(SingletonHolder133.InvokeStatic(OADateReader.InvokeStatic(Sentinel155.InvokeStatic())), PayloadReader.ReadInt32(60320)))
                    HandleSlot139.Invoke(InstanceHolder050.Invoke(Me), TextResources.GetString(27095))
                End If
            Else
                ' Uses a different row field than the first branch both for the threshold test and
                ' for _defaultText.
                If If(SingletonHolder1232.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(27104)))) < PayloadReader.ReadInt32(60324), 1, 0) = PayloadReader.ReadInt32(60328) Then
                    _defaultText = Jigsaw.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(27104))), PayloadReader.ReadInt32(60332))
                Else
                    _defaultText = _lastValue
                End If
                Sentinel0953.Invoke(SecondRadioButtonAccessor.Invoke(Me), PayloadReader.ReadInt32(60336) <> 0)
                TextSetter.Invoke(SingletonHolder034.Invoke(Me), AppState.Settings.capt(PayloadReader.ReadInt32(60340)))
                HandleSlot139.Invoke(InstanceHolder062.Invoke(Me), _defaultText)
                ' The test measures the row field, but the text written comes from entries of
                ' ActiveFan.Kopfdaten.Kopftext. Both sides of the subtraction use _lastValue as
                ' the prefix.
                If SingletonHolder1232.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(27104)))) > SingletonHolder1232.InvokeStatic(_lastValue) Then
                    InstanceHolder065.Invoke(Sentinel0944.Invoke(Me), Sentinel053.InvokeStatic(AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(60344)), SingletonHolder1232.InvokeStatic(AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(60348))) - SingletonHolder1232.InvokeStatic(_lastValue)))
                    HandleSlot139.Invoke(InstanceHolder050.Invoke(Me), AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(60352)))
                End If
                HandleSlot139.Invoke(SelfHolder137.Invoke(Me), _orderPrefix)
                ' The same prefix-stripping pattern is used for the order prefix. For example,
                ' measures of 9 and 2 leave 7 for the control.
                If SingletonHolder1232.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6562)))) > SingletonHolder1232.InvokeStatic(_orderPrefix) Then InstanceHolder065.Invoke(HandleSlot142.Invoke(Me), Sentinel053.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6562))), SingletonHolder1232.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6562)))) - SingletonHolder1232.InvokeStatic(_orderPrefix)))
                ControlChecker.Invoke(InstanceHolder062.Invoke(Me), PayloadReader.ReadInt32(60356) <> 0)
                ControlChecker.Invoke(Sentinel0944.Invoke(Me), PayloadReader.ReadInt32(60360) <> 0)
                ControlChecker.Invoke(InstanceHolder050.Invoke(Me), PayloadReader.ReadInt32(60364) <> 0)
                ControlChecker.Invoke(InstanceHolder1342.Invoke(Me), PayloadReader.ReadInt32(60368) <> 0)
                ControlChecker.Invoke(SelfHolder137.Invoke(Me), PayloadReader.ReadInt32(60372) <> 0)
                ControlChecker.Invoke(HandleSlot142.Invoke(Me), PayloadReader.ReadInt32(60376) <> 0)
            End If

            ' This value is converted through ObjectValueGetter and ObjectConverter with a
            ' resource string argument instead of going through CedarLedger like the fields below.
            HandleSlot139.Invoke(SingletonHolder097.Invoke(Me), ObjectConverter.InvokeStatic(ObjectValueGetter.InvokeStatic(RowValueReader.Invoke(fanRow, TextResources.GetString(6596))), TextResources.GetString(6607)))
            HandleSlot139.Invoke(SelfHolder070.Invoke(Me), CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(14393))))
            HandleSlot139.Invoke(Sentinel029.Invoke(Me), CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(6617))))
            ' Sets the customer lists that were filled above, so their entries already exist when
            ' the row values are applied.
            InstanceHolder50.Invoke(Sentinel0334.Invoke(Me), CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(15499))))
            InstanceHolder50.Invoke(SingletonHolder145.Invoke(Me), CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(27123))))
            HandleSlot139.Invoke(NotesBoxAccessor.Invoke(Me), CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(27140))))
            HandleSlot139.Invoke(InstanceHolder61.Invoke(Me), CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(27167))))
            HandleSlot139.Invoke(CedarTide.Invoke(Me), CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(27202))))
            HandleSlot139.Invoke(EmailBoxAccessor.Invoke(Me), CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(27219))))
            ' The field is combined with the same resource string that the scan at the end of the
            ' method treats as a separator. The scan therefore meets that marker after the last
            ' code too, and that code gets processed.
            languageCodes = SelfHolder110.InvokeStatic(CedarLedger.Invoke(RowValueReader.Invoke(fanRow, TextResources.GetString(10735))), TextResources.GetString(10752))

            ' The handlers are attached only after the row values are written, so those writes do
            ' not call ValidateInputs. The SingletonHolder020 value set after this block does
            ' reach it.
            TextChangedHandlerAdder.Invoke(Sentinel0944.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(InstanceHolder050.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(HandleSlot142.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(SingletonHolder097.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(SelfHolder070.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(Sentinel029.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(Sentinel0334.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(SingletonHolder145.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(NotesBoxAccessor.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(InstanceHolder61.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(CedarTide.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(SingletonHolder020.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            TextChangedHandlerAdder.Invoke(EmailBoxAccessor.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            ' The two radio-style controls are connected through a different adder than the text
            ' controls, but they share the same ValidateInputs handler.
            InstanceHolder85.Invoke(SentinelHolder145.Invoke(Me), New EventHandler(AddressOf ValidateInputs))
            InstanceHolder85.Invoke(SecondRadioButtonAccessor.Invoke(Me), New EventHandler(AddressOf ValidateInputs))

            With AppState.ActiveFan
                ' Combines BAUFORM with a part of TYP. The length passed is TYP's measure minus a
                ' fixed offset.
                HandleSlot139.Invoke(SingletonHolder020.Invoke(Me), SelfHolder110.InvokeStatic(.Vorgabe.BAUFORM, Sentinel053.InvokeStatic(.Vorgabe.TYP, SingletonHolder1232.InvokeStatic(.Vorgabe.TYP) - PayloadReader.ReadInt32(60380))))
            End With

            ' Walks languageCodes one piece at a time and gathers the pieces into languageCode
            ' until it reaches a separator.
            For position = PayloadReader.ReadInt32(60384) To SingletonHolder1232.InvokeStatic(languageCodes) Step PayloadReader.ReadInt32(60428)
                If SingletonHolder0102.InvokeStatic(InstanceHolder0662.InvokeStatic(languageCodes, position, PayloadReader.ReadInt32(60388)), TextResources.GetString(10752), PayloadReader.ReadInt32(60392) <> 0) = PayloadReader.ReadInt32(60396) Then
                    ' The bound is the list's item count minus an offset. The same index is used
                    ' both as the list position and as the SprachenKürzel index, which relies on
                    ' the fill order from the first loop.
                    For index = PayloadReader.ReadInt32(60404) To SelfHolder107.Invoke(Lilac.Invoke(Sentinel1323.Invoke(Me))) - PayloadReader.ReadInt32(60400) Step PayloadReader.ReadInt32(60420)
                        Dim languageList As CheckedListBox = Sentinel1323.Invoke(Me)
                        ' Every list item whose code equals the gathered code gets its check state
                        ' set. A code that matches nothing changes no item.
                        If SingletonHolder0102.InvokeStatic(languageCode, AppState.Settings.SprachenKürzel(index), PayloadReader.ReadInt32(60408) <> 0) = PayloadReader.ReadInt32(60412) Then ItemStateSetter.Invoke(languageList, index, PayloadReader.ReadInt32(60416) <> 0)
                    Next
                    ' Clearing languageCode after each separator keeps the next code from being
                    ' appended to the previous one.
                    languageCode = ""
                Else
                    languageCode = SelfHolder110.InvokeStatic(languageCode, InstanceHolder0662.InvokeStatic(languageCodes, position, PayloadReader.ReadInt32(60424)))
                End If
            Next

            ' This is the second assignment of _comboSyncing, made after all lists, texts and
            ' check states are set.
            _comboSyncing = PayloadReader.ReadInt32(60432) <> 0
        End Sub

    End Class
End Namespace
