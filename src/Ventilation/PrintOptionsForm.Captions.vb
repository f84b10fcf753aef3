' Fills the form's controls and its title with caption strings from AppState.Settings.capt. Every
' caption index, and every bound, offset and flag the code uses, comes from
' PayloadReader.ReadInt32 at a fixed offset. Most controls get a single caption. Some get a
' caption joined by a FormatText call with a TextResources string, and the title also takes the
' active fan's TYP value. A closing loop walks a numbered range and sets the text of child
' controls of one container whose names match built patterns.
Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each statement fetches one control through its own GetControl(Me) accessor, then passes that
    ''' control and the text to a setter. No result is returned, and the statements do not depend on
    ''' one another's output.
    ''' </summary>
    Private Sub ApplyLocalizedCaptions()
        ' A With block evaluates AppState.Settings once, so every .capt lookup below reads from
        ' that same instance.
        With AppState.Settings
            ' The index into .capt is the value PayloadReader.ReadInt32 returns for a fixed
            ' offset. The offsets rise by four from one statement to the next, in the order the
            ' statements run.
            Velvet.SetContent(Sentinel058.GetControl(Me), .capt(PayloadReader.ReadInt32(20300)))
            Velvet.SetContent(Sentinel1423.GetControl(Me), .capt(PayloadReader.ReadInt32(20304)))
            ' In this group the caption is the first FormatText argument and the TextResources
            ' string is the second. The group starting at Sentinel0343 passes them in the opposite
            ' order.
            Velvet.SetContent(SelfHolder130.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(20308)), TextResources.GetResource(11368)))
            Velvet.SetContent(ControlProxy01.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(20312)), TextResources.GetResource(11373)))
            Velvet.SetContent(Sentinel055.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(20316)), TextResources.GetResource(11378)))
            Velvet.SetContent(ControlProxy02.GetControl(Me), .capt(PayloadReader.ReadInt32(20320)))
            Velvet.SetContent(Sentinel0952.GetControl(Me), .capt(PayloadReader.ReadInt32(20324)))
            Velvet.SetContent(SingletonHolder024.GetControl(Me), .capt(PayloadReader.ReadInt32(20328)))
            Velvet.SetContent(HandleSlot043.GetControl(Me), .capt(PayloadReader.ReadInt32(20332)))
            Velvet.SetContent(SelfHolder002.GetControl(Me), .capt(PayloadReader.ReadInt32(20336)))
            Velvet.SetContent(Dusk.GetControl(Me), .capt(PayloadReader.ReadInt32(20340)))
            Velvet.SetContent(Lichen.GetControl(Me), .capt(PayloadReader.ReadInt32(20344)))
            Velvet.SetContent(ControlProxy03.GetControl(Me), .capt(PayloadReader.ReadInt32(20348)))
            Velvet.SetContent(NectarRelay.GetControl(Me), .capt(PayloadReader.ReadInt32(20352)))
            Velvet.SetContent(ControlProxy04.GetControl(Me), .capt(PayloadReader.ReadInt32(20356)))
            Velvet.SetContent(Sentinel0433.GetControl(Me), .capt(PayloadReader.ReadInt32(20360)))
            Velvet.SetContent(ControlProxy05.GetControl(Me), .capt(PayloadReader.ReadInt32(20364)))
            Velvet.SetContent(SingletonHolder095.GetControl(Me), .capt(PayloadReader.ReadInt32(20368)))
            Velvet.SetContent(ControlProxy06.GetControl(Me), .capt(PayloadReader.ReadInt32(20372)))
            Velvet.SetContent(Hyacinth.GetControl(Me), .capt(PayloadReader.ReadInt32(20376)))
            Velvet.SetContent(ControlProxy07.GetControl(Me), .capt(PayloadReader.ReadInt32(20380)))
            Velvet.SetContent(SingletonHolder0502.GetControl(Me), .capt(PayloadReader.ReadInt32(20384)))
            Velvet.SetContent(InstanceHolder006.GetControl(Me), .capt(PayloadReader.ReadInt32(20388)))
            Velvet.SetContent(ControlProxy08.GetControl(Me), .capt(PayloadReader.ReadInt32(20392)))
            Velvet.SetContent(SingletonHolder1082.GetControl(Me), .capt(PayloadReader.ReadInt32(20396)))
            Velvet.SetContent(SingletonHolder1502.GetControl(Me), .capt(PayloadReader.ReadInt32(20400)))
            Velvet.SetContent(SingletonHolder114.GetControl(Me), .capt(PayloadReader.ReadInt32(20404)))
            Velvet.SetContent(Sentinel1492.GetControl(Me), .capt(PayloadReader.ReadInt32(20408)))
            Velvet.SetContent(Sentinel0824.GetControl(Me), .capt(PayloadReader.ReadInt32(20412)))
            Velvet.SetContent(Mosaic.GetControl(Me), .capt(PayloadReader.ReadInt32(20416)))
            Velvet.SetContent(ControlFlags.GetControl(Me), .capt(PayloadReader.ReadInt32(20420)))
            Velvet.SetContent(HandleSlot105.GetControl(Me), .capt(PayloadReader.ReadInt32(20424)))
            ' The TextResources string comes first and the caption second, which is the reverse of
            ' the SelfHolder130 group. Swapping the two arguments changes the composed text.
            Velvet.SetContent(Sentinel0343.GetControl(Me), SelfHolder110.FormatText(TextResources.GetResource(11383), .capt(PayloadReader.ReadInt32(20428))))
            Velvet.SetContent(MapleLantern.GetControl(Me), SelfHolder110.FormatText(TextResources.GetResource(11390), .capt(PayloadReader.ReadInt32(20432))))
            Velvet.SetContent(SingletonHolder0332.GetControl(Me), SelfHolder110.FormatText(TextResources.GetResource(11397), .capt(PayloadReader.ReadInt32(20436))))
            Velvet.SetContent(Thyme.GetControl(Me), SelfHolder110.FormatText(TextResources.GetResource(11404), .capt(PayloadReader.ReadInt32(20440))))
            Velvet.SetContent(Sentinel0794.GetControl(Me), SelfHolder110.FormatText(TextResources.GetResource(11411), .capt(PayloadReader.ReadInt32(20444))))
            Velvet.SetContent(FormPartSeven.GetControl(Me), SelfHolder110.FormatText(TextResources.GetResource(11418), .capt(PayloadReader.ReadInt32(20448))))
            ' From here on, the setter changes from line to line among Velvet.SetContent,
            ' TextSetter.SetText and Sentinel082.SetText. When moving or editing a line, keep each
            ' control paired with the setter it uses here.
            TextSetter.SetText(Sentinel054.GetControl(Me), .capt(PayloadReader.ReadInt32(20452)))
            Velvet.SetContent(Flint.GetControl(Me), .capt(PayloadReader.ReadInt32(20456)))
            TextSetter.SetText(InstanceHolder492.GetControl(Me), .capt(PayloadReader.ReadInt32(20460)))
            Sentinel082.SetText(SentinelHolder095.GetControl(Me), .capt(PayloadReader.ReadInt32(20464)))
            Sentinel082.SetText(Beacon2.GetControl(Me), .capt(PayloadReader.ReadInt32(20468)))
            Sentinel082.SetText(HandleSlot060.GetControl(Me), .capt(PayloadReader.ReadInt32(20472)))
            Sentinel082.SetText(Clover.GetControl(Me), .capt(PayloadReader.ReadInt32(20476)))
            ' The form's own text is built from a caption, resource 1224 and
            ' AppState.ActiveFan.Vorgabe.TYP. ActiveFan and its Vorgabe must both be set when this
            ' runs, because member access on Nothing throws NullReferenceException.
            LumenToken.SetFormText(Me, HandleSlot012.FormatText(.capt(PayloadReader.ReadInt32(20480)), TextResources.GetResource(1224), AppState.ActiveFan.Vorgabe.TYP))
            Velvet.SetContent(DriftTide.GetControl(Me), .capt(PayloadReader.ReadInt32(20484)))
            Velvet.SetContent(SentinelHolder071.GetControl(Me), .capt(PayloadReader.ReadInt32(20488)))
            Velvet.SetContent(SingletonHolder118.GetControl(Me), .capt(PayloadReader.ReadInt32(20492)))
            Velvet.SetContent(InstanceHolder057.GetControl(Me), .capt(PayloadReader.ReadInt32(20496)))
            TextSetter.SetText(SentinelHolder026.GetControl(Me), .capt(PayloadReader.ReadInt32(20500)))
            TextSetter.SetText(InstanceHolder1072.GetControl(Me), .capt(PayloadReader.ReadInt32(20504)))
            TextSetter.SetText(Sentinel1124.GetControl(Me), .capt(PayloadReader.ReadInt32(20508)))
            TextSetter.SetText(Sentinel1112.GetControl(Me), .capt(PayloadReader.ReadInt32(20512)))
            TextSetter.SetText(ControlProxy09.GetControl(Me), .capt(PayloadReader.ReadInt32(20516)))
            TextSetter.SetText(Sentinel110.GetControl(Me), .capt(PayloadReader.ReadInt32(20520)))
            TextSetter.SetText(SelfHolder043.GetControl(Me), .capt(PayloadReader.ReadInt32(20524)))
            TextSetter.SetText(SingletonHolder110.GetControl(Me), .capt(PayloadReader.ReadInt32(20528)))
            TextSetter.SetText(ControlProxy10.GetControl(Me), .capt(PayloadReader.ReadInt32(20532)))
            TextSetter.SetText(Ferrule.GetControl(Me), .capt(PayloadReader.ReadInt32(20536)))
            TextSetter.SetText(Parapet.GetControl(Me), .capt(PayloadReader.ReadInt32(20540)))
            TextSetter.SetText(SingletonHolder005.GetControl(Me), .capt(PayloadReader.ReadInt32(20544)))
            Velvet.SetContent(Sentinel1194.GetControl(Me), .capt(PayloadReader.ReadInt32(20548)))
            TextSetter.SetText(InstanceHolder1242.GetControl(Me), .capt(PayloadReader.ReadInt32(20552)))
            ' This FormatText call takes four parts: a caption, resource 6188, a second caption,
            ' and AppState.MaxPointIndex formatted by ReferenceReader.FormatText. The label text
            ' therefore changes with the current maximum point index.
            TextSetter.SetText(SingletonHolder080.GetControl(Me), HandleSlot133.FormatText(.capt(PayloadReader.ReadInt32(20556)), TextResources.GetResource(6188), .capt(PayloadReader.ReadInt32(20560)), ReferenceReader.FormatText(AppState.MaxPointIndex)))
            TextSetter.SetText(InstanceHolder1362.GetControl(Me), .capt(PayloadReader.ReadInt32(20564)))
            ' The text is composed from two captions, with resource 3905 between them in the
            ' argument list.
            TextSetter.SetText(SingletonHolder0212.GetControl(Me), HandleSlot012.FormatText(.capt(PayloadReader.ReadInt32(20568)), TextResources.GetResource(3905), .capt(PayloadReader.ReadInt32(20572))))
            TextSetter.SetText(SentinelHolder127.GetControl(Me), .capt(PayloadReader.ReadInt32(20576)))
            TextSetter.SetText(ControlProxy11.GetControl(Me), .capt(PayloadReader.ReadInt32(20580)))
            TextSetter.SetText(SingletonHolder0912.GetControl(Me), .capt(PayloadReader.ReadInt32(20584)))
            TextSetter.SetText(KelpMarker.GetControl(Me), .capt(PayloadReader.ReadInt32(20588)))
            TextSetter.SetText(ControlProxy12.GetControl(Me), .capt(PayloadReader.ReadInt32(20592)))
            TextSetter.SetText(InstanceHolder075.GetControl(Me), .capt(PayloadReader.ReadInt32(20596)))
            TextSetter.SetText(Fir2.GetControl(Me), .capt(PayloadReader.ReadInt32(20600)))
            TextSetter.SetText(ControlProxy13.GetControl(Me), .capt(PayloadReader.ReadInt32(20604)))
            TextSetter.SetText(Fell.GetControl(Me), .capt(PayloadReader.ReadInt32(20608)))
            TextSetter.SetText(SingletonHolder1202.GetControl(Me), .capt(PayloadReader.ReadInt32(20612)))
            TextSetter.SetText(ControlProxy14.GetControl(Me), .capt(PayloadReader.ReadInt32(20616)))
            TextSetter.SetText(SingletonHolder0222.GetControl(Me), .capt(PayloadReader.ReadInt32(20620)))
            TextSetter.SetText(Sentinel0073.GetControl(Me), .capt(PayloadReader.ReadInt32(20624)))
            TextSetter.SetText(ControlProxy15.GetControl(Me), .capt(PayloadReader.ReadInt32(20628)))
            TextSetter.SetText(KelpBeacon.GetControl(Me), .capt(PayloadReader.ReadInt32(20632)))
            TextSetter.SetText(SentinelHolder026.GetControl(Me), .capt(PayloadReader.ReadInt32(20636)))
            TextSetter.SetText(ControlProxy16.GetControl(Me), .capt(PayloadReader.ReadInt32(20640)))
            ' Resource ids 11368, 11373 and 11378 are also used for SelfHolder130, ControlProxy01
            ' and Sentinel055. Those controls and these three combine their captions with the same
            ' resource strings.
            TextSetter.SetText(JasperBeacon.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(20644)), TextResources.GetResource(11368)))
            TextSetter.SetText(SentinelHolder106.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(20648)), TextResources.GetResource(11373)))
            TextSetter.SetText(Sentinel1042.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(20652)), TextResources.GetResource(11378)))
            TextSetter.SetText(Cobalt.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(20656)), TextResources.GetResource(11425)))
            TextSetter.SetText(Sentinel0053.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(20660)), TextResources.GetResource(11430)))
            TextSetter.SetText(Cinder.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(20664)), TextResources.GetResource(11435)))
            Velvet.SetContent(InstanceHolder098.GetControl(Me), .capt(PayloadReader.ReadInt32(20668)))
            Velvet.SetContent(SingletonHolder115.GetControl(Me), .capt(PayloadReader.ReadInt32(20672)))
            ' The loop counter starts at a value read from the payload. The end bound and the step
            ' are also read from the payload, and both are read again on every pass.
            Dim i As Integer = PayloadReader.ReadInt32(20676)
            ' Do ... Loop While tests the condition only after the body has run. The body
            ' therefore runs once even if the start value is already past the end bound.
            Do
                Dim Ergebnis As String
                ' Below the threshold read at offset 20680, resource 561 is joined in front of the
                ' formatted counter. From the threshold upward, the formatted counter is used on
                ' its own. The result, Ergebnis, is the variable part of every name pattern tested
                ' in this pass.
                If (i < PayloadReader.ReadInt32(20680)) Then
                    Ergebnis = SelfHolder110.FormatText(TextResources.GetResource(561), TextFormatter.FormatText(SingletonHolder133.FormatText(i)))
                Else
                    Ergebnis = TextFormatter.FormatText(SingletonHolder133.FormatText(i))
                End If
                ' The inner loop visits each control that Sentinel0872.GetControls returns for the
                ' InstanceHolder081 container. It tests each control's name, taken through
                ' Sentinel0414.GetName, against three patterns built from resources 10795, 10819
                ' and 10843 plus Ergebnis.
                For Each comboboxitem As Control In Sentinel0872.GetControls(InstanceHolder081.GetControl(Me))
                    ' CompareText receives the name, the pattern and a Boolean flag taken from
                    ' whether the payload value is nonzero. Its result is compared with another
                    ' payload value, and only an equal result counts as a match.
                    If (SingletonHolder0102.CompareText(Sentinel0414.GetName(comboboxitem), SelfHolder110.FormatText(TextResources.GetResource(10795), Ergebnis), PayloadReader.ReadInt32(20684) <> 0) = PayloadReader.ReadInt32(20688)) Then
                        ' The caption index is a base plus the counter times a stride, both read
                        ' from the payload. For example, when the counter is 3 the index is base +
                        ' 3 × stride, so consecutive counter values pick caption entries one
                        ' stride apart.
                        ControlWriter.SetText(comboboxitem, .capt(PayloadReader.ReadInt32(20692) + (i * PayloadReader.ReadInt32(20696))))
                    End If
                    ' This test is independent of the one above. A control whose name satisfies
                    ' more than one pattern has its text set again, and the last matching test
                    ' decides the final text.
                    If (SingletonHolder0102.CompareText(Sentinel0414.GetName(comboboxitem), SelfHolder110.FormatText(TextResources.GetResource(10819), Ergebnis), PayloadReader.ReadInt32(20700) <> 0) = PayloadReader.ReadInt32(20704)) Then
                        ControlWriter.SetText(comboboxitem, .capt(PayloadReader.ReadInt32(20708) + (i * PayloadReader.ReadInt32(20712))))
                    End If
                    ' The third pattern uses its own base and stride, so the three patterns can
                    ' draw their captions from separate blocks of the caption table.
                    If (SingletonHolder0102.CompareText(Sentinel0414.GetName(comboboxitem), SelfHolder110.FormatText(TextResources.GetResource(10843), Ergebnis), PayloadReader.ReadInt32(20716) <> 0) = PayloadReader.ReadInt32(20720)) Then
                        ControlWriter.SetText(comboboxitem, .capt(PayloadReader.ReadInt32(20724) + (i * PayloadReader.ReadInt32(20728))))
                    End If
                Next
                ' The step must be positive for the counter to pass the end bound. A step of zero
                ' or a negative step keeps the condition true indefinitely once the counter starts
                ' at or below the bound.
                i = (i + PayloadReader.ReadInt32(20732))
            Loop While (i <= PayloadReader.ReadInt32(20736))
        End With
    End Sub

End Class
End Namespace
