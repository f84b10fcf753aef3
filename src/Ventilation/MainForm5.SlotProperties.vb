' Fills a form from one entry of MainForm2.CadListItems, picked by an index read from
' PayloadReader, and keeps a set of picture boxes in step with the selected menu number.
' RefreshPageLayout reads .Z_Prop at .Zub_Selected into a list and into text boxes found two
' container levels deep, sets a title, then places a container relative to FlintRelay.
' ApplyPictureSelection finds the picture boxes tied to a menu number, calls ResetPictureBorders,
' writes or blanks a range of .Z_Prop slots for that number, then calls CheckAccessoryErrors.
' Every bound, step and flag comes from PayloadReader offsets, so behaviour follows that payload.
Namespace Ventilation
Partial Friend Class MainForm5
    Inherits Windows.Forms.Form

#Region " 1/ MAJ FICHE GENERALE "
    Public Sub RefreshPageLayout()
        Dim TAG As Integer

        ' Every .Z_Prop, .Zub_List and .Zub_Selected below reads from this one entry; the entry
        ' index comes from the payload, not from a parameter.
        With My.Forms.MainForm2.CadListItems(PayloadReader.ReadInt32(64192))
            ' The two text resources are swapped between the two controls depending on which side
            ' of a payload threshold Zub_Selected falls.
            If .Zub_Selected < PayloadReader.ReadInt32(64196) Then
                Umbra.Invoke(SingletonHolder1042.Invoke(Me), TextResources.GetText(28298))
                Umbra.Invoke(HandleSlot077.Invoke(Me), TextResources.GetText(28031))
            Else
                Umbra.Invoke(SingletonHolder1042.Invoke(Me), TextResources.GetText(28031))
                Umbra.Invoke(HandleSlot077.Invoke(Me), TextResources.GetText(28298))
            End If

            ControlChecker.Invoke(SelfHolder071.Invoke(Me), PayloadReader.ReadInt32(64200) <> 0)
            ControlChecker.Invoke(Sentinel1174.Invoke(Me), PayloadReader.ReadInt32(64204) <> 0)

            ' The list's items go through Inch before the loop below adds to them, so the loop's
            ' additions follow that call.
            Inch.Invoke(ItemsAccessor.Invoke(SelfHolder071.Invoke(Me)))
            TAG = PayloadReader.ReadInt32(64208)
            ' Do…Loop While runs the body at least once, even if the start value is already past
            ' the end; for example, with start 1, step 1 and end 3, TAG takes 1, 2 and 3. A slot
            ' is added only when its compare against the empty string differs from the payload
            ' value. TAG is reused at the text-box step, so its loop value does not survive.
            Do
                If SingletonHolder0102.Execute(HandleSlot065.Execute(.Z_Prop, TAG, .Zub_Selected), "", PayloadReader.ReadInt32(64212) <> 0) <> PayloadReader.ReadInt32(64216) Then SentinelHolder132.Invoke(ItemsAccessor.Invoke(SelfHolder071.Invoke(Me)), HandleSlot065.Execute(.Z_Prop, TAG, .Zub_Selected))
                TAG += PayloadReader.ReadInt32(64220)
            Loop While TAG <= PayloadReader.ReadInt32(64224)

            ' The title joins a Zub_List entry, whose index comes from one Z_Prop slot, a resource
            ' separator and a second Z_Prop slot.
            TextSetter.Invoke(TitleAccessor.Invoke(Me), HandleSlot012.Execute(HandleSlot065.Execute(.Zub_List, PayloadReader.ReadInt32(64228), Sentinel0802.Execute(HandleSlot065.Execute(.Z_Prop, PayloadReader.ReadInt32(64232), .Zub_Selected))), TextResources.GetText(28503), HandleSlot065.Execute(.Z_Prop, PayloadReader.ReadInt32(64236), .Zub_Selected)))

            Dim ctrl As Windows.Forms.Control
            ' Only two levels are walked: direct children whose string slice matches resource
            ' 28530, then their direct children. Deeper controls are never visited.
            For Each ctrl In Sentinel0872.Invoke(SingletonHolder1172.Invoke(Me))

                If SingletonHolder0102.Execute(Jigsaw.Execute(Sentinel0414.Invoke(ctrl), PayloadReader.ReadInt32(64240)), TextResources.GetText(28530), PayloadReader.ReadInt32(64244) <> 0) = PayloadReader.ReadInt32(64248) Then

                    ' The value from Quill2 is replaced at once by the For Each loop variable.
                    Dim ctrl2 As Windows.Forms.Control = Quill2.Execute()
                    For Each ctrl2 In Sentinel0872.Invoke(ctrl)

                        If SingletonHolder0102.Execute(Jigsaw.Execute(Sentinel0414.Invoke(ctrl2), PayloadReader.ReadInt32(64252)), TextResources.GetText(28547), PayloadReader.ReadInt32(64256) <> 0) = PayloadReader.ReadInt32(64260) Then
                            Dim c As Windows.Forms.TextBox = SingletonHolder1312.Execute()
                            ' The implicit conversion from Control requires each matched child to
                            ' be a TextBox, or the assignment throws at run time.
                            c = ctrl2
                            TAG = SelfHolder135.Execute(ControlAccessor.Invoke(c))   'Index ds la table DATA
                            ' Each box is first set with a payload flag, then given its Z_Prop
                            ' value. The block below may then apply ControlChecker a second time.
                            ControlChecker.Invoke(c, PayloadReader.ReadInt32(64264) <> 0)
                            HandleSlot139.Invoke(c, HandleSlot065.Execute(.Z_Prop, TAG, .Zub_Selected))

                            ' The two 0/1 bound tests, checked against payload values, form a
                            ' range check, and the two equality tests add extra tags. All of it
                            ' applies only when _currentScore matches. And and Or do not
                            ' short-circuit, so every payload read runs.
                            If (((If(TAG < PayloadReader.ReadInt32(64268), 1, 0) = PayloadReader.ReadInt32(64272)) And (If(TAG > PayloadReader.ReadInt32(64276), 1, 0) = PayloadReader.ReadInt32(64280))) Or TAG = PayloadReader.ReadInt32(64284) Or TAG = PayloadReader.ReadInt32(64288)) And _currentScore = PayloadReader.ReadInt32(64292) Then
                                'gestion des modifications
                                If SingletonHolder0102.Execute(ControlHost.Invoke(c), "", PayloadReader.ReadInt32(64296) <> 0) <> PayloadReader.ReadInt32(64300) Then
                                    ControlChecker.Invoke(c, PayloadReader.ReadInt32(64304) <> 0)
                                End If
                            End If
                        End If
                    Next
                End If
            Next

            ' After the walk, the list gets ControlChecker again only when the score matches and a
            ' value read from its items exceeds the payload limit.
            If _currentScore = PayloadReader.ReadInt32(64308) And SelfHolder107.Invoke(ItemsAccessor.Invoke(SelfHolder071.Invoke(Me))) > PayloadReader.ReadInt32(64312) Then ControlChecker.Invoke(SelfHolder071.Invoke(Me), PayloadReader.ReadInt32(64316) <> 0)

            ' The position value is FlintRelay's Fennel2 value plus a payload factor times its
            ' HandleSlot092 value; each branch uses its own factor. For example, 100 + 0.5 × 40
            ' gives 120, which SingletonHolder1222 and CInt then turn into an integer.
            If .Zub_Selected < PayloadReader.ReadInt32(64320) Then
                SelfHolder104.Invoke(SingletonHolder1172.Invoke(Me), CInt(SingletonHolder1222.Execute(Fennel2.Invoke(FlintRelay) + PayloadReader.ReadDouble(64324) * HandleSlot092.Invoke(FlintRelay))))
            Else
                SelfHolder104.Invoke(SingletonHolder1172.Invoke(Me), CInt(SingletonHolder1222.Execute(Fennel2.Invoke(FlintRelay) + PayloadReader.ReadDouble(64332) * HandleSlot092.Invoke(FlintRelay))))
            End If

            ' FlintRelay's reading plus a fraction of its SingletonHolder0992 value, minus the
            ' container's own SingletonHolder0992 value, aligns the container's far edge on that
            ' point. For example, 200 + 0.5 × 300 − 100 gives 250.
            LeftSetter.Invoke(SingletonHolder1172.Invoke(Me), CInt(SingletonHolder1222.Execute(SingletonHolder0412.Invoke(FlintRelay) + PayloadReader.ReadDouble(64340) * SingletonHolder0992.Invoke(FlintRelay) - SingletonHolder0992.Invoke(SingletonHolder1172.Invoke(Me)))))

            ' Hub and InstanceHolder035 run only after both positions are set.
            Hub.Invoke(SingletonHolder1172.Invoke(Me), PayloadReader.ReadInt32(64348) <> 0)
            InstanceHolder035.Invoke(SingletonHolder1172.Invoke(Me))
        End With
    End Sub
