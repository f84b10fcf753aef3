' Handles clicks from several buttons that move a selected entry through two decimal tables in
' AppState: PriceMatrix, whose values go to the box from PriceBoxAccessor, and WeightMatrix, whose
' values go to the box from NectarAnchor. StringHelper matches the clicked button against values
' from PayloadReader. A match then does one of three things: it scans its table for the first row
' that passes a DecimalComparer test against _limitValueA or _heightScale, it steps from a stored
' cell to a new row, or it resets the box to that limit and clears a cell. After any branch,
' values taken from both boxes are written into AppState.FanList and the display form's chart is
' refreshed.
Namespace Ventilation
    Partial Friend Class ItemListForm
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Every one of these buttons shares this handler. DirectCast throws InvalidCastException
        ''' if the sender is not a Button, so attach it only to Button events.
        ''' </summary>
        Private Sub SearchButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim clickedButton As System.Windows.Forms.Button = DirectCast(sender, System.Windows.Forms.Button)
            Dim index As Integer

            ' The ElseIf chain makes the branches exclusive, and the first matching test wins. A
            ' button that matches none leaves both tables and boxes unchanged but still reaches
            ' the chart refresh at the end.
            If StringHelper.Invoke(ControlAccessor.InvokeOn(clickedButton), CObj(PayloadReader.ReadInt32(42812)), PayloadReader.ReadInt32(42816) <> 0) Then
                ' Comparing the stored cell with zero picks the approach. If DecimalComparer's
                ' result equals the value read here, the table is scanned. Otherwise the next row
                ' is computed from that cell.
                If DecimalComparer.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42820), PayloadReader.ReadInt32(42824)), Decimal.Zero) = PayloadReader.ReadInt32(42828) Then
                    ' SentinelHolder141 and PayloadReader supply the start, end and step, so the
                    ' scan direction follows those values. If no row passes the test, neither the
                    ' box nor the table changes.
                    For index = SentinelHolder141.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42832)) To PayloadReader.ReadInt32(42860) Step PayloadReader.ReadInt32(42856)
                        If DecimalComparer.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, index, PayloadReader.ReadInt32(42836)), _limitValueA) < PayloadReader.ReadInt32(42840) Then
                            ' The matched row's cell becomes the box value. The row index is
                            ' converted with CDec (row 7 becomes 7D) and written back through
                            ' FallbackHolder03.
                            HandleSlot139.InvokeOn(PriceBoxAccessor.InvokeOn(Me), DecimalToText.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, index, PayloadReader.ReadInt32(42844))))
                            FallbackHolder03.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42848), PayloadReader.ReadInt32(42852), CDec(index))
                            ' Exit For keeps only the first row that passes, so later rows that
                            ' would also pass are never examined.
                            Exit For
                        End If
                    Next
                Else
                    ' Keel turns the Sentinel105 result of the stored cell and Decimal.One into an
                    ' Integer row. The next line checks that row against a bound before it indexes
                    ' the table.
                    index = Keel.Invoke(Sentinel105.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42864), PayloadReader.ReadInt32(42868)), Decimal.One))
                    If index > PayloadReader.ReadInt32(42872) Then
                        HandleSlot139.InvokeOn(PriceBoxAccessor.InvokeOn(Me), DecimalToText.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, index, PayloadReader.ReadInt32(42876))))
                        FallbackHolder03.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42880), PayloadReader.ReadInt32(42884), CDec(index))
                    End If
                End If
            ElseIf StringHelper.Invoke(ControlAccessor.InvokeOn(clickedButton), CObj(PayloadReader.ReadInt32(42888)), PayloadReader.ReadInt32(42892) <> 0) Then
                ' Resets the price box to _limitValueA and clears a single PriceMatrix cell,
                ' touching no other row.
                HandleSlot139.InvokeOn(PriceBoxAccessor.InvokeOn(Me), DecimalToText.Invoke(_limitValueA))
                AppState.PriceMatrix(PayloadReader.ReadInt32(42896), PayloadReader.ReadInt32(42900)) = Nothing
            ElseIf StringHelper.Invoke(ControlAccessor.InvokeOn(clickedButton), CObj(PayloadReader.ReadInt32(42904)), PayloadReader.ReadInt32(42908) <> 0) Then
                If DecimalComparer.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42912), PayloadReader.ReadInt32(42916)), Decimal.Zero) = PayloadReader.ReadInt32(42920) Then
                    ' This mirrors the first scan with the bounds swapped. It starts at a read
                    ' value, runs to SentinelHolder141's bound, and takes the first row whose
                    ' comparison with _limitValueA is greater than the read threshold.
                    For index = PayloadReader.ReadInt32(42928) To SentinelHolder141.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42924)) Step PayloadReader.ReadInt32(42952)
                        If DecimalComparer.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, index, PayloadReader.ReadInt32(42932)), _limitValueA) > PayloadReader.ReadInt32(42936) Then
                            HandleSlot139.InvokeOn(PriceBoxAccessor.InvokeOn(Me), DecimalToText.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, index, PayloadReader.ReadInt32(42940))))
                            FallbackHolder03.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42944), PayloadReader.ReadInt32(42948), CDec(index))
                            Exit For
                        End If
                    Next
                Else
                    ' Nutmeg takes the place of Sentinel105 from the first branch. The result
                    ' still passes through Keel to become an Integer row.
                    index = Keel.Invoke(Nutmeg.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42956), PayloadReader.ReadInt32(42960)), Decimal.One))
                    ' The Boolean bound test is turned into 1 or 0 so it can be compared with an
                    ' Integer from PayloadReader.
                    If If(index > SentinelHolder141.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42964)), 1, 0) = PayloadReader.ReadInt32(42968) Then
                        HandleSlot139.InvokeOn(PriceBoxAccessor.InvokeOn(Me), DecimalToText.Invoke(SelfHolder012.Invoke(AppState.PriceMatrix, index, PayloadReader.ReadInt32(42972))))
                        FallbackHolder03.Invoke(AppState.PriceMatrix, PayloadReader.ReadInt32(42976), PayloadReader.ReadInt32(42980), CDec(index))
                    End If
                End If
            ElseIf StringHelper.Invoke(ControlAccessor.InvokeOn(clickedButton), CObj(PayloadReader.ReadInt32(42984)), PayloadReader.ReadInt32(42988) <> 0) Then
                ' The remaining branches repeat the first three using WeightMatrix, _heightScale
                ' and the NectarAnchor box. When editing either group, keep the two in step.
                If DecimalComparer.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(42992), PayloadReader.ReadInt32(42996)), Decimal.Zero) = PayloadReader.ReadInt32(43000) Then
                    For index = SentinelHolder141.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43004)) To PayloadReader.ReadInt32(43032) Step PayloadReader.ReadInt32(43028)
                        If DecimalComparer.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, index, PayloadReader.ReadInt32(43008)), _heightScale) < PayloadReader.ReadInt32(43012) Then
                            HandleSlot139.InvokeOn(NectarAnchor.InvokeOn(Me), DecimalToText.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, index, PayloadReader.ReadInt32(43016))))
                            FallbackHolder03.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43020), PayloadReader.ReadInt32(43024), CDec(index))
                            Exit For
                        End If
                    Next
                Else
                    ' As in the price step, the row from Keel is used only if it passes the bound
                    ' test on the next line.
                    index = Keel.Invoke(Sentinel105.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43036), PayloadReader.ReadInt32(43040)), Decimal.One))
                    If index > PayloadReader.ReadInt32(43044) Then
                        HandleSlot139.InvokeOn(NectarAnchor.InvokeOn(Me), DecimalToText.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, index, PayloadReader.ReadInt32(43048))))
                        FallbackHolder03.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43052), PayloadReader.ReadInt32(43056), CDec(index))
                    End If
                End If
            ElseIf StringHelper.Invoke(ControlAccessor.InvokeOn(clickedButton), CObj(PayloadReader.ReadInt32(43060)), PayloadReader.ReadInt32(43064) <> 0) Then
                ' Resets the weight box to _heightScale and clears one WeightMatrix cell.
                HandleSlot139.InvokeOn(NectarAnchor.InvokeOn(Me), DecimalToText.Invoke(_heightScale))
                AppState.WeightMatrix(PayloadReader.ReadInt32(43068), PayloadReader.ReadInt32(43072)) = Nothing
            ElseIf StringHelper.Invoke(ControlAccessor.InvokeOn(clickedButton), CObj(PayloadReader.ReadInt32(43076)), PayloadReader.ReadInt32(43080) <> 0) Then
                If DecimalComparer.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43084), PayloadReader.ReadInt32(43088)), Decimal.Zero) = PayloadReader.ReadInt32(43092) Then
                    ' This mirrors the price scan that counts toward SentinelHolder141's bound,
                    ' using _heightScale as the comparison value.
                    For index = PayloadReader.ReadInt32(43100) To SentinelHolder141.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43096)) Step PayloadReader.ReadInt32(43124)
                        If DecimalComparer.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, index, PayloadReader.ReadInt32(43104)), _heightScale) > PayloadReader.ReadInt32(43108) Then
                            HandleSlot139.InvokeOn(NectarAnchor.InvokeOn(Me), DecimalToText.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, index, PayloadReader.ReadInt32(43112))))
                            FallbackHolder03.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43116), PayloadReader.ReadInt32(43120), CDec(index))
                            Exit For
                        End If
                    Next
                Else
                    index = Keel.Invoke(Nutmeg.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43128), PayloadReader.ReadInt32(43132)), Decimal.One))
                    ' This uses the same 1 or 0 conversion as the price branch, so the bound test
                    ' can be compared with an Integer from PayloadReader.
                    If If(index > SentinelHolder141.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43136)), 1, 0) = PayloadReader.ReadInt32(43140) Then
                        HandleSlot139.InvokeOn(NectarAnchor.InvokeOn(Me), DecimalToText.Invoke(SelfHolder012.Invoke(AppState.WeightMatrix, index, PayloadReader.ReadInt32(43144))))
                        FallbackHolder03.Invoke(AppState.WeightMatrix, PayloadReader.ReadInt32(43148), PayloadReader.ReadInt32(43152), CDec(index))
                    End If
                End If
            End If

            ' Reading My.Forms creates the default FrmAnzeige instance if none exists yet, so the
            ' chart can be updated before that form has been shown.
            Dim chart As ImageSelector = My.Forms.FrmAnzeige.DisplayPanel
            ' XPunkt is updated through Sentinel1314, while YPunkt is assigned directly. Each gets
            ' its value by passing a box through ControlHost and InstanceHolder452, so it reads
            ' whatever the branch above left in that box.
            Sentinel1314.Invoke(AppState.FanList.XPunkt, PayloadReader.ReadInt32(43156), PayloadReader.ReadInt32(43160), InstanceHolder452.Invoke(ControlHost.InvokeOn(PriceBoxAccessor.InvokeOn(Me))))
            AppState.FanList.YPunkt(PayloadReader.ReadInt32(43164)) = InstanceHolder452.Invoke(ControlHost.InvokeOn(NectarAnchor.InvokeOn(Me)))
            ' Both chart calls run after FanList is updated, whichever branch ran, including when
            ' none did.
            chart.UpdateChart(PayloadReader.ReadInt32(43168))
            chart.Render(PayloadReader.ReadInt32(43172))
            ' This releases only the local reference. The display form and its panel remain in
            ' use.
            chart = Nothing
        End Sub

    End Class
End Namespace
