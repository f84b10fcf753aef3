' Copies the active fan's stored specification, AppState.ActiveFan.Vorgabe and its Ausführung
' record, into the controls of My.Forms.ItemListForm. ExportDefaults gets each control from a
' getter delegate that takes the form, then passes it with a value to a writer delegate:
' HandleSlot139 and InstanceHolder50 take text, ControlChecker and SingletonHolder1262 take
' Boolean values, and InstanceHolder1142 takes integers. Numbers are turned into text by
' DecimalToText or SingletonHolder133 first. Most constants, flags and comparison targets come
' from PayloadReader.ReadInt32 rather than literals. After the form is filled, a guarded pass
' changes the integer state of several list controls when it equals a stored value.
Namespace Ventilation
    Partial Friend Module FanCalculator
        Public Sub ExportDefaults()
            Dim dVorgabe As RVent2.obj_VorgabeListe = AppState.ActiveFan.Vorgabe
            ' V1 goes through two steps, Sentinel0454 and then Sentinel1532, each with its own
            ' stored operand, before it is formatted. Swapping the order or the offsets changes
            ' the value that is shown.
            HandleSlot139.Invoke(VolumeFlowRef.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(Sentinel1532.Execute(Sentinel0454.Execute(dVorgabe.V1, PayloadReader.ReadInt32(73884)), PayloadReader.ReadInt32(73888))))
            ' dPt is combined with one stored operand through DecimalArithmetic before formatting.
            HandleSlot139.Invoke(NectarAnchor.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(DecimalArithmetic.Execute(dVorgabe.dPt, PayloadReader.ReadInt32(73892))))
            ' This field gets a stored integer, not a value from the specification, so it shows
            ' the same text for every fan.
            HandleSlot139.Invoke(InstanceHolder0910.Invoke(My.Forms.ItemListForm), SingletonHolder133.Execute(PayloadReader.ReadInt32(73896)))
            HandleSlot139.Invoke(Sentinel0504.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(dVorgabe.TBmax))
            HandleSlot139.Invoke(FrequencyRef.Invoke(My.Forms.ItemListForm), SingletonHolder133.Execute(dVorgabe.Frequenz))
            HandleSlot139.Invoke(Ixora.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(dVorgabe.Nb))
            ' Only the three Boolean values differ between the branches, and both branches write
            ' the same three controls. A change to one branch usually needs a matching change to
            ' the other.
            If AppState.FanList.NVent = PayloadReader.ReadInt32(73900) Then
                ControlChecker.Invoke(Ixora.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73904) <> 0)
                ControlChecker.Invoke(Sentinel152.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73908) <> 0)
                ControlChecker.Invoke(SingletonHolder0952.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73912) <> 0)
            Else
                ControlChecker.Invoke(Ixora.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73916) <> 0)
                ControlChecker.Invoke(Sentinel152.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73920) <> 0)
                ControlChecker.Invoke(SingletonHolder0952.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73924) <> 0)
            End If

            ' Dotted members from here on resolve against Ausführung. The two Vorgabe.SZ reads
            ' below are written out in full because SZ sits on Vorgabe itself.
            With AppState.ActiveFan.Vorgabe.Ausführung
                InstanceHolder50.Invoke(SentinelHolder103.Invoke(My.Forms.ItemListForm), .LBA)
                InstanceHolder50.Invoke(Iris2.Invoke(My.Forms.ItemListForm), .EVar)
                InstanceHolder50.Invoke(Sentinel1444.Invoke(My.Forms.ItemListForm), .LVRE)
                AppState.ActiveFan.Vorgabe.Ausführung.Transport = .Transport
                ' Each of these three writes happens only when its flag is True. When the flag is
                ' False the checkbox keeps whatever state it already had, so an earlier fan's tick
                ' can stay visible.
                If .LVRE1x Then SingletonHolder1262.Invoke(SentinelHolder058.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73928) <> 0)
                If .LVRE2x Then SingletonHolder1262.Invoke(SecondCheckBoxRef.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73932) <> 0)
                If .LVRE3x Then SingletonHolder1262.Invoke(BasaltLedger.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73936) <> 0)
                ' ATEX, FEPA and Blocklager are each compared with a stored code. Each branch
                ' writes its own stored Boolean to the same checkbox, so every code outside the
                ' match gets the Else value.
                If .ATEX = PayloadReader.ReadInt32(73940) Then SingletonHolder1262.Invoke(AtexRef.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73944) <> 0) Else SingletonHolder1262.Invoke(AtexRef.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73948) <> 0)
                If .FEPA = PayloadReader.ReadInt32(73952) Then SingletonHolder1262.Invoke(FepaRef.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73956) <> 0) Else SingletonHolder1262.Invoke(FepaRef.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73960) <> 0)
                If .Blocklager = PayloadReader.ReadInt32(73964) Then SingletonHolder1262.Invoke(Sentinel0134.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73968) <> 0) Else SingletonHolder1262.Invoke(Sentinel0134.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73972) <> 0)
                SingletonHolder1262.Invoke(FourthCheckBoxRef.Invoke(My.Forms.ItemListForm), .LVSR1)
                SingletonHolder1262.Invoke(FifthCheckBoxRef.Invoke(My.Forms.ItemListForm), .LVSR2)
                ' IsUpdating gets a stored flag before the SFVar-dependent fields are filled and
                ' is reassigned after them. Anything that reads IsUpdating during the beta and SZ
                ' writes sees the first value.
                My.Forms.ItemListForm.IsUpdating = PayloadReader.ReadInt32(73976) <> 0
                InstanceHolder50.Invoke(InstanceHolder047.Invoke(My.Forms.ItemListForm), .SFVar)
                ' SFVar is compared three times with resource strings through SingletonHolder0102,
                ' and each result is tested against a stored value. The first branch that matches
                ' fills beta1, beta2 and Vorgabe.SZ, and the later branches are not tested.
                If SingletonHolder0102.Execute(.SFVar, TextResources.GetString(13497), PayloadReader.ReadInt32(73980) <> 0) = PayloadReader.ReadInt32(73984) Then
                    HandleSlot139.Invoke(InstanceHolder432.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(.beta1))
                    HandleSlot139.Invoke(InstanceHolder87.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(.beta2))
                    HandleSlot139.Invoke(Sentinel0034.Invoke(My.Forms.ItemListForm), SingletonHolder133.Execute(AppState.ActiveFan.Vorgabe.SZ))
                ElseIf SingletonHolder0102.Execute(.SFVar, TextResources.GetString(13537), PayloadReader.ReadInt32(73988) <> 0) = PayloadReader.ReadInt32(73992) Then
                    HandleSlot139.Invoke(InstanceHolder432.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(.beta1))
                    HandleSlot139.Invoke(InstanceHolder87.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(.beta1))
                    HandleSlot139.Invoke(Sentinel0034.Invoke(My.Forms.ItemListForm), SingletonHolder133.Execute(AppState.ActiveFan.Vorgabe.SZ))
                ElseIf SingletonHolder0102.Execute(.SFVar, TextResources.GetString(13550), PayloadReader.ReadInt32(73996) <> 0) = PayloadReader.ReadInt32(74000) Then
                    HandleSlot139.Invoke(InstanceHolder432.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(.beta1))
                    HandleSlot139.Invoke(InstanceHolder87.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(.beta2))
                    HandleSlot139.Invoke(Sentinel0034.Invoke(My.Forms.ItemListForm), SingletonHolder133.Execute(AppState.ActiveFan.Vorgabe.SZ))
                ElseIf SentinelHolder030.Invoke(Eaves.Invoke(My.Forms.ItemListForm)) Then
                    HandleSlot139.Invoke(Sentinel0034.Invoke(My.Forms.ItemListForm), SingletonHolder133.Execute(AppState.ActiveFan.Vorgabe.SZ))
                End If
                My.Forms.ItemListForm.IsUpdating = PayloadReader.ReadInt32(74004) <> 0
                SingletonHolder1262.Invoke(Sentinel113.Invoke(My.Forms.ItemListForm), .Ansaugkasten)
                SingletonHolder1262.Invoke(HandleSlot119.Invoke(My.Forms.ItemListForm), .Welle)
                ' AK_Nr and Geh_Nr are numbers, so they are converted to text before
                ' InstanceHolder50 gets them. Zeta_AK goes through the decimal formatter instead.
                InstanceHolder50.Invoke(SingletonHolder0792.Invoke(My.Forms.ItemListForm), SingletonHolder133.Execute(.AK_Nr))
                InstanceHolder50.Invoke(Sentinel0424.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(.Zeta_AK))
                InstanceHolder50.Invoke(JasperAnchor.Invoke(My.Forms.ItemListForm), SingletonHolder133.Execute(.Geh_Nr))
                SingletonHolder1262.Invoke(Sentinel1484.Invoke(My.Forms.ItemListForm), .Modell)
                SingletonHolder1262.Invoke(SelfHolder063.Invoke(My.Forms.ItemListForm), .Normdüse)
                SingletonHolder1262.Invoke(HandleSlot097.Invoke(My.Forms.ItemListForm), .SZgerade)
                SingletonHolder1262.Invoke(Eaves.Invoke(My.Forms.ItemListForm), .SZVorgabe)
                InstanceHolder50.Invoke(InstanceHolder0032.Invoke(My.Forms.ItemListForm), .AKZ1)
                InstanceHolder50.Invoke(InstanceHolder242.Invoke(My.Forms.ItemListForm), .AKZ2)
                InstanceHolder50.Invoke(Sentinel1102.Invoke(My.Forms.ItemListForm), .AKZ3)
                InstanceHolder50.Invoke(Orchid2.Invoke(My.Forms.ItemListForm), .AKZ3)
                InstanceHolder50.Invoke(Wainscot.Invoke(My.Forms.ItemListForm), .MaterialGruppe)
                If SingletonHolder0102.Execute(ControlTextReader.Invoke(Wainscot.Invoke(My.Forms.ItemListForm)), "", PayloadReader.ReadInt32(74008) <> 0) = PayloadReader.ReadInt32(74012) Then
                End If
                ' The comparison of VL against an empty string decides the path. When the result
                ' matches the stored value, the control gets a stored integer through
                ' InstanceHolder1142. Otherwise VL is written as text.
                If SingletonHolder0102.Execute(.VL, "", PayloadReader.ReadInt32(74016) <> 0) = PayloadReader.ReadInt32(74020) Then InstanceHolder1142.Invoke(InstanceHolder0192.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74024)) Else InstanceHolder50.Invoke(InstanceHolder0192.Invoke(My.Forms.ItemListForm), .VL)
                InstanceHolder50.Invoke(DiffusorNumberRef.Invoke(My.Forms.ItemListForm), SingletonHolder133.Execute(.Dif_Nr))
                InstanceHolder50.Invoke(DiffuserZetaField.Invoke(My.Forms.ItemListForm), DecimalToText.Execute(.Zeta_Dif))
                SingletonHolder1262.Invoke(Jib.Invoke(My.Forms.ItemListForm), .Diffusor)
                ' Both sides are masked with &HFFFFFFFFL, so the comparison treats them as
                ' unsigned 32-bit numbers. For example, a difference of -1 becomes 4294967295 and
                ' a difference of 3 stays 3. A negative difference therefore compares as larger
                ' than any small positive limit, and the checkbox is ticked.
                SingletonHolder1262.Invoke(InstanceHolder092.Invoke(My.Forms.ItemListForm), ((PayloadReader.ReadInt32(74028) - .Zsch) And &HFFFFFFFFL) > (PayloadReader.ReadInt32(74032) And &HFFFFFFFFL))
                ' Each test reads the control's integer through Sentinel023 and, on a match with a
                ' stored value, writes a stored replacement through InstanceHolder1142. An
                ' exception here is caught and dropped, which skips the remaining tests but still
                ' lets the Temp1 and Temp2 writes after End Try run.
                Try
                    If Sentinel023.Invoke(SentinelHolder103.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74036) Then InstanceHolder1142.Invoke(SentinelHolder103.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74040))
                    If Sentinel023.Invoke(Iris2.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74044) Then InstanceHolder1142.Invoke(Iris2.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74048))
                    ' The state of Sentinel1444 is only tested when its item collection holds more
                    ' entries than a stored count.
                    If InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel1444.Invoke(My.Forms.ItemListForm))) > PayloadReader.ReadInt32(74052) Then If Sentinel023.Invoke(Sentinel1444.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74056) Then InstanceHolder1142.Invoke(Sentinel1444.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74060))
                    If Sentinel023.Invoke(InstanceHolder047.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74064) Then InstanceHolder1142.Invoke(InstanceHolder047.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74068))
                    If Sentinel023.Invoke(SingletonHolder0792.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74072) Then InstanceHolder1142.Invoke(SingletonHolder0792.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74076))
                    If Sentinel023.Invoke(JasperAnchor.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74080) Then InstanceHolder1142.Invoke(JasperAnchor.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74084))
                    If Sentinel023.Invoke(InstanceHolder0032.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74088) Then InstanceHolder1142.Invoke(InstanceHolder0032.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74092))
                    If Sentinel023.Invoke(InstanceHolder242.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74096) Then InstanceHolder1142.Invoke(InstanceHolder242.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74100))
                    If Sentinel023.Invoke(Sentinel1102.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74104) Then InstanceHolder1142.Invoke(Sentinel1102.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74108))
                    If Sentinel023.Invoke(Orchid2.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74112) Then InstanceHolder1142.Invoke(Orchid2.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74116))
                    If Sentinel023.Invoke(Mire.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74120) Then InstanceHolder1142.Invoke(Mire.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(74124))
                    If Sentinel023.Invoke(Wainscot.Invoke(My.Forms.ItemListForm)) = PayloadReader.ReadInt32(74128) Then
                        ' The upper bound is the item count of Wainscot minus a stored offset. If
                        ' that count is zero or small, the bound can fall below the start, and
                        ' then the loop body does not run.
                        Dim lastIndex As Integer = InstanceHolder262.Invoke(Sentinel0372.Invoke(Wainscot.Invoke(My.Forms.ItemListForm))) - PayloadReader.ReadInt32(74132)
                        For index As Integer = PayloadReader.ReadInt32(74136) To lastIndex Step PayloadReader.ReadInt32(74148)
                            ' Each item's text is searched for a resource string, using a
                            ' CompareMethod read from storage. Every hit calls InstanceHolder1142
                            ' with its index, so only the last matching index the loop visits
                            ' stays in effect.
                            If TextPositionFinder.Execute(SentinelHolder081.Execute(CedarLedger.Invoke(Sentinel1294.Invoke(Sentinel0372.Invoke(Wainscot.Invoke(My.Forms.ItemListForm)), index))), TextResources.GetString(43161), CType(PayloadReader.ReadInt32(74140), CompareMethod)) > PayloadReader.ReadInt32(74144) Then InstanceHolder1142.Invoke(Wainscot.Invoke(My.Forms.ItemListForm), index)
                        Next
                    End If
                Catch ex As Exception
                End Try
                ' Temp1 and Temp2 are written after the Try block, so they are filled even when
                ' one of the guarded updates throws.
                SingletonHolder1262.Invoke(Temp1Ref.Invoke(My.Forms.ItemListForm), .Temp1)
                SingletonHolder1262.Invoke(InstanceHolder087.Invoke(My.Forms.ItemListForm), .Temp2)
            End With
        End Sub

    End Module
End Namespace
