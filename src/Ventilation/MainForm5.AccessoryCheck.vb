' Checks the accessory controls on this form against values stored in one entry of
' MainForm2.CadListItems, and marks the controls that fail a rule. The entry's Zubehor_Fehler is
' preset first. Each control returned by Sentinel0872 for this form is then filtered, reset
' through Hub.Invoke, given an index WertNo, and run through a chain of comparisons against that
' entry's .Z_Prop values. The first matching branch may set the control's state again and write
' Zubehor_Fehler. Every bound, index, offset and flag is read from PayloadReader at a fixed
' offset, so a rule changes only when the value stored there changes.
Namespace Ventilation
    Partial Friend Class MainForm5
        Inherits Form

        ''' <summary>
        ''' Takes no parameters and returns nothing; its only effects are the control states set
        ''' through Hub.Invoke and the entry's Zubehor_Fehler.
        ''' </summary>
        Public Sub CheckAccessoryErrors()
            ' Reassigned for each control that passes the filter, so no value carries over from
            ' one loop pass to the next.
            Dim WertNo As Integer

            '** voreinstellen, daas kein Wert gefunden wurde
            With My.Forms.MainForm2.CadListItems(PayloadReader.ReadInt32(63804))
                ' Preset before the loop and written again only inside the flagging branches, so
                ' after the loop it keeps this value unless some branch wrote it.
                .Zubehor_Fehler = PayloadReader.ReadInt32(63808)
                For Each item As Control In Sentinel0872.Apply(Me)
                    ' A control is checked only when SingletonHolder0102 returns the read integer
                    ' for the value derived from it through Sentinel0414 and Jigsaw together with
                    ' text resource 28348; all other controls are left untouched.
                    If SingletonHolder0102.Apply(Jigsaw.Apply(Sentinel0414.Invoke(item), PayloadReader.ReadInt32(63812)), TextResources.GetResource(28348), CBool(PayloadReader.ReadInt32(63816))) = PayloadReader.ReadInt32(63820) Then

                        '=== Min - Abmessung ========================================================

                        Hub.Invoke(item, CBool(PayloadReader.ReadInt32(63824)))

                        ' The result is the second index for every .Z_Prop lookup below, and some
                        ' lookups shift it down by a read offset.
                        WertNo = SelfHolder135.Apply(ControlAccessor.Invoke(item))

                        ' A control whose WertNo does not exceed this read bound gets only the
                        ' reset above.
                        If WertNo > PayloadReader.ReadInt32(63828) Then
                            ' Gates the whole chain: the branches run only when
                            ' SingletonHolder0102, given the .Z_Prop value at WertNo and text
                            ' resource 561, returns something other than the read integer.
                            If SingletonHolder0102.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63832), WertNo), TextResources.GetResource(561), CBool(PayloadReader.ReadInt32(63836))) <> PayloadReader.ReadInt32(63840) Then 'Min
                                ' Only the first branch of this ElseIf chain whose condition holds
                                ' runs, so the order of the checks decides which rule applies to a
                                ' given WertNo. VB And does not short-circuit, so all three
                                ' lookups run even when the first comparison already fails.
                                If InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63844), WertNo)) = PayloadReader.ReadDouble(63848) And InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63856), WertNo)) = PayloadReader.ReadDouble(63860) And InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63868), WertNo)) = PayloadReader.ReadDouble(63872) Then

                                    Hub.Invoke(item, CBool(PayloadReader.ReadInt32(63880)))       '.Visible: Max - Wert zu Klein
                                    .Zubehor_Fehler = PayloadReader.ReadInt32(63884)             'es wurde ein Fehler gemeldet

                                    '=== Max - Abmessung ========================================================

                                ElseIf WertNo = PayloadReader.ReadInt32(63888) And .GrosseDN2 <> PayloadReader.ReadInt32(63892) Then
                                    ' If(...,1,0) turns the equality into 0 or 1 before comparing
                                    ' it with the read integer, so the stored value decides
                                    ' whether a match or a mismatch marks the control.
                                    If If(.GrosseDN2 = InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63896), WertNo)), 1, 0) = PayloadReader.ReadInt32(63900) Then
                                        Hub.Invoke(item, CBool(PayloadReader.ReadInt32(63904)))       '.Visible: Max - Wert zu Klein
                                        .Zubehor_Fehler = PayloadReader.ReadInt32(63908)             'es wurde ein Fehler gemeldet
                                    End If
                                ElseIf WertNo = PayloadReader.ReadInt32(63912) And .GrosseDN1 <> PayloadReader.ReadInt32(63916) Then
                                    ' The same test applied to GrosseDN1. It is reached only when
                                    ' WertNo equals a different read value and the GrosseDN2
                                    ' branch did not apply.
                                    If If(.GrosseDN1 = InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63920), WertNo)), 1, 0) = PayloadReader.ReadInt32(63924) Then
                                        Hub.Invoke(item, CBool(PayloadReader.ReadInt32(63928)))       '.Visible: Max - Wert zu Klein
                                        .Zubehor_Fehler = PayloadReader.ReadInt32(63932)             'es wurde ein Fehler gemeldet
                                    End If

                                    '=== DN - Abmessung ========================================================

                                ElseIf WertNo < PayloadReader.ReadInt32(63936) And If(InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63940), WertNo - PayloadReader.ReadInt32(63944))) = PayloadReader.ReadDouble(63948), 1, 0) = PayloadReader.ReadInt32(63956) Then
                                    ' The condition above looks up the entry at WertNo minus a
                                    ' read offset. Because And evaluates both sides, that lookup
                                    ' runs even when WertNo fails its bound. Here the shifted and
                                    ' the current entry are passed to SingletonHolder0102
                                    ' together.
                                    If SingletonHolder0102.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63960), WertNo - PayloadReader.ReadInt32(63964)), HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63968), WertNo), CBool(PayloadReader.ReadInt32(63972))) <> PayloadReader.ReadInt32(63976) Then '* Min
                                        Hub.Invoke(item, CBool(PayloadReader.ReadInt32(63980)))     'Visble -> True
                                        .Zubehor_Fehler = PayloadReader.ReadInt32(63984)              'es wurde ein Fehler gemeldet
                                    End If
                                ElseIf WertNo > PayloadReader.ReadInt32(63988) And If(InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(63992), WertNo - PayloadReader.ReadInt32(63996))) = PayloadReader.ReadDouble(64000), 1, 0) = PayloadReader.ReadInt32(64008) Then
                                    ' Mirrors the branch above with its own bound and offsets, and
                                    ' runs only after every earlier branch has failed.
                                    If SingletonHolder0102.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64012), WertNo - PayloadReader.ReadInt32(64016)), HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64020), WertNo), CBool(PayloadReader.ReadInt32(64024))) <> PayloadReader.ReadInt32(64028) Then '* Min
                                        Hub.Invoke(item, CBool(PayloadReader.ReadInt32(64032)))     'Visble -> True
                                        .Zubehor_Fehler = PayloadReader.ReadInt32(64036)        'es wurde ein Fehler gemeldet
                                    End If

                                ElseIf WertNo = PayloadReader.ReadInt32(64040) And .GrosseDN2 = PayloadReader.ReadInt32(64044) Then
                                    ' Or does not short-circuit, so both the GrosseB and GrosseH
                                    ' comparisons always run. Either one meeting its read integer
                                    ' marks the control.
                                    If If(.GrosseB = InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64048), WertNo)), 1, 0) = PayloadReader.ReadInt32(64052) _
                                        Or If(.GrosseH = InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64056), WertNo)), 1, 0) = PayloadReader.ReadInt32(64060) Then
                                        Hub.Invoke(item, CBool(PayloadReader.ReadInt32(64064)))        'Visble -> True
                                        .Zubehor_Fehler = PayloadReader.ReadInt32(64068)        'es wurde ein Fehler gemeldet
                                    End If

                                ElseIf WertNo < PayloadReader.ReadInt32(64072) And InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64076), WertNo - PayloadReader.ReadInt32(64080))) = PayloadReader.ReadDouble(64084) Then
                                    ' Compares the .Z_Prop value at WertNo minus the offset with
                                    ' the one at WertNo twice, using separate read indexes. Either
                                    ' comparison meeting its read integer marks the control.
                                    If If(InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64092), WertNo - PayloadReader.ReadInt32(64096))) = InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64100), WertNo)), 1, 0) = PayloadReader.ReadInt32(64104) _
                                        Or If(InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64108), WertNo - PayloadReader.ReadInt32(64112))) = InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64116), WertNo)), 1, 0) = PayloadReader.ReadInt32(64120) Then
                                        Hub.Invoke(item, CBool(PayloadReader.ReadInt32(64124)))       '.Visible: Max - Wert zu Klein
                                        .Zubehor_Fehler = PayloadReader.ReadInt32(64128)            'es wurde ein Fehler gemeldet
                                    End If
                                ElseIf WertNo > PayloadReader.ReadInt32(64132) And InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64136), WertNo - PayloadReader.ReadInt32(64140))) = PayloadReader.ReadDouble(64144) Then
                                    ' The same comparison as the previous branch, reached only
                                    ' when its own bound and stored double match and all earlier
                                    ' branches have failed.
                                    If If(InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64152), WertNo - PayloadReader.ReadInt32(64156))) = InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64160), WertNo)), 1, 0) = PayloadReader.ReadInt32(64164) _
                                        Or If(InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64168), WertNo - PayloadReader.ReadInt32(64172))) = InstanceHolder1292.Apply(HandleSlot065.Apply(.Z_Prop, PayloadReader.ReadInt32(64176), WertNo)), 1, 0) = PayloadReader.ReadInt32(64180) Then
                                        Hub.Invoke(item, CBool(PayloadReader.ReadInt32(64184)))       '.Visible: Max - Wert zu Klein
                                        ' A control that reaches no marking branch leaves
                                        ' Zubehor_Fehler as preset, or as an earlier control's
                                        ' branch last wrote it.
                                        .Zubehor_Fehler = PayloadReader.ReadInt32(64188)            'es wurde ein Fehler gemeldet
                                    End If

                                End If
                            End If
                        End If
                    End If
                Next
            End With
        End Sub

    End Class
End Namespace