#End Region

#Region " 3/ ACTION BTN_DOC_ENT_CAD_GO / BTN_DOC_ENT_SOUS_CAD_GO "
    Public Sub ApplyPictureSelection(ByVal Num_ContingenceMenu_CAD As Integer)
        Dim btn_ent, btn_tot As Windows.Forms.PictureBox
        Dim ctrl As Windows.Forms.Control

        With My.Forms.MainForm2.CadListItems(PayloadReader.ReadInt32(64352))
            ' Only direct children of the form are scanned. When several children match, btn_ent
            ' and btn_tot keep the last match, and they stay Nothing if no child matches.
            For Each ctrl In Sentinel0872.Execute(Me)
                ' Select Case True takes the first case that holds, so a control matching both
                ' string tests is only tested for btn_ent.
                Select Case True
                    Case SingletonHolder0102.Execute(Jigsaw.Execute(Sentinel0414.Invoke(ctrl), PayloadReader.ReadInt32(64356)), TextResources.GetText(28335), PayloadReader.ReadInt32(64360) <> 0) = PayloadReader.ReadInt32(64364)
                        If StringHelper.Execute(Num_ContingenceMenu_CAD, ControlAccessor.Invoke(ctrl), PayloadReader.ReadInt32(64368) <> 0) Then btn_ent = ctrl
                    Case SingletonHolder0102.Execute(Jigsaw.Execute(Sentinel0414.Invoke(ctrl), PayloadReader.ReadInt32(64372)), TextResources.GetText(28348), PayloadReader.ReadInt32(64376) <> 0) = PayloadReader.ReadInt32(64380)
                        If StringHelper.Execute(Num_ContingenceMenu_CAD, ControlAccessor.Invoke(ctrl), PayloadReader.ReadInt32(64384) <> 0) Then btn_tot = ctrl
                End Select
            Next

            ' The first branch runs when the menu number equals either payload value. The ElseIf
            ' runs when the Z_Prop slot at number plus offset equals resource 561. Both branches
            ' reset borders, mark one slot with resource 561 and blank a range of slots.
            If Num_ContingenceMenu_CAD = PayloadReader.ReadInt32(64388) Or Num_ContingenceMenu_CAD = PayloadReader.ReadInt32(64392) Then

                ResetPictureBorders()
                PictureBoxImageSetter.Invoke(btn_ent, Nothing)
                HandleSlot118.Invoke(btn_ent, HandleSlot146.Execute())
                Zone.Execute(.Z_Prop, PayloadReader.ReadInt32(64396), Num_ContingenceMenu_CAD, TextResources.GetText(561))

                Dim TAG As Integer = PayloadReader.ReadInt32(64400)
                Do
                    Zone.Execute(.Z_Prop, TAG, Num_ContingenceMenu_CAD, "")
                    TAG += PayloadReader.ReadInt32(64404)
                Loop While TAG <= PayloadReader.ReadInt32(64408)
                Hub.Invoke(btn_tot, PayloadReader.ReadInt32(64412) <> 0)

            ElseIf SingletonHolder0102.Execute(HandleSlot065.Execute(.Z_Prop, PayloadReader.ReadInt32(64416), Num_ContingenceMenu_CAD + PayloadReader.ReadInt32(64420)), TextResources.GetText(561), PayloadReader.ReadInt32(64424) <> 0) = PayloadReader.ReadInt32(64428) Then

                ResetPictureBorders()
                PictureBoxImageSetter.Invoke(btn_ent, Nothing)
                HandleSlot118.Invoke(btn_ent, HandleSlot146.Execute())
                Zone.Execute(.Z_Prop, PayloadReader.ReadInt32(64432), Num_ContingenceMenu_CAD, TextResources.GetText(561))

                Dim TAG As Integer = PayloadReader.ReadInt32(64436)
                Do
                    Zone.Execute(.Z_Prop, TAG, Num_ContingenceMenu_CAD, "")
                    TAG += PayloadReader.ReadInt32(64440)
                Loop While TAG <= PayloadReader.ReadInt32(64444)
                Hub.Invoke(btn_tot, PayloadReader.ReadInt32(64448) <> 0)

            End If

            Dim a As Boolean = Sentinel1364.Invoke(PropertyListAccessor.Invoke(Me))
            ' CheckAccessoryErrors runs even when neither branch applied.
            CheckAccessoryErrors()
        End With
    End Sub

    ''' <summary>
    ''' Hub is applied to the container first. Then every direct child that passes the same string
    ''' test used for btn_ent is checked for the framed border style.
    ''' </summary>
    Public Sub ResetPictureBorders()
        Hub.Invoke(SingletonHolder1172.Invoke(Me), PayloadReader.ReadInt32(64452) <> 0)
        Dim Btn_Go As Windows.Forms.PictureBox
        Dim ctrl2 As Windows.Forms.Control
        For Each ctrl2 In Sentinel0872.Execute(Me)
            If SingletonHolder0102.Execute(Jigsaw.Execute(Sentinel0414.Invoke(ctrl2), PayloadReader.ReadInt32(64456)), TextResources.GetText(28335), PayloadReader.ReadInt32(64460) <> 0) = PayloadReader.ReadInt32(64464) Then
                Btn_Go = ctrl2
                ' Only framed boxes (framed by OnPictureLayout) are shifted back and lose their
                ' frame, so a second call leaves them as they are.
                Select Case CInt(BorderStyleReader.Invoke(Btn_Go))
                    Case PayloadReader.ReadInt32(64468)
                        ' The size and position shifts are read from separate payload offsets, and
                        ' the border style is changed last in the block.
                        WidthSetter.Invoke(Btn_Go, SingletonHolder0992.Invoke(Btn_Go) - PayloadReader.ReadInt32(64472))
                        DualHolder01.Invoke(Btn_Go, HandleSlot092.Invoke(Btn_Go) - PayloadReader.ReadInt32(64476))
                        SelfHolder104.Invoke(Btn_Go, Fennel2.Invoke(Btn_Go) + PayloadReader.ReadInt32(64480))
                        LeftSetter.Invoke(Btn_Go, SingletonHolder0412.Invoke(Btn_Go) + PayloadReader.ReadInt32(64484))
                        BorderStyleSetter.Invoke(Btn_Go, CType(PayloadReader.ReadInt32(64488), Windows.Forms.BorderStyle))
                End Select
            End If
        Next

    End Sub

#End Region
End Class
End Namespace
