' Fills the housing and piping dropdowns of a CAD data form from the records in CadLists, filtered
' by the selected type and rotation, and handles a few small form events. LoadHousingData uses the
' property of the combo box that raised the event to decide which list to rebuild. It gathers
' matching record values into a growing string array, then adds only those fixed option strings
' whose membership in that array matches a stored flag. Piping records are filtered by the housing
' control's current text, so housing should be settled before piping is rebuilt.
Namespace Ventilation
Partial Friend Class CadDataForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keystroke filter: the character taken from e is tested against several stored bounds, and
    ''' only when both nested tests pass is a flag written back into the event args through
    ''' InstanceHolder023.
    ''' </summary>
    Private Sub HandleNumericKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If If(InstanceHolder022.Invoke(e) = PayloadReader.ReadInt32(24904), 1, 0) = PayloadReader.ReadInt32(24908) Then
            If (InstanceHolder022.Invoke(e) < PayloadReader.ReadInt32(24912) Or InstanceHolder022.Invoke(e) > PayloadReader.ReadInt32(24916)) And If(InstanceHolder022.Invoke(e) = PayloadReader.ReadInt32(24920), 1, 0) = PayloadReader.ReadInt32(24924) Then
                InstanceHolder023.Invoke(e, PayloadReader.ReadInt32(24928) <> 0)
            End If
        End If

    End Sub

    Private Sub HandleFormShown(ByVal sender As Object, ByVal e As System.EventArgs)

        Call UpdateControlStates()

    End Sub

    ''' <summary>
    ''' Sets a state on three controls, each from a stored integer being nonzero; the first two go
    ''' through ControlChecker and the third through Hub.
    ''' </summary>
    Private Sub UpdateControlStates(ByVal sender As Object, ByVal e As System.EventArgs)

        ControlChecker.Invoke(SingletonHolder0152.Invoke(Me), PayloadReader.ReadInt32(24932) <> 0)
        ControlChecker.Invoke(Sentinel0192.Invoke(Me), PayloadReader.ReadInt32(24936) <> 0)
        Hub.Invoke(Sentinel0723.Invoke(Me), PayloadReader.ReadInt32(24940) <> 0)

    End Sub

    Private Sub HandleCancelClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim result As DialogResult = InstanceHolder078.Invoke(My.Forms.CadPromptForm)

    End Sub

    Private Sub LoadHousingData(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim combo As ComboBox
        Dim housingText, pipingText As String
        Dim index, inner As Integer
        Dim found As Boolean
        ' options holds the fixed candidate strings in the order they will appear in the dropdown,
        ' whichever record order CadLists has.
        Dim options(PayloadReader.ReadInt32(24944) - 1) As String
        options(PayloadReader.ReadInt32(24948)) = TextResources.GetResource(10197)
        options(PayloadReader.ReadInt32(24952)) = TextResources.GetResource(10202)
        options(PayloadReader.ReadInt32(24956)) = TextResources.GetResource(10207)
        options(PayloadReader.ReadInt32(24960)) = TextResources.GetResource(14452)
        options(PayloadReader.ReadInt32(24964)) = TextResources.GetResource(10221)
        options(PayloadReader.ReadInt32(24968)) = TextResources.GetResource(10228)
        options(PayloadReader.ReadInt32(24972)) = TextResources.GetResource(10235)
        Dim available() As String
        ' rotation stays Nothing when the value read through SingletonHolder1002 matches neither
        ' stored constant, and that Nothing is then compared with each record's Drehrichtung.
        Dim rotation As String = Nothing
        ' typeText is read once and serves as the Typ filter in both branches.
        Dim typeText As String = ControlTextReader.Invoke(InstanceHolder077.Invoke(Me))

        If Sentinel023.Invoke(SingletonHolder1002.Invoke(Me)) = PayloadReader.ReadInt32(24976) Then
            rotation = TextResources.GetResource(14459)
        ElseIf Sentinel023.Invoke(SingletonHolder1002.Invoke(Me)) = PayloadReader.ReadInt32(24980) Then
            rotation = TextResources.GetResource(14464)
        End If

        available = New String(PayloadReader.ReadInt32(24984) - 1) {}
        ' sender must be a ComboBox, otherwise CType throws an InvalidCastException.
        combo = CType(sender, ComboBox)

        ' The property read from combo via Sentinel0414 picks the branch: either of two resource
        ' strings rebuilds the list of the control read by Sentinel021, a third rebuilds the list
        ' of the control read by Vine, and any other value changes nothing.
        If SingletonHolder0102.Apply(Sentinel0414.Invoke(combo), TextResources.GetResource(7181), PayloadReader.ReadInt32(24988) <> 0) = PayloadReader.ReadInt32(24992) Or SingletonHolder0102.Apply(Sentinel0414.Invoke(combo), TextResources.GetResource(7373), PayloadReader.ReadInt32(24996) <> 0) = PayloadReader.ReadInt32(25000) Then

            housingText = ControlTextReader.Invoke(Sentinel021.Invoke(Me))
            ' Empty text falls back to the same resource string used for one entry of options, so
            ' that entry is the one reselected later if it gets listed.
            If SingletonHolder0102.Apply(housingText, "", PayloadReader.ReadInt32(25004) <> 0) = PayloadReader.ReadInt32(25008) Then housingText = TextResources.GetResource(10221)

            ' SentinelHolder141 supplies the upper bound of the GHAuschluss records, so every
            ' record of that CadLists entry is visited.
            For index = PayloadReader.ReadInt32(25020) To SentinelHolder141.Apply(CadLists(PayloadReader.ReadInt32(25012)).GHAuschluss, PayloadReader.ReadInt32(25016)) Step PayloadReader.ReadInt32(25064)
                With CadLists(PayloadReader.ReadInt32(25024)).GHAuschluss(index)
                    ' A record qualifies when Typ matches typeText, Drehrichtung matches rotation
                    ' and AKst equals a stored value; its GHst is then collected as a string.
                    If SingletonHolder0102.Apply(typeText, .Typ, PayloadReader.ReadInt32(25028) <> 0) = PayloadReader.ReadInt32(25032) And SingletonHolder0102.Apply(rotation, .Drehrichtung, PayloadReader.ReadInt32(25036) <> 0) = PayloadReader.ReadInt32(25040) And .AKst = PayloadReader.ReadInt32(25044) Then
                        ' Each match resizes available through InstanceHolder011 to a length
                        ' computed from its current upper bound, and the next line writes the
                        ' value at the new upper bound, the last slot.
                        available = InstanceHolder011.Apply(available, New String(SentinelHolder141.Apply(available, PayloadReader.ReadInt32(25048)) + PayloadReader.ReadInt32(25052) + PayloadReader.ReadInt32(25056) - 1) {})
                        available(SentinelHolder141.Apply(available, PayloadReader.ReadInt32(25060))) = SingletonHolder133.Apply(.GHst)
                    End If
                End With
            Next

            InstanceHolder0832.Invoke(Sentinel0372.Invoke(Sentinel021.Invoke(Me)))

            ' For each option the inner loop sets found and leaves at the first equal string in
            ' available; the option is added only when found equals the stored flag.
            For index = PayloadReader.ReadInt32(25072) To SentinelHolder141.Apply(options, PayloadReader.ReadInt32(25068)) Step PayloadReader.ReadInt32(25108)
                found = PayloadReader.ReadInt32(25076) <> 0
                For inner = PayloadReader.ReadInt32(25084) To SentinelHolder141.Apply(available, PayloadReader.ReadInt32(25080)) Step PayloadReader.ReadInt32(25100)
                    If SingletonHolder0102.Apply(options(index), available(inner), PayloadReader.ReadInt32(25088) <> 0) = PayloadReader.ReadInt32(25092) Then
                        found = PayloadReader.ReadInt32(25096) <> 0
                        Exit For
                    End If
                Next
                If If(found, 1, 0) = PayloadReader.ReadInt32(25104) Then
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(Sentinel021.Invoke(Me)), options(index))
                End If
            Next

            ' A default index is selected first, so a selection exists even when no item below
            ' equals housingText.
            InstanceHolder1142.Invoke(Sentinel021.Invoke(Me), PayloadReader.ReadInt32(25112))

            ' The loop does not stop at a match, so with duplicate texts the last matching item
            ' stays selected.
            For index = PayloadReader.ReadInt32(25120) To InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel021.Invoke(Me))) - PayloadReader.ReadInt32(25116) Step PayloadReader.ReadInt32(25132)
                If SingletonHolder0102.Apply(CedarLedger.Invoke(Sentinel1294.Invoke(Sentinel0372.Invoke(Sentinel021.Invoke(Me)), index)), housingText, PayloadReader.ReadInt32(25124) <> 0) = PayloadReader.ReadInt32(25128) Then
                    InstanceHolder1142.Invoke(Sentinel021.Invoke(Me), index)
                End If
            Next

        ElseIf SingletonHolder0102.Apply(Sentinel0414.Invoke(combo), TextResources.GetResource(7329), PayloadReader.ReadInt32(25136) <> 0) = PayloadReader.ReadInt32(25140) Then

            ' pipingText keeps the current piping text for reselection after the rebuild; empty
            ' text falls back to a different option string than in the housing branch.
            pipingText = ControlTextReader.Invoke(Vine.Invoke(Me))
            If SingletonHolder0102.Apply(pipingText, "", PayloadReader.ReadInt32(25144) <> 0) = PayloadReader.ReadInt32(25148) Then pipingText = TextResources.GetResource(10202)

            For index = PayloadReader.ReadInt32(25160) To SentinelHolder141.Apply(CadLists(PayloadReader.ReadInt32(25152)).GHAuschluss, PayloadReader.ReadInt32(25156)) Step PayloadReader.ReadInt32(25204)
                With CadLists(PayloadReader.ReadInt32(25164)).GHAuschluss(index)
                    ' Piping records are tied to the housing choice: GHst must equal the value
                    ' FallbackHolder18 derives from the housing control's text, or a second stored
                    ' value, and AKst is collected instead of GHst. For example, if that text
                    ' yields 3, only records with GHst 3 or the stored alternative contribute.
                    If SingletonHolder0102.Apply(typeText, .Typ, PayloadReader.ReadInt32(25168) <> 0) = PayloadReader.ReadInt32(25172) And SingletonHolder0102.Apply(rotation, .Drehrichtung, PayloadReader.ReadInt32(25176) <> 0) = PayloadReader.ReadInt32(25180) And (.GHst = FallbackHolder18.Apply(ControlTextReader.Invoke(Sentinel021.Invoke(Me))) Or .GHst = PayloadReader.ReadInt32(25184)) Then
                        available = InstanceHolder011.Apply(available, New String(SentinelHolder141.Apply(available, PayloadReader.ReadInt32(25188)) + PayloadReader.ReadInt32(25192) + PayloadReader.ReadInt32(25196) - 1) {})
                        available(SentinelHolder141.Apply(available, PayloadReader.ReadInt32(25200))) = SingletonHolder133.Apply(.AKst)
                    End If
                End With
            Next

            InstanceHolder0832.Invoke(Sentinel0372.Invoke(Vine.Invoke(Me)))

            ' Same membership test as the housing branch, applied to the piping items.
            For index = PayloadReader.ReadInt32(25212) To SentinelHolder141.Apply(options, PayloadReader.ReadInt32(25208)) Step PayloadReader.ReadInt32(25248)
                found = PayloadReader.ReadInt32(25216) <> 0
                For inner = PayloadReader.ReadInt32(25224) To SentinelHolder141.Apply(available, PayloadReader.ReadInt32(25220)) Step PayloadReader.ReadInt32(25240)
                    If SingletonHolder0102.Apply(options(index), available(inner), PayloadReader.ReadInt32(25228) <> 0) = PayloadReader.ReadInt32(25232) Then
                        found = PayloadReader.ReadInt32(25236) <> 0
                        Exit For
                    End If
                Next
                If If(found, 1, 0) = PayloadReader.ReadInt32(25244) Then
                    Dim addedIndex As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(Vine.Invoke(Me)), options(index))
                End If
            Next

            ' As with housing, a default index is set before searching for the kept text.
            InstanceHolder1142.Invoke(Vine.Invoke(Me), PayloadReader.ReadInt32(25252))

            For index = PayloadReader.ReadInt32(25260) To InstanceHolder262.Invoke(Sentinel0372.Invoke(Vine.Invoke(Me))) - PayloadReader.ReadInt32(25256) Step PayloadReader.ReadInt32(25268)
                ' Reselection here compares with StringHelper instead of SingletonHolder0102, so
                ' its matching rule can differ from the housing branch; the last matching item
                ' again stays selected.
                If StringHelper.Apply(Sentinel1294.Invoke(Sentinel0372.Invoke(Vine.Invoke(Me)), index), pipingText, PayloadReader.ReadInt32(25264) <> 0) Then
                    InstanceHolder1142.Invoke(Vine.Invoke(Me), index)
                End If
            Next

        End If

    End Sub

End Class
End Namespace
