' Responds to a selection change in a combo box by rebuilding a dependent size list from seven
' resource size strings, filtered against connection entries in one CadListItems record. The
' sender is identified by a value read from it and compared with resource strings, which chooses
' one of two branches. Both branches first work out a type name and, from one of two states, a
' direction string. They then scan GHAuschluss for entries whose Typ and Drehrichtung match,
' collecting GHst values in the first branch and AKst values in the second. The collected values
' decide which sizes are added back, and the text the target list held before the refill is
' selected again if an item matches it.
Namespace Ventilation
Partial Class MainForm2
    Inherits System.Windows.Forms.Form
    Private Sub ComboBoxSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selectedBox As System.Windows.Forms.ComboBox
        Dim formText As String
        Dim c As Integer, d As Integer
        Dim found As Boolean
        ' Holds the candidate sizes, and items are added to both target lists in this order,
        ' whatever order matches holds.
        Dim sizeList(PayloadReader.ReadInt32(28400) - 1) As String
        sizeList(PayloadReader.ReadInt32(28404)) = TextResources.GetResource(10197)
        sizeList(PayloadReader.ReadInt32(28408)) = TextResources.GetResource(10202)
        sizeList(PayloadReader.ReadInt32(28412)) = TextResources.GetResource(10207)
        sizeList(PayloadReader.ReadInt32(28416)) = TextResources.GetResource(10214)
        sizeList(PayloadReader.ReadInt32(28420)) = TextResources.GetResource(10221)
        sizeList(PayloadReader.ReadInt32(28424)) = TextResources.GetResource(10228)
        sizeList(PayloadReader.ReadInt32(28428)) = TextResources.GetResource(10235)
        Dim matches() As String
        ' Stays Nothing when neither state value matches, and is then passed as Nothing to every
        ' Drehrichtung comparison below.
        Dim direction As String = Nothing
        Dim typeName As String = SingletonHolder100.Invoke(HandleSlot103.Invoke(Me))
        If Sentinel023.Invoke(SingletonHolder1452.Invoke(Me)) = PayloadReader.ReadInt32(28432) Then
            direction = TextResources.GetResource(14459)
        ElseIf Sentinel023.Invoke(SingletonHolder1452.Invoke(Me)) = PayloadReader.ReadInt32(28436) Then
            direction = TextResources.GetResource(14464)
        End If
        ' Its starting length is read at run time. Each qualifying entry replaces it with a longer
        ' array, so the loops that scan up to its upper bound also visit those starting slots.
        matches = New String(PayloadReader.ReadInt32(28440) - 1) {}
        selectedBox = CType(sender, System.Windows.Forms.ComboBox)

        ' Two different sender values share this branch. Both rebuild the list reached through
        ' InstanceHolder65 from the GHst values of entries whose AKst equals a fixed value.
        If SingletonHolder0102.Execute(Sentinel0414.Invoke(selectedBox), TextResources.GetResource(7181), PayloadReader.ReadInt32(28444) <> 0) = PayloadReader.ReadInt32(28448) Or SingletonHolder0102.Execute(Sentinel0414.Invoke(selectedBox), TextResources.GetResource(7373), PayloadReader.ReadInt32(28452) <> 0) = PayloadReader.ReadInt32(28456) Then
            formText = ControlTextReader.Invoke(InstanceHolder65.Invoke(Me))
            ' An empty current text falls back to a resource that is also a sizeList entry, so the
            ' reselection loop below can find it once that size survives the filter.
            If SingletonHolder0102.Execute(formText, "", PayloadReader.ReadInt32(28460) <> 0) = PayloadReader.ReadInt32(28464) Then formText = TextResources.GetResource(10221)
            ' Because the three tests are joined with And rather than AndAlso, all of them are
            ' evaluated for every entry, and an entry qualifies only when all three hold.
            For c = PayloadReader.ReadInt32(28476) To SentinelHolder141.Execute(CadListItems(PayloadReader.ReadInt32(28468)).GHAuschluss, PayloadReader.ReadInt32(28472)) Step PayloadReader.ReadInt32(28520)
                With CadListItems(PayloadReader.ReadInt32(28480)).GHAuschluss(c)
                    If SingletonHolder0102.Execute(typeName, .Typ, PayloadReader.ReadInt32(28484) <> 0) = PayloadReader.ReadInt32(28488) And SingletonHolder0102.Execute(direction, .Drehrichtung, PayloadReader.ReadInt32(28492) <> 0) = PayloadReader.ReadInt32(28496) And .AKst = PayloadReader.ReadInt32(28500) Then
                        ' The new array's length is the old upper bound plus two read values. The
                        ' qualifying value is then written at the upper bound of that new array,
                        ' which is its last slot.
                        matches = DirectCast(InstanceHolder011.Execute(matches, New String(SentinelHolder141.Execute(matches, PayloadReader.ReadInt32(28504)) + PayloadReader.ReadInt32(28508) + PayloadReader.ReadInt32(28512) - 1) {}), String())
                        matches(SentinelHolder141.Execute(matches, PayloadReader.ReadInt32(28516))) = SingletonHolder133.Execute(.GHst)
                    End If
                End With
            Next

            'Hauptauswahlgrößen anzeigen
            InstanceHolder0832.Invoke(Sentinel0372.Invoke(InstanceHolder65.Invoke(Me)))
            ' A size is offered at most once, because the inner loop stops at its first hit in
            ' matches. Whether it is added depends on comparing the resulting flag with a read
            ' value.
            For c = PayloadReader.ReadInt32(28528) To SentinelHolder141.Execute(sizeList, PayloadReader.ReadInt32(28524)) Step PayloadReader.ReadInt32(28564)
                found = PayloadReader.ReadInt32(28532) <> 0
                For d = PayloadReader.ReadInt32(28540) To SentinelHolder141.Execute(matches, PayloadReader.ReadInt32(28536)) Step PayloadReader.ReadInt32(28556)
                    If SingletonHolder0102.Execute(sizeList(c), matches(d), PayloadReader.ReadInt32(28544) <> 0) = PayloadReader.ReadInt32(28548) Then
                        found = PayloadReader.ReadInt32(28552) <> 0
                        Exit For
                    End If
                Next
                If If(found, 1, 0) = PayloadReader.ReadInt32(28560) Then
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder65.Invoke(Me)), sizeList(c))
                End If
            Next

            'Aktuelle Größe aktivieren
            InstanceHolder1142.Invoke(InstanceHolder65.Invoke(Me), PayloadReader.ReadInt32(28568))
            ' A starting index is set just before this loop. Every item whose text tests true
            ' against formText then overwrites that selection, so if several items match, the last
            ' one stays selected.
            For c = PayloadReader.ReadInt32(28576) To InstanceHolder262.Invoke(Sentinel0372.Invoke(InstanceHolder65.Invoke(Me))) - PayloadReader.ReadInt32(28572) Step PayloadReader.ReadInt32(28584)
                If StringHelper.Execute(Sentinel1294.Invoke(Sentinel0372.Invoke(InstanceHolder65.Invoke(Me)), c), formText, PayloadReader.ReadInt32(28580) <> 0) Then InstanceHolder1142.Invoke(InstanceHolder65.Invoke(Me), c)
            Next
            ' Runs only after the list and its selection have been settled, so it sees the final
            ' state.
            UpdateControlStates()
        ElseIf SingletonHolder0102.Execute(Sentinel0414.Invoke(selectedBox), TextResources.GetResource(7329), PayloadReader.ReadInt32(28592) <> 0) = PayloadReader.ReadInt32(28596) Then
            ' The check control gets its first state only when the size text equals one resource
            ' and the fan's BAUFORM differs from another. Otherwise it gets the other state and an
            ' extra call on the same control.
            If SingletonHolder0102.Execute(ControlTextReader.Invoke(InstanceHolder65.Invoke(Me)), TextResources.GetResource(10214), PayloadReader.ReadInt32(28600) <> 0) = PayloadReader.ReadInt32(28604) And SingletonHolder0102.Execute(AppState.ActiveFan.Vorgabe.BAUFORM, TextResources.GetResource(3241), PayloadReader.ReadInt32(28608) <> 0) <> PayloadReader.ReadInt32(28612) Then
                ControlChecker.Invoke(SingletonHolder119.Invoke(Me), PayloadReader.ReadInt32(28616) <> 0)
            Else
                ControlChecker.Invoke(SingletonHolder119.Invoke(Me), PayloadReader.ReadInt32(28620) <> 0)
                SingletonHolder1262.Invoke(SingletonHolder119.Invoke(Me), PayloadReader.ReadInt32(28624) <> 0)
            End If
            For c = PayloadReader.ReadInt32(28636) To SentinelHolder141.Execute(CadListItems(PayloadReader.ReadInt32(28628)).GHAuschluss, PayloadReader.ReadInt32(28632)) Step PayloadReader.ReadInt32(28680)
                With CadListItems(PayloadReader.ReadInt32(28640)).GHAuschluss(c)
                    ' Here an entry qualifies when its GHst equals either the value
                    ' FallbackHolder18 derives from the shown size text or a fixed value. Its AKst
                    ' is collected instead of GHst, and new slots are appended after those left
                    ' over from the first scan.
                    If SingletonHolder0102.Execute(typeName, .Typ, PayloadReader.ReadInt32(28644) <> 0) = PayloadReader.ReadInt32(28648) And SingletonHolder0102.Execute(direction, .Drehrichtung, PayloadReader.ReadInt32(28652) <> 0) = PayloadReader.ReadInt32(28656) And (.GHst = FallbackHolder18.Execute(ControlTextReader.Invoke(InstanceHolder65.Invoke(Me))) Or .GHst = PayloadReader.ReadInt32(28660)) Then
                        matches = DirectCast(InstanceHolder011.Execute(matches, New String(SentinelHolder141.Execute(matches, PayloadReader.ReadInt32(28664)) + PayloadReader.ReadInt32(28668) + PayloadReader.ReadInt32(28672) - 1) {}), String())
                        matches(SentinelHolder141.Execute(matches, PayloadReader.ReadInt32(28676))) = SingletonHolder133.Execute(.AKst)
                    End If
                End With
            Next

            ' The inlet-box list from the positions just collected: the twin form's fill of its
            ' inlet-box combo (CadDataForm.LoadHousingData), joined here with its offsets. The
            ' current text is read before the list is cleared, and an empty one falls back to a
            ' default.
            Dim pipingText As String = ControlTextReader.Invoke(Vine.Invoke(Me))
            ' The fallback is another sizeList resource, so it can be reselected whenever that
            ' size passes the filter.
            If SingletonHolder0102.Apply(pipingText, "", PayloadReader.ReadInt32(25144) <> 0) = PayloadReader.ReadInt32(25148) Then pipingText = TextResources.GetResource(10202)

            InstanceHolder0832.Invoke(Sentinel0372.Invoke(Vine.Invoke(Me)))

            ' Uses the same membership test as the first branch, but against the collected AKst
            ' values, so only sizes some qualifying entry carries are offered.
            For c = PayloadReader.ReadInt32(25212) To SentinelHolder141.Apply(sizeList, PayloadReader.ReadInt32(25208)) Step PayloadReader.ReadInt32(25248)
                found = PayloadReader.ReadInt32(25216) <> 0
                For d = PayloadReader.ReadInt32(25224) To SentinelHolder141.Apply(matches, PayloadReader.ReadInt32(25220)) Step PayloadReader.ReadInt32(25240)
                    If SingletonHolder0102.Apply(sizeList(c), matches(d), PayloadReader.ReadInt32(25228) <> 0) = PayloadReader.ReadInt32(25232) Then
                        found = PayloadReader.ReadInt32(25236) <> 0
                        Exit For
                    End If
                Next
                If If(found, 1, 0) = PayloadReader.ReadInt32(25244) Then
                    Dim addedIndex As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(Vine.Invoke(Me)), sizeList(c))
                End If
            Next

            ' Default selection, kept when no item matches the saved inlet-box text.
            InstanceHolder1142.Invoke(Vine.Invoke(Me), PayloadReader.ReadInt32(25252))

            ' A match on the saved text overrides the default index set just above.
            For c = PayloadReader.ReadInt32(25260) To InstanceHolder262.Invoke(Sentinel0372.Invoke(Vine.Invoke(Me))) - PayloadReader.ReadInt32(25256) Step PayloadReader.ReadInt32(25268)
                If StringHelper.Apply(Sentinel1294.Invoke(Sentinel0372.Invoke(Vine.Invoke(Me)), c), pipingText, PayloadReader.ReadInt32(25264) <> 0) Then
                    InstanceHolder1142.Invoke(Vine.Invoke(Me), c)
                End If
            Next
        End If
    End Sub
End Class
End Namespace
