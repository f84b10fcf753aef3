' Handles a value change in the form's grid by deciding whether to lay an editor over the changed
' cell and, if so, which editor to use and what it offers. A rule set chosen by _currentIndex
' tests the column, the row and sometimes other cells' values, and each matching rule overwrites
' showEditor. When an editor is wanted, the handler works out the cell's rectangle from the grid's
' sizes and offsets. It then either loads a TextBox with the cell text or rebuilds a ComboBox list
' from AppState materials, prices, nozzle data, stepped decimals or an impeller calculation. The
' chosen editor is finally placed, given the cell text and passed through the same closing calls.
Namespace Ventilation
    Partial Friend Class ItemListForm
        Inherits Form

        ''' <summary>
        ''' Runs for every cell change, so each call below costs one pass per edit. All decisions
        ''' rest on _currentIndex, the event's column and row, and values read from PayloadReader.
        ''' </summary>
        Private Sub HandleCellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            ' Both editors, the ComboBox from Sentinel0024 and the TextBox from FlintLantern, go
            ' through Hub with payload flags before any rule is tested. This happens on every
            ' change, including when no editor ends up shown.
            Hub.Invoke(Sentinel0024.Invoke(Me), PayloadReader.ReadInt32(40988) <> 0)
            Hub.Invoke(FlintLantern.Invoke(Me), PayloadReader.ReadInt32(40992) <> 0)
            Dim index, cellTop, cellLeft, cellWidth, cellHeight As Integer
            Dim column As Integer = Sentinel0492.Invoke(e)
            Dim row As Integer = Sentinel0473.Invoke(e)
            ' showEditor starts from a payload flag, and each rule below may overwrite it. Rules
            ' run in order and nothing stops at the first match, so the last matching rule
            ' decides.
            Dim showEditor As Boolean = PayloadReader.ReadInt32(40996) <> 0
            If _currentIndex = PayloadReader.ReadInt32(41000) Then
                ' VB's And binds tighter than Or, so the trailing "column = ... And row = ..."
                ' pair is a separate alternative. Also, the "row > ..." test applies only to the
                ' parenthesised group. And/Or do not short-circuit, so every PayloadReader read in
                ' the condition happens on each call.
                If (column = PayloadReader.ReadInt32(41004) Or column = PayloadReader.ReadInt32(41008) And (row = PayloadReader.ReadInt32(41012) Or row = PayloadReader.ReadInt32(41016) Or row = PayloadReader.ReadInt32(41020) Or row = PayloadReader.ReadInt32(41024) Or row = PayloadReader.ReadInt32(41028)) Or column = PayloadReader.ReadInt32(41032)) And row > PayloadReader.ReadInt32(41036) Or column = PayloadReader.ReadInt32(41040) And row = PayloadReader.ReadInt32(41044) Then
                    ' Reads the cell in the changed row at a payload column, turns it into a
                    ' number through ObjectValueGetter and SentinelHolder008, and compares it with
                    ' a payload double. A row whose stored value is above that threshold sets the
                    ' flag.
                    If SentinelHolder008.Apply(ObjectValueGetter.Apply(InstanceHolder100.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), row)), PayloadReader.ReadInt32(41048))))) > PayloadReader.ReadDouble(41052) Then showEditor = PayloadReader.ReadInt32(41060) <> 0
                    ' A nested single-line If: the string comparison with
                    ' AppState.CompareFan.Vorgabe.Ausführung.VL runs only when both the column and
                    ' the row match.
                    If column = PayloadReader.ReadInt32(41064) And row = PayloadReader.ReadInt32(41068) Then If SingletonHolder0102.Apply(AppState.CompareFan.Vorgabe.Ausführung.VL, TextResources.GetResource(22260), PayloadReader.ReadInt32(41072) <> 0) = PayloadReader.ReadInt32(41076) Then showEditor = PayloadReader.ReadInt32(41080) <> 0
                    ' Applies only when Ausführung.Welle is True. It then checks the same row's
                    ' cell at another payload column against the empty string through ValueCheck.
                    If row = PayloadReader.ReadInt32(41084) And AppState.CompareFan.Vorgabe.Ausführung.Welle Then If ValueCheck.Apply(InstanceHolder100.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), row)), PayloadReader.ReadInt32(41088))), "", PayloadReader.ReadInt32(41092) <> 0) Then showEditor = PayloadReader.ReadInt32(41096) <> 0
                    ' Both sides of the And chain are evaluated, so Jigsaw and the resource lookup
                    ' run for any row and column, not just the matching cell.
                    If row = PayloadReader.ReadInt32(41100) And column = PayloadReader.ReadInt32(41104) And SingletonHolder0102.Apply(Jigsaw.Apply(AppState.CompareFan.Vorgabe.Ausführung.LVRE, PayloadReader.ReadInt32(41108)), TextResources.GetResource(22321), PayloadReader.ReadInt32(41112) <> 0) = PayloadReader.ReadInt32(41116) Then showEditor = PayloadReader.ReadInt32(41120) <> 0
                    ' Aspen2 receives the column/row match and the cell test as arguments, so the
                    ' cell at a fixed payload row and column is read on every call in this branch.
                    ' This happens even when the changed cell does not match.
                    If BooleanConverter.Apply(Aspen2.Apply(column = PayloadReader.ReadInt32(41132) And row = PayloadReader.ReadInt32(41136), InstanceHolder0562.Apply(InstanceHolder100.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), PayloadReader.ReadInt32(41140))), PayloadReader.ReadInt32(41144))), "", PayloadReader.ReadInt32(41148) <> 0))) Then showEditor = PayloadReader.ReadInt32(41152) <> 0
                End If
            ElseIf _currentIndex = PayloadReader.ReadInt32(41156) Then
                ' Unlike the rules above, this one reads the changed cell itself (row, column)
                ' rather than a fixed column.
                If column = PayloadReader.ReadInt32(41160) And row = PayloadReader.ReadInt32(41164) Then If SentinelHolder008.Apply(ObjectValueGetter.Apply(InstanceHolder100.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), row)), column)))) > PayloadReader.ReadDouble(41168) Then showEditor = PayloadReader.ReadInt32(41176) <> 0
                ' The row test is an open range: rows strictly between the two payload bounds. The
                ' value is read from the same row at a payload column.
                If (column = PayloadReader.ReadInt32(41180) Or column = PayloadReader.ReadInt32(41184)) And row > PayloadReader.ReadInt32(41188) And row < PayloadReader.ReadInt32(41192) Then If SentinelHolder008.Apply(ObjectValueGetter.Apply(InstanceHolder100.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), row)), PayloadReader.ReadInt32(41196))))) > PayloadReader.ReadDouble(41200) Then showEditor = PayloadReader.ReadInt32(41208) <> 0
                ' The column and row ranges here only gate the test. The value compared comes from
                ' one fixed payload cell, so every row in the range gets the same result.
                If (column = PayloadReader.ReadInt32(41212) Or column = PayloadReader.ReadInt32(41216)) And row > PayloadReader.ReadInt32(41220) And row < PayloadReader.ReadInt32(41224) Then If SentinelHolder008.Apply(ObjectValueGetter.Apply(InstanceHolder100.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), PayloadReader.ReadInt32(41228))), PayloadReader.ReadInt32(41232))))) > PayloadReader.ReadDouble(41236) Then showEditor = PayloadReader.ReadInt32(41244) <> 0
            ElseIf _currentIndex = PayloadReader.ReadInt32(41248) Then
                If column = PayloadReader.ReadInt32(41252) And row = PayloadReader.ReadInt32(41256) Then showEditor = PayloadReader.ReadInt32(41260) <> 0
            End If
            ' value is a Decimal, so it starts at zero. Only the branches that build numeric
            ' ComboBox lists or the impeller list assign it.
            Dim value As Decimal
            If showEditor Then
                Dim values As Decimal()
                Dim grid As DataGridView = SentinelHolder051.Invoke(Me)
                ' index is reused by every loop in this method; each For resets it. The loop adds
                ' one per-column amount for each index from a payload start to the event's column
                ' minus a payload offset. For example, if that covers two columns of widths 100
                ' and 60, cellLeft is 160 before the grid offsets.
                For index = PayloadReader.ReadInt32(41268) To Sentinel0492.Invoke(e) - PayloadReader.ReadInt32(41264) Step PayloadReader.ReadInt32(41272)
                    cellLeft += Noble.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), index))
                Next
                ' cellTop starts at zero (Integer default), takes one grid-level amount, then adds
                ' one per-row amount for each row before the changed one, in the same way as the
                ' columns.
                cellTop += SingletonHolder1142.Invoke(grid)
                For index = PayloadReader.ReadInt32(41280) To Sentinel0473.Invoke(e) - PayloadReader.ReadInt32(41276) Step PayloadReader.ReadInt32(41284)
                    cellTop += InstanceHolder482.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(grid), index))
                Next
                ' The grid-level offsets are added only after the summing loops, so the order of
                ' these lines does not change the result.
                cellLeft = cellLeft + SingletonHolder0412.Invoke(grid) + FallbackHolder15.Apply(InstanceHolder1062.Invoke(grid))
                cellTop += Fennel2.Invoke(grid)
                ' Width and height come from the same object, Sentinel0042 of the grid. That
                ' object's value also fills the editor text further down.
                cellWidth = Sentinel0033.Apply(SingletonHolder146.Invoke(Sentinel0042.Invoke(grid)))
                cellHeight = HeightGetter.Apply(SingletonHolder146.Invoke(Sentinel0042.Invoke(grid)))
                ' Only this combination of _currentIndex, two columns and an open row range uses
                ' the TextBox; every other case falls to the ComboBox.
                If _currentIndex = PayloadReader.ReadInt32(41288) And (column = PayloadReader.ReadInt32(41292) Or column = PayloadReader.ReadInt32(41296)) And row > PayloadReader.ReadInt32(41300) And row < PayloadReader.ReadInt32(41304) Then
                    Dim textEditor As TextBox = FlintLantern.Invoke(Me)
                    If column = PayloadReader.ReadInt32(41308) And row = PayloadReader.ReadInt32(41312) Then
                    Else
                        ' The text is emptied before the box is moved and sized, then set from the
                        ' current cell's value through StringConvert. The closing Hub,
                        ' InstanceHolder035 and Sentinel1364 calls run only after the box is in
                        ' place.
                        HandleSlot139.Invoke(textEditor, "")
                        SelfHolder104.Invoke(textEditor, cellTop)
                        LeftSetter.Invoke(textEditor, cellLeft)
                        WidthSetter.Invoke(textEditor, cellWidth)
                        DualHolder01.Invoke(textEditor, cellHeight)
                        HandleSlot139.Invoke(textEditor, StringConvert.Apply(InstanceHolder100.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me)))))
                        Hub.Invoke(textEditor, PayloadReader.ReadInt32(41316) <> 0)
                        InstanceHolder035.Invoke(textEditor)
                        Sentinel1364.Invoke(textEditor)
                    End If
                Else
                    Dim comboEditor As ComboBox = Sentinel0024.Invoke(Me)
                    ' Acts on the ComboBox's item collection (the same object ItemAdderWithIndex
                    ' fills later) before any item is added. This keeps each rebuild from the
                    ' cell's own sources.
                    InstanceHolder0832.Invoke(Sentinel0372.Invoke(comboEditor))
                    If column = PayloadReader.ReadInt32(41320) Then
                        ' FilterMaterialsByGroup must run first: the loops below read
                        ' AppState.FilteredMaterials, which it fills for the current material
                        ' group.
                        AppState.FilterMaterialsByGroup(AppState.CompareFan.Vorgabe.Ausführung.MaterialGruppe)
                        If _currentIndex = PayloadReader.ReadInt32(41324) Then
                            For index = PayloadReader.ReadInt32(41332) To SentinelHolder141.Apply(AppState.FilteredMaterials, PayloadReader.ReadInt32(41328)) Step PayloadReader.ReadInt32(41344)
                                ' The comparison is turned into a 0/1 flag and matched against a
                                ' payload value, so only materials on one side of the
                                ' ReihenfolgeGeh test are listed.
                                If If(AppState.FilteredMaterials(index).ReihenfolgeGeh = PayloadReader.ReadInt32(41336), 1, 0) = PayloadReader.ReadInt32(41340) Then
                                    ' Each entry joins WstNr, a resource separator and Bez through
                                    ' HandleSlot012.
                                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(comboEditor), HandleSlot012.Apply(AppState.FilteredMaterials(index).WstNr, TextResources.GetResource(1224), AppState.FilteredMaterials(index).Bez))
                                End If
                            Next
                        Else
                            If _currentIndex = PayloadReader.ReadInt32(41348) And row = PayloadReader.ReadInt32(41352) Then
                                ' Lists a filtered material only when its WstNr matches some
                                ' nozzle's Mat. Exit For stops the inner search at the first
                                ' match, so each material is added at most once, however many
                                ' nozzles share it.
                                For index = PayloadReader.ReadInt32(41360) To SentinelHolder141.Apply(AppState.FilteredMaterials, PayloadReader.ReadInt32(41356)) Step PayloadReader.ReadInt32(41384)
                                    For nozzleIndex As Integer = PayloadReader.ReadInt32(41368) To SentinelHolder141.Apply(AppState.Nozzles, PayloadReader.ReadInt32(41364)) Step PayloadReader.ReadInt32(41380)
                                        If SingletonHolder0102.Apply(AppState.FilteredMaterials(index).WstNr, AppState.Nozzles(nozzleIndex).Mat, PayloadReader.ReadInt32(41372) <> 0) = PayloadReader.ReadInt32(41376) Then
                                            ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(comboEditor), HandleSlot012.Apply(AppState.FilteredMaterials(index).WstNr, TextResources.GetResource(1224), AppState.FilteredMaterials(index).Bez))
                                            Exit For
                                        End If
                                    Next
                                Next
                            Else
                                ' Without a special case, every filtered material is listed in
                                ' order.
                                For index = PayloadReader.ReadInt32(41392) To SentinelHolder141.Apply(AppState.FilteredMaterials, PayloadReader.ReadInt32(41388)) Step PayloadReader.ReadInt32(41396)
                                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(comboEditor), HandleSlot012.Apply(AppState.FilteredMaterials(index).WstNr, TextResources.GetResource(1224), AppState.FilteredMaterials(index).Bez))
                                Next
                            End If
                        End If
                    ElseIf column = PayloadReader.ReadInt32(41400) And _currentIndex = PayloadReader.ReadInt32(41404) Then
                        If row = PayloadReader.ReadInt32(41408) Or row = PayloadReader.ReadInt32(41412) Then
                            ' The base value comes from the current cell when ValueCheck accepts
                            ' its text. Otherwise Nimbus supplies it from a payload constant.
                            If ValueCheck.Apply(InstanceHolder100.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me))), "", PayloadReader.ReadInt32(41416) <> 0) Then
                                DecimalClearer.Apply(value, AmberTide.Apply(InstanceHolder100.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me)))))
                            Else
                                Nimbus.Apply(value, PayloadReader.ReadInt32(41420))
                            End If
                            index = PayloadReader.ReadInt32(41424)
                            ' A Do…Loop While body runs at least once, so the first index is
                            ' always tried even if it is already past the end bound.
                            Do
                                ' Each step offsets the base value by a payload multiple of index
                                ' through Nutmeg. The step is added only when its comparison with
                                ' zero gives the required result.
                                If If(DecimalComparer.Apply(Nutmeg.Apply(value, New Decimal(PayloadReader.ReadInt32(41428) * index)), Decimal.Zero) < PayloadReader.ReadInt32(41432), 1, 0) = PayloadReader.ReadInt32(41436) Then
                                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(comboEditor), Nutmeg.Apply(value, New Decimal(PayloadReader.ReadInt32(41440) * index)))
                                End If
                                index += PayloadReader.ReadInt32(41444)
                            Loop While index <= PayloadReader.ReadInt32(41448)
                        ElseIf row = PayloadReader.ReadInt32(41452) Or row = PayloadReader.ReadInt32(41456) Or row = PayloadReader.ReadInt32(41460) Then
                            ' Same scheme as the rows above, for a different set of rows, with its
                            ' own payload start, step and bound.
                            If ValueCheck.Apply(InstanceHolder100.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me))), "", PayloadReader.ReadInt32(41464) <> 0) Then
                                DecimalClearer.Apply(value, AmberTide.Apply(InstanceHolder100.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me)))))
                            Else
                                Nimbus.Apply(value, PayloadReader.ReadInt32(41468))
                            End If
                            index = PayloadReader.ReadInt32(41472)
                            Do
                                If If(DecimalComparer.Apply(Nutmeg.Apply(value, New Decimal(PayloadReader.ReadInt32(41476) * index)), Decimal.Zero) < PayloadReader.ReadInt32(41480), 1, 0) = PayloadReader.ReadInt32(41484) Then
                                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(comboEditor), Nutmeg.Apply(value, New Decimal(PayloadReader.ReadInt32(41488) * index)))
                                End If
                                index += PayloadReader.ReadInt32(41492)
                            Loop While index <= PayloadReader.ReadInt32(41496)
                        End If
                    ElseIf column = PayloadReader.ReadInt32(41504) Then
                        If row = PayloadReader.ReadInt32(41508) And _currentIndex = PayloadReader.ReadInt32(41512) Then
                            Dim impeller As RVent1.Laufrad1
                            Try
                                ' Reads a fixed cell and converts it to Decimal. Any failure in
                                ' the read or the conversion is caught, and value falls back to
                                ' zero instead of ending the handler.
                                value = New Decimal(AmberTide.Apply(InstanceHolder100.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(SentinelHolder051.Invoke(Me)), PayloadReader.ReadInt32(41516))), PayloadReader.ReadInt32(41520)))))
                            Catch ex As Exception
                                value = 0
                            End Try
                            ' ReDim with an upper bound of N - 1 creates N elements. The array is
                            ' handed to InstanceHolder024, and the loop below lists its contents
                            ' after that call.
                            ReDim values(PayloadReader.ReadInt32(41524) - 1)
                            impeller = Sentinel1404.Apply()
                            ' The impeller object from Sentinel1404 is given the value, the
                            ' Doppelseitig setting, the array and AppState.PathSettings. Only what
                            ' ends up in values reaches the list.
                            InstanceHolder024.Invoke(impeller, value, AppState.CompareFan.Vorgabe.Ausführung.Doppelseitig, values, AppState.PathSettings)
                            For index = PayloadReader.ReadInt32(41532) To SentinelHolder141.Apply(values, PayloadReader.ReadInt32(41528)) Step PayloadReader.ReadInt32(41536)
                                ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(comboEditor), values(index))
                            Next
                        Else
                            If _currentIndex = PayloadReader.ReadInt32(41540) And row = PayloadReader.ReadInt32(41544) Then
                                For index = PayloadReader.ReadInt32(41552) To SentinelHolder141.Apply(AppState.Prices, PayloadReader.ReadInt32(41548)) Step PayloadReader.ReadInt32(41572)
                                    For nozzleIndex As Integer = PayloadReader.ReadInt32(41560) To SentinelHolder141.Apply(AppState.Nozzles, PayloadReader.ReadInt32(41556)) Step PayloadReader.ReadInt32(41568)
                                        ' Adds a price only if DecimalComparer finds it equal to
                                        ' some nozzle's s. Exit For keeps each price from being
                                        ' listed twice.
                                        If DecimalComparer.Apply(AppState.Prices(index), AppState.Nozzles(nozzleIndex).s) = PayloadReader.ReadInt32(41564) Then
                                            ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(comboEditor), AppState.Prices(index))
                                            Exit For
                                        End If
                                    Next
                                Next
                            Else
                                ' Without a special case, every entry in AppState.Prices is
                                ' listed.
                                For index = PayloadReader.ReadInt32(41580) To SentinelHolder141.Apply(AppState.Prices, PayloadReader.ReadInt32(41576)) Step PayloadReader.ReadInt32(41584)
                                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(comboEditor), AppState.Prices(index))
                                Next
                            End If
                        End If
                    End If
                    ' The combo's text is cleared before it is moved and sized, then set from the
                    ' current cell.
                    InstanceHolder50.Invoke(comboEditor, "")
                    SelfHolder104.Invoke(comboEditor, cellTop)
                    LeftSetter.Invoke(comboEditor, cellLeft)
                    WidthSetter.Invoke(comboEditor, cellWidth)
                    DualHolder01.Invoke(comboEditor, cellHeight)
                    InstanceHolder50.Invoke(comboEditor, StringConvert.Apply(InstanceHolder100.Invoke(Sentinel0042.Invoke(SentinelHolder051.Invoke(Me)))))
                    ' If the combo text compares as required with the empty string, a payload
                    ' value is applied through InstanceHolder1142. Any exception from that call is
                    ' ignored, so a list that cannot take it leaves the combo as it is.
                    If SingletonHolder0102.Apply(ControlTextReader.Invoke(comboEditor), "", PayloadReader.ReadInt32(41588) <> 0) = PayloadReader.ReadInt32(41592) Then
                        Try
                            InstanceHolder1142.Invoke(comboEditor, PayloadReader.ReadInt32(41596))
                        Catch ex As Exception
                        End Try
                    End If
                    ' One column scales a payload factor by AppState.ReferenceHeight and truncates
                    ' it with Fix. All others reuse the cell width.
                    If column = PayloadReader.ReadInt32(41600) Then
                        SingletonHolder1402.Invoke(comboEditor, CInt(Fix(SingletonHolder1222.Apply(PayloadReader.ReadSingle(41604) * AppState.ReferenceHeight))))
                    Else
                        SingletonHolder1402.Invoke(comboEditor, cellWidth)
                    End If
                    ' The closing calls run only after the items, position, text and width are all
                    ' set.
                    Hub.Invoke(comboEditor, PayloadReader.ReadInt32(41608) <> 0)
                    InstanceHolder035.Invoke(comboEditor)
                    Sentinel1364.Invoke(comboEditor)
                End If
            End If
        End Sub

    End Class
End Namespace
