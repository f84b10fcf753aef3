' LoadSelection rebuilds this form's selection lists and option controls for one bauform value. It
' fills a first list of three resource texts, then a second list whose seven entries depend on
' whether bauform matches one of three resource texts. It builds two parallel header lists from
' AppState.ControlCodes and two more lists from AppState.ExecutionList, and it sets option and
' other controls from the text read through ClientFieldHolder. Each list goes through the same
' steps: the InstanceHolder0832 call on it, entries added through ItemAdderWithIndex, then
' InstanceHolder1142 with a value read from PayloadReader. Control states set midway feed the
' later .AK_Nr filter, so the steps cannot be reordered freely.
Namespace Ventilation
Partial Class ItemListForm
    Inherits Form

    ''' <summary>
    ''' bauform is used in two ways: the branch below first passes it through Sentinel053 before
    ''' comparing it with three resource texts, while the ControlCodes loop compares it unchanged
    ''' with each entry's Bauform, so one argument has to suit both comparisons.
    ''' </summary>
    Public Sub LoadSelection(ByVal bauform As String)
        ' The first list is reached through InstanceHolder0032 and Sentinel0372; the
        ' InstanceHolder0832 call on it comes before any ItemAdderWithIndex call, the same order
        ' used for every list below.
        Call InstanceHolder0832.Invoke(Sentinel0372.Invoke(InstanceHolder0032.Invoke(Me)))
        ' ItemAdderWithIndex returns an Integer, kept in LBA and ZÄhler for the first two entries;
        ' the third entry's result is discarded. Resource 22126 also heads the second list in both
        ' branches and is the text inserted into the header lists.
        Dim LBA As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder0032.Invoke(Me)), TextResources.GetResource(22126))
        Dim ZÄhler As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder0032.Invoke(Me)), TextResources.GetResource(10270))
        ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder0032.Invoke(Me)), TextResources.GetResource(10283))
        ' Ends the first list with InstanceHolder1142 and a PayloadReader value; each later list
        ' ends with the same call and its own stored value, and FormRefresher then runs on this
        ' list alone.
        InstanceHolder1142.Invoke(InstanceHolder0032.Invoke(Me), PayloadReader.ReadInt32(39252))
        FormRefresher.Invoke(InstanceHolder0032.Invoke(Me))
        InstanceHolder0832.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)))
        ' VB's Or does not short-circuit, so all three SingletonHolder0102 comparisons run even
        ' when the first already matches; each compares the Sentinel053 form of bauform with its
        ' own resource text and flag.
        If SingletonHolder0102.Execute(Sentinel053.Execute(bauform, PayloadReader.ReadInt32(39256)), TextResources.GetResource(10296), PayloadReader.ReadInt32(39260) <> 0) = PayloadReader.ReadInt32(39264) Or
           SingletonHolder0102.Execute(Sentinel053.Execute(bauform, PayloadReader.ReadInt32(39268)), TextResources.GetResource(7453), PayloadReader.ReadInt32(39272) <> 0) = PayloadReader.ReadInt32(39276) Or
           SingletonHolder0102.Execute(Sentinel053.Execute(bauform, PayloadReader.ReadInt32(39280)), TextResources.GetResource(3311), PayloadReader.ReadInt32(39284) <> 0) = PayloadReader.ReadInt32(39288) Then
            ' Both branches add seven entries beginning with resources 22126 and 10299; only the
            ' last five differ, so code that relies on an entry's position in this list sees
            ' different texts past the second entry depending on the branch.
            ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(22126))
            ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10299))
            ' These Integer locals exist only inside their branch; here IHAhöhe holds the third
            ' entry's result, whereas in the Else branch the variable of the same name holds the
            ' first entry's.
            Dim IHAhöhe As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10312))
            Dim IHAbreite As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10327))
            Dim IHATiefe As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10342))
            Dim AHAhöhe As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10357))
            Dim AHAbreite As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10372))
        Else
            Dim IHAhöhe As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(22126))
            Dim IHAbreite As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10299))
            Dim IHATiefe As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10387))
            Dim AHAhöhe As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10402))
            Dim AHAbreite As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10417))
            ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10432))
            ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(InstanceHolder242.Invoke(Me)), TextResources.GetResource(10447))
        End If
        InstanceHolder1142.Invoke(InstanceHolder242.Invoke(Me), PayloadReader.ReadInt32(39292))
        'Tabellenköpfe erzeugen:
        InstanceHolder0832.Invoke(Sentinel0372.Invoke(Sentinel1102.Invoke(Me)))
        ' The Orchid2 list is cleared together with the Sentinel1102 list because the loop below
        ' adds the same AKZ3 texts to both; only the Sentinel1102 list is searched, so the two
        ' must stay in step.
        InstanceHolder0832.Invoke(Sentinel0372.Invoke(Orchid2.Invoke(Me)))
        '#####  Tabellenkopf für Durchleitung erzeugen:
        Dim i, k As Integer
        Dim Einzel As Boolean
        ' A For loop evaluates its start, end and step once, so the bound SentinelHolder141
        ' derives from AppState.ControlCodes is fixed before the first pass.
        For i = PayloadReader.ReadInt32(39300) To SentinelHolder141.Execute(AppState.ControlCodes, PayloadReader.ReadInt32(39296)) Step PayloadReader.ReadInt32(39340)
            ' Einzel is reset for every control code, so the result of one code's search never
            ' carries into the next.
            Einzel = PayloadReader.ReadInt32(39304) <> 0
            ' Only control codes for which SingletonHolder0102, comparing the unchanged bauform
            ' argument with the entry's Bauform, yields the stored value take part; the others
            ' leave both header lists untouched.
            If SingletonHolder0102.Execute(bauform, AppState.ControlCodes(i).Bauform, PayloadReader.ReadInt32(39308) <> 0) = PayloadReader.ReadInt32(39312) Then
                ' The inner bound is recomputed each time this loop starts, so entries added for
                ' earlier control codes in this same pass are part of the search.
                For k = PayloadReader.ReadInt32(39320) To InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel1102.Invoke(Me))) - PayloadReader.ReadInt32(39316) Step PayloadReader.ReadInt32(39332)
                    ' StringHelper compares one existing entry of the Sentinel1102 list with this
                    ' code's AKZ3; the first match sets Einzel to its second stored value and ends
                    ' the search.
                    If StringHelper.Execute(Sentinel1294.Invoke(Sentinel0372.Invoke(Sentinel1102.Invoke(Me)), k), AppState.ControlCodes(i).AKZ3, PayloadReader.ReadInt32(39324) <> 0) Then
                        Einzel = PayloadReader.ReadInt32(39328) <> 0
                        Exit For
                    End If
                Next
                ' If(Einzel, 1, 0) turns the flag into a number for the comparison, e.g. True
                ' gives 1, so whether the search found a match decides whether AKZ3 is added.
                If If(Einzel, 1, 0) = PayloadReader.ReadInt32(39336) Then
                    ' The same AKZ3 goes to both header lists in the same order, keeping their
                    ' entries aligned by position.
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(Sentinel1102.Invoke(Me)), AppState.ControlCodes(i).AKZ3)
                    ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(Orchid2.Invoke(Me)), AppState.ControlCodes(i).AKZ3)
                End If
            End If
        Next
        ' Uses the same size value that bounded the search above; when it equals one stored value
        ' or exceeds another, resource 22126 is inserted into both header lists, at positions read
        ' separately for each list.
        If InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel1102.Invoke(Me))) = PayloadReader.ReadInt32(39344) Or InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel1102.Invoke(Me))) > PayloadReader.ReadInt32(39348) Then
            ItemInsertHelper.Invoke(Sentinel0372.Invoke(Sentinel1102.Invoke(Me)), PayloadReader.ReadInt32(39352), TextResources.GetResource(22126))
            ItemInsertHelper.Invoke(Sentinel0372.Invoke(Orchid2.Invoke(Me)), PayloadReader.ReadInt32(39356), TextResources.GetResource(22126))
        End If
        InstanceHolder1142.Invoke(Sentinel1102.Invoke(Me), PayloadReader.ReadInt32(39360)) 'Tabellenkopf aktivieren
        InstanceHolder1142.Invoke(Orchid2.Invoke(Me), PayloadReader.ReadInt32(39364)) 'Tabellenkopf aktivieren
        ' The text from ClientFieldHolder is narrowed just below to one of two values, resource
        ' 22135 or an empty string, depending on where TextPositionFinder finds resource 22135 in
        ' it.
        Dim AuftraggLast As String = StringConvert.Execute(Sentinel0312.Invoke(ClientFieldHolder.Invoke(Me)))
        If TextPositionFinder.Execute(AuftraggLast, TextResources.GetResource(22135), CType(PayloadReader.ReadInt32(39368), Microsoft.VisualBasic.CompareMethod)) > PayloadReader.ReadInt32(39372) Then
            AuftraggLast = TextResources.GetResource(22135)
        Else
            AuftraggLast = ""
        End If
        ' If an error happens here, it is passed to ProjectErrorSetter and Sentinel0833 is called. The method
        ' then carries on, and the list keeps any entries added before the error.
        Try
            With AppState.ExecutionList
                InstanceHolder0832.Invoke(Sentinel0372.Invoke(SentinelHolder103.Invoke(Me)))
                ' LBAint is computed once before the loop, so the number of passes is fixed at
                ' this point; i still holds its value from the ControlCodes loop and is reset just
                ' below.
                Dim LBAint As Integer = SentinelHolder141.Execute(.LBA, PayloadReader.ReadInt32(39376))
                i = PayloadReader.ReadInt32(39380)
                Do While i <= LBAint 'Wertzuweisung abhängig vom Projekt
                    ' And binds tighter than Or, so the test reads as (AuftraggLast is resource
                    ' 22135 and its position in .LBA(i) exceeds one value) or (AuftraggLast is
                    ' empty and that position equals another value). AuftraggLast was set to one
                    ' of these two texts above, so that choice decides which pair can select
                    ' entries; nothing short-circuits, so TextPositionFinder runs twice for each
                    ' i.
                    If SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(22135), PayloadReader.ReadInt32(39384) <> 0) = PayloadReader.ReadInt32(39388) And
                                TextPositionFinder.Execute(.LBA(i), TextResources.GetResource(22135), CType(PayloadReader.ReadInt32(39392), Microsoft.VisualBasic.CompareMethod)) > PayloadReader.ReadInt32(39396) Or
                        SingletonHolder0102.Execute(AuftraggLast, "", PayloadReader.ReadInt32(39400) <> 0) = PayloadReader.ReadInt32(39404) And
                                TextPositionFinder.Execute(.LBA(i), TextResources.GetResource(22135), CType(PayloadReader.ReadInt32(39408), Microsoft.VisualBasic.CompareMethod)) = PayloadReader.ReadInt32(39412) Then
                        ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SentinelHolder103.Invoke(Me)), .LBA(i))
                    End If
                    ' i advances by a stored step, and the loop ends once i passes LBAint.
                    i = i + PayloadReader.ReadInt32(39416)
                Loop
                ' This closing call lies inside the Try, so an error in the loop skips it for this
                ' list.
                InstanceHolder1142.Invoke(SentinelHolder103.Invoke(Me), PayloadReader.ReadInt32(39420))
            End With
        Catch ex As Exception
            ProjectErrorSetter.Execute(ex)
            Dim s As Exception = ex
            Call Sentinel0833.Execute()
        End Try
        'Die 3er und 4er Anl. Einzeiler
        AuftraggLast = StringConvert.Execute(Sentinel0312.Invoke(ClientFieldHolder.Invoke(Me)))
        ' Resources 3269 and 1185 also have their own arms in the chain further down, so a field
        ' text matching either sets both the three controls here and the Sentinel113 and
        ' HandleSlot119 state there.
        If SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(3269), PayloadReader.ReadInt32(39424) <> 0) = PayloadReader.ReadInt32(39428) Or
           SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(1185), PayloadReader.ReadInt32(39432) <> 0) = PayloadReader.ReadInt32(39436) Then
            ControlChecker.Invoke(OptionHolderA.Invoke(Me), PayloadReader.ReadInt32(39440) <> 0)
            ControlChecker.Invoke(OptionHolderB.Invoke(Me), PayloadReader.ReadInt32(39444) <> 0)
            ControlChecker.Invoke(Sentinel0134.Invoke(Me), PayloadReader.ReadInt32(39448) <> 0)
        Else
            ' For every other field text the three controls get ControlChecker values from a
            ' second stored set, and SingletonHolder1262 is applied to the same three controls as
            ' well, a call the first branch does not make.
            ControlChecker.Invoke(OptionHolderA.Invoke(Me), PayloadReader.ReadInt32(39452) <> 0)
            ControlChecker.Invoke(OptionHolderB.Invoke(Me), PayloadReader.ReadInt32(39456) <> 0)
            ControlChecker.Invoke(Sentinel0134.Invoke(Me), PayloadReader.ReadInt32(39460) <> 0)
            SingletonHolder1262.Invoke(OptionHolderA.Invoke(Me), PayloadReader.ReadInt32(39464) <> 0)
            SingletonHolder1262.Invoke(OptionHolderB.Invoke(Me), PayloadReader.ReadInt32(39468) <> 0)
            SingletonHolder1262.Invoke(Sentinel0134.Invoke(Me), PayloadReader.ReadInt32(39472) <> 0)
        End If

        ' Only the first matching arm runs. Each sets Sentinel113 and HandleSlot119 through
        ' SingletonHolder1262 with its own stored flags and gives SentinelHolder103, the list
        ' filled from .LBA above, resource 22138, except the 10263 and 10256 arms, which give it
        ' 22152. When no arm matches, these controls keep whatever state they had.
        If SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(10242), PayloadReader.ReadInt32(39476) <> 0) = PayloadReader.ReadInt32(39480) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39484) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39488) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(22145), PayloadReader.ReadInt32(39492) <> 0) = PayloadReader.ReadInt32(39496) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39500) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39504) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(3276), PayloadReader.ReadInt32(39508) <> 0) = PayloadReader.ReadInt32(39512) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39516) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39520) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(6440), PayloadReader.ReadInt32(39524) <> 0) = PayloadReader.ReadInt32(39528) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39532) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39536) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(10263), PayloadReader.ReadInt32(39540) <> 0) = PayloadReader.ReadInt32(39544) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39548) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39552) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22152))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(10249), PayloadReader.ReadInt32(39556) <> 0) = PayloadReader.ReadInt32(39560) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39564) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39568) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(3269), PayloadReader.ReadInt32(39572) <> 0) = PayloadReader.ReadInt32(39576) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39580) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39584) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(10256), PayloadReader.ReadInt32(39588) <> 0) = PayloadReader.ReadInt32(39592) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39596) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39600) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22152))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(3241), PayloadReader.ReadInt32(39604) <> 0) = PayloadReader.ReadInt32(39608) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39612) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39616) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(15979), PayloadReader.ReadInt32(39620) <> 0) = PayloadReader.ReadInt32(39624) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39628) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39632) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(3234), PayloadReader.ReadInt32(39636) <> 0) = PayloadReader.ReadInt32(39640) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39644) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39648) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(3255), PayloadReader.ReadInt32(39652) <> 0) = PayloadReader.ReadInt32(39656) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39660) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39664) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(3262), PayloadReader.ReadInt32(39668) <> 0) = PayloadReader.ReadInt32(39672) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39676) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39680) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(1185), PayloadReader.ReadInt32(39684) <> 0) = PayloadReader.ReadInt32(39688) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39692) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39696) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        ElseIf SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(15972), PayloadReader.ReadInt32(39700) <> 0) = PayloadReader.ReadInt32(39704) Then
            SingletonHolder1262.Invoke(Sentinel113.Invoke(Me), PayloadReader.ReadInt32(39708) <> 0)
            SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(39712) <> 0)
            InstanceHolder50.Invoke(SentinelHolder103.Invoke(Me), TextResources.GetResource(22138))
        End If
        ' This loop must follow the chain above, because its filter reads HandleSlot119 through
        ' SentinelHolder030 after SingletonHolder1262 may have changed it there. An error here is
        ' handled as in the .LBA loop: ProjectErrorSetter and Sentinel0833 run, entries already
        ' added stay, and the closing InstanceHolder1142 call is skipped.
        Try
            With AppState.ExecutionList
                InstanceHolder0832.Invoke(Sentinel0372.Invoke(SingletonHolder0792.Invoke(Me)))
                ' AKnrInt is computed once by SentinelHolder141 from .AK_Nr, like LBAint above,
                ' and i is reset just below.
                Dim AKnrInt As Integer = SentinelHolder141.Execute(.AK_Nr, PayloadReader.ReadInt32(39716))
                i = PayloadReader.ReadInt32(39720)
                Do While i <= AKnrInt 'Wertzuweisung abhängig vom Projekt
                    ' With And before Or, an entry qualifies when the Sentinel065 value at i
                    ' matches one stored value and HandleSlot119's state, turned into 1 or 0,
                    ' matches another, or when a second Sentinel065 value at i matches and that
                    ' state is True. For example, a True state gives 1 in the first pair's
                    ' comparison. All operands are evaluated for each i.
                    If Sentinel065.Execute(.AK_Nr, i, PayloadReader.ReadInt32(39724)) = PayloadReader.ReadInt32(39728) And
                            If(SentinelHolder030.Invoke(HandleSlot119.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(39732) Or
                       Sentinel065.Execute(.AK_Nr, i, PayloadReader.ReadInt32(39736)) = PayloadReader.ReadInt32(39740) And SentinelHolder030.Invoke(HandleSlot119.Invoke(Me)) Then
                        ' The shown text comes from a third Sentinel065 call on the same i with
                        ' its own stored argument, so it can differ from the values tested above.
                        Dim Text As Integer = ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(SingletonHolder0792.Invoke(Me)), Sentinel065.Execute(.AK_Nr, i, PayloadReader.ReadInt32(39744)))
                    End If
                    i = i + PayloadReader.ReadInt32(39748)
                Loop
                InstanceHolder1142.Invoke(SingletonHolder0792.Invoke(Me), PayloadReader.ReadInt32(39752))
            End With
        Catch ex As Exception
            ProjectErrorSetter.Execute(ex)
            Dim s As Exception = ex
            Call Sentinel0833.Execute()
        End Try

        ' These two resources are the same ones that chose 22152 for SentinelHolder103 in the
        ' chain above; only for them is JasperAnchor given resource 12523.
        If SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(10263), PayloadReader.ReadInt32(39756) <> 0) = PayloadReader.ReadInt32(39760) Or
                    SingletonHolder0102.Execute(AuftraggLast, TextResources.GetResource(10256), PayloadReader.ReadInt32(39764) <> 0) = PayloadReader.ReadInt32(39768) Then
            ' If setting the picture fails, JasperAnchor gets the InstanceHolder1142 call instead
            ' and the error is passed on to ProjectErrorSetter and Sentinel0833.
            Try
                InstanceHolder50.Invoke(JasperAnchor.Invoke(Me), TextResources.GetResource(12523))
            Catch ex As Exception
                ProjectErrorSetter.Execute(ex)
                Dim s As Exception = ex
                InstanceHolder1142.Invoke(JasperAnchor.Invoke(Me), PayloadReader.ReadInt32(39772))
                Call Sentinel0833.Execute()
            End Try
        End If
    End Sub
End Class
End Namespace
