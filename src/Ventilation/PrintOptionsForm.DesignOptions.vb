' Configures controls of the print options form from the active fan's Vorgabe data.
' UpdateFieldStates reads AppState.ActiveFan.Vorgabe once into a local and derives one flag from
' its BAUFORM, Rechenart, MBGmin/MBGmax and MBauform fields. It hands that flag to Hub for the
' FormAccessor control. When two checks on the Sentinel0922 control pass, it then sets flags on
' three controls from the ATEX, FEPA and Blocklager settings, fills two lists and passes the AKZ1
' and AKZ2 values to them. Both click handlers route only to UpdateSaveEnabled.
Namespace Ventilation
    Partial Class PrintOptionsForm
        Inherits Form

#Region " Vorbereiten Ausgabe "
        ''' <summary>
        ''' Reads the current Vorgabe on each call, so calling it again after the fan's data changes
        ''' recomputes every setting below from scratch.
        ''' </summary>
        Private Sub UpdateFieldStates()
            Dim V As RVent2.obj_VorgabeListe = AppState.ActiveFan.Vorgabe
            ' This starting value never reaches Hub, because each of the three branches below
            ' assigns isEnabled.
            Dim isEnabled As Boolean = PayloadReader.ReadInt32(16044) <> 0
            ' The parentheses group all eleven BAUFORM comparisons, so the two And checks apply to
            ' whichever one matches. Because VB's Or and And do not short-circuit, every Execute
            ' and ReadInt32 call in the condition runs even after a match is found.
            If (SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(3234), PayloadReader.ReadInt32(16048) <> 0) = PayloadReader.ReadInt32(16052) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(3241), PayloadReader.ReadInt32(16056) <> 0) = PayloadReader.ReadInt32(16060) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(3248), PayloadReader.ReadInt32(16064) <> 0) = PayloadReader.ReadInt32(16068) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(3269), PayloadReader.ReadInt32(16072) <> 0) = PayloadReader.ReadInt32(16076) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(16080) <> 0) = PayloadReader.ReadInt32(16084) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(3276), PayloadReader.ReadInt32(16088) <> 0) = PayloadReader.ReadInt32(16092) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(10242), PayloadReader.ReadInt32(16096) <> 0) = PayloadReader.ReadInt32(16100) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(10249), PayloadReader.ReadInt32(16104) <> 0) = PayloadReader.ReadInt32(16108) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(10256), PayloadReader.ReadInt32(16112) <> 0) = PayloadReader.ReadInt32(16116) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(10263), PayloadReader.ReadInt32(16120) <> 0) = PayloadReader.ReadInt32(16124) Or _
                SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(6440), PayloadReader.ReadInt32(16128) <> 0) = PayloadReader.ReadInt32(16132)) _
               And SelfHolder064.Invoke(FormAccessor.Invoke(Me)) And _
               AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Sel Then
                ' A matching BAUFORM wins over the range test below, even when the Rechenart and
                ' MBG fields would also pass.
                isEnabled = PayloadReader.ReadInt32(16136) <> 0
            ElseIf (V.Rechenart > PayloadReader.ReadInt32(16140)) And _
               (V.MBGmin > PayloadReader.ReadInt32(16144)) And (V.MBGmax > V.MBGmin) And SingletonHolder0102.Execute(V.MBauform, "", PayloadReader.ReadInt32(16148) <> 0) <> PayloadReader.ReadInt32(16152) And _
               SelfHolder064.Invoke(FormAccessor.Invoke(Me)) And AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Sel Then
                ' This branch also needs the same SelfHolder064 and BP selection checks as the
                ' first, so failing either of them always lands in Else.
                isEnabled = PayloadReader.ReadInt32(16156) <> 0
            Else
                isEnabled = PayloadReader.ReadInt32(16160) <> 0
            End If
            ' The flag goes to the same FormAccessor control whose SelfHolder064 result gated the
            ' first two branches.
            Hub.Invoke(FormAccessor.Invoke(Me), isEnabled)

            ' Nothing below runs unless both checks on the Sentinel0922 control hold. In that case
            ' the three controls, the two lists and the AKZ values are all left untouched.
            If SelfHolder064.Invoke(Sentinel0922.Invoke(Me)) And InstanceHolder0712.Invoke(Sentinel0922.Invoke(Me)) Then
                ' The two BAUFORM comparisons are grouped, so the Blocklager test applies to both.
                ' Neither comparison alone can reach the two checks
                ' below.
                If (SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(16164) <> 0) = PayloadReader.ReadInt32(16168) Or _
                   SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(3269), PayloadReader.ReadInt32(16172) <> 0) = PayloadReader.ReadInt32(16176)) _
                   And V.Ausführung.Blocklager = PayloadReader.ReadInt32(16180) Then
                    ' These ControlChecker calls run before the unconditional SingletonHolder1262
                    ' calls further down on the same two controls.
                    ControlChecker.Invoke(SentinelHolder071.Invoke(Me), PayloadReader.ReadInt32(16184) <> 0)
                    ControlChecker.Invoke(SingletonHolder118.Invoke(Me), PayloadReader.ReadInt32(16188) <> 0)
                End If

                If SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(16192) <> 0) = PayloadReader.ReadInt32(16196) Or _
                   SingletonHolder0102.Execute(V.BAUFORM, TextResources.GetResource(3269), PayloadReader.ReadInt32(16200) <> 0) = PayloadReader.ReadInt32(16204) Then
                    ' The nesting means the ATEX test is reached only for the two BAUFORM values
                    ' checked just above.
                    If V.Ausführung.ATEX = PayloadReader.ReadInt32(16208) Then
                        ControlChecker.Invoke(InstanceHolder057.Invoke(Me), PayloadReader.ReadInt32(16212) <> 0)
                    End If
                End If

                ' Each of the three controls gets a SingletonHolder1262 call on every pass. Only
                ' the ReadInt32 offset for the flag differs between the branches.
                If V.Ausführung.ATEX = PayloadReader.ReadInt32(16216) Then
                    SingletonHolder1262.Invoke(SentinelHolder071.Invoke(Me), PayloadReader.ReadInt32(16220) <> 0)
                Else
                    SingletonHolder1262.Invoke(SentinelHolder071.Invoke(Me), PayloadReader.ReadInt32(16224) <> 0)
                End If
                If V.Ausführung.FEPA = PayloadReader.ReadInt32(16228) Then
                    SingletonHolder1262.Invoke(SingletonHolder118.Invoke(Me), PayloadReader.ReadInt32(16232) <> 0)
                Else
                    SingletonHolder1262.Invoke(SingletonHolder118.Invoke(Me), PayloadReader.ReadInt32(16236) <> 0)
                End If
                If V.Ausführung.Blocklager = PayloadReader.ReadInt32(16240) Then
                    SingletonHolder1262.Invoke(InstanceHolder057.Invoke(Me), PayloadReader.ReadInt32(16244) <> 0)
                Else
                    SingletonHolder1262.Invoke(InstanceHolder057.Invoke(Me), PayloadReader.ReadInt32(16248) <> 0)
                End If
                ' For each list, InstanceHolder0832 is applied to its Sentinel0372 target before
                ' any item is added, and the resource strings are then added in the order shown.
                InstanceHolder0832.Invoke(Sentinel0372.Invoke(InstanceHolder068.Invoke(Me)))
                ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder068.Invoke(Me)), TextResources.GetResource(10270))
                ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder068.Invoke(Me)), TextResources.GetResource(10283))
                ' FormRefresher runs on the first control only after both of its items are in
                ' place.
                FormRefresher.Invoke(InstanceHolder068.Invoke(Me))

                InstanceHolder0832.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)))
                ' Here BAUFORM is first passed through Sentinel053 with an offset value before
                ' comparison, unlike the direct BAUFORM tests above.
                If SingletonHolder0102.Execute(Sentinel053.Execute(V.BAUFORM, PayloadReader.ReadInt32(16252)), TextResources.GetResource(10296), PayloadReader.ReadInt32(16256) <> 0) = PayloadReader.ReadInt32(16260) Or _
                   SingletonHolder0102.Execute(Sentinel053.Execute(V.BAUFORM, PayloadReader.ReadInt32(16264)), TextResources.GetResource(7453), PayloadReader.ReadInt32(16268) <> 0) = PayloadReader.ReadInt32(16272) Or _
                   SingletonHolder0102.Execute(Sentinel053.Execute(V.BAUFORM, PayloadReader.ReadInt32(16276)), TextResources.GetResource(3311), PayloadReader.ReadInt32(16280) <> 0) = PayloadReader.ReadInt32(16284) Then
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10299))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10312))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10327))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10342))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10357))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10372))
                Else
                    ' Both alternatives add six entries and start with resource 10299. Only the
                    ' following five differ, so the first position holds the same text either way.
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10299))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10387))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10402))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10417))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10432))
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0422.Invoke(Me)), TextResources.GetResource(10447))

                End If
                ' Runs after the list is filled. AKZ1 is paired with the InstanceHolder068 control
                ' and AKZ2 with the SingletonHolder0422 control, matching the lists built above.
                If SingletonHolder0102.Execute(V.Ausführung.AKZ1, "", PayloadReader.ReadInt32(16288) <> 0) <> PayloadReader.ReadInt32(16292) Then
                    InstanceHolder50.Invoke(InstanceHolder068.Invoke(Me), V.Ausführung.AKZ1)
                End If
                If SingletonHolder0102.Execute(V.Ausführung.AKZ2, "", PayloadReader.ReadInt32(16296) <> 0) <> PayloadReader.ReadInt32(16300) Then
                    InstanceHolder50.Invoke(SingletonHolder0422.Invoke(Me), V.Ausführung.AKZ2)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Calls only UpdateSaveEnabled, so a click does not rerun UpdateFieldStates.
        ''' </summary>
        Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs)
            UpdateSaveEnabled()
        End Sub
        ''' <summary>
        ''' Identical to OnRefreshClick. Any change to one should be checked against the other.
        ''' </summary>
        Private Sub OnRecalculateClick(ByVal sender As Object, ByVal e As System.EventArgs)
            UpdateSaveEnabled()
        End Sub

#End Region
    End Class
End Namespace
