' Builds a grid of labels and text boxes on the print options form at run time, with each column
' patterned on an existing control that serves as its template. ArrangeControls first scans a
' control collection for a control whose value matches a stored resource string. It builds the
' grid only when that found flag equals a stored integer. Five loops then each create one control
' per row, add it to that same collection, and stack it below its template at one shared row
' pitch. Per-row differences come from comparing the row index with integers read from
' PayloadReader: which format resource supplies the text, and which rows get extra settings.
Namespace Ventilation
Partial Friend Class PrintOptionsForm
    Inherits Form

    Private Sub ArrangeControls()
        ' index is shared by all five loops, and each For statement resets it to its own start
        ' value, so no row number carries over between columns.
        Dim index As Integer
        Dim found As Boolean
        ' rowStep stays 0 unless the guarded block runs; it is computed once and then used by
        ' every column, so all columns share one row pitch.
        Dim rowStep As Integer
        ' Stops at the first control that passes the check; found stays False when the collection
        ' is empty or nothing matches.
        For Each ctl As Control In Sentinel0872.Invoke(InstanceHolder081.Invoke(Me))
            If SingletonHolder0102.Invoke(Sentinel0414.Invoke(ctl), TextResources.GetResource(10767), PayloadReader.ReadInt32(18188) <> 0) = PayloadReader.ReadInt32(18192) Then
                ' found takes its value from a payload flag rather than being set to True
                ' directly.
                found = PayloadReader.ReadInt32(18196) <> 0
                Exit For
            End If
        Next
        ' Converts found to 0 or 1 and compares it with a stored integer, so that value alone
        ' decides whether the grid is built after a match or after no match.
        If If(found, 1, 0) = PayloadReader.ReadInt32(18200) Then
            Dim refSize As Size = Sentinel0303.Invoke(Sentinel038.Invoke(Me))
            ' Row pitch is the height of the text-box template plus a stored gap; for example, a
            ' height of 20 with a gap of 4 gives 24, which puts row 3 at the template's Y plus 72.
            rowStep = SizeHeightReader.Invoke(refSize) + PayloadReader.ReadInt32(18204)
            Dim pos As Point
            ' Start, end and step are read once when the loop begins; with a positive step and a
            ' start above the end, no labels are created.
            For index = PayloadReader.ReadInt32(18208) To PayloadReader.ReadInt32(18224) Step PayloadReader.ReadInt32(18220)
                Dim firstLabel As Label = HandleSlot052.Invoke()
                ' The new label goes into the same collection that the search loop enumerated
                ' above.
                Sentinel0503.Invoke(Sentinel0872.Invoke(InstanceHolder081.Invoke(Me)), firstLabel)
                pos = ClientOriginProvider.Invoke(Sentinel0633.Invoke(Me))
                Dim left1 As Integer = SingletonHolder0622.Invoke(pos)
                pos = ClientOriginProvider.Invoke(Sentinel0633.Invoke(Me))
                ' Only the Y coordinate moves with index; every label in this column shares the
                ' value taken from the template's location by SingletonHolder0622.
                Sentinel1313.Invoke(firstLabel, New Point(left1, PointYExtractor.Invoke(pos) + rowStep * index))
                Sentinel1172.Invoke(firstLabel, New Size(SelfHolder129.Invoke(Sentinel0303.Invoke(Sentinel0633.Invoke(Me)))))
                ' Text is blanked here; the per-row string built below is passed through a
                ' different setter, DualHolder02.
                TextSetter.Invoke(firstLabel, "")
                TextAlignSetter.Invoke(firstLabel, Sentinel0762.Invoke(Sentinel0633.Invoke(Me)))
                SelfHolder010.Invoke(firstLabel, PayloadReader.ReadInt32(18212) <> 0)
                ' Rows below the stored threshold use one format resource and the rest use
                ' another; either way, the row number goes through SingletonHolder133 and
                ' TextFormatter before it is inserted.
                If index < PayloadReader.ReadInt32(18216) Then
                    DualHolder02.Invoke(firstLabel, SelfHolder110.FormatText(TextResources.GetResource(10782), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                Else
                    DualHolder02.Invoke(firstLabel, SelfHolder110.FormatText(TextResources.GetResource(10795), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                End If
            Next index
            For index = PayloadReader.ReadInt32(18228) To PayloadReader.ReadInt32(18252) Step PayloadReader.ReadInt32(18248)
                Dim secondLabel As Label = HandleSlot052.Invoke()
                Sentinel0503.Invoke(Sentinel0872.Invoke(InstanceHolder081.Invoke(Me)), secondLabel)
                ' Same pattern as the first column, but placed and sized from the Sentinel0712
                ' template and without the SelfHolder010 call.
                pos = ClientOriginProvider.Invoke(Sentinel0712.Invoke(Me))
                Dim left2 As Integer = SingletonHolder0622.Invoke(pos)
                pos = ClientOriginProvider.Invoke(Sentinel0712.Invoke(Me))
                Sentinel1313.Invoke(secondLabel, New Point(left2, PointYExtractor.Invoke(pos) + rowStep * index))
                Sentinel1172.Invoke(secondLabel, New Size(SelfHolder129.Invoke(Sentinel0303.Invoke(Sentinel0712.Invoke(Me)))))
                TextSetter.Invoke(secondLabel, "")
                TextAlignSetter.Invoke(secondLabel, Sentinel0762.Invoke(Sentinel0712.Invoke(Me)))
                If index < PayloadReader.ReadInt32(18232) Then
                    DualHolder02.Invoke(secondLabel, SelfHolder110.FormatText(TextResources.GetResource(10806), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                Else
                    DualHolder02.Invoke(secondLabel, SelfHolder110.FormatText(TextResources.GetResource(10819), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                End If
                ' VB Or on Booleans evaluates both comparisons, so both payload reads always
                ' happen; only rows equal to one of the two values get the Hub call.
                If index = PayloadReader.ReadInt32(18236) Or index = PayloadReader.ReadInt32(18240) Then
                    Hub.Invoke(secondLabel, PayloadReader.ReadInt32(18244) <> 0)
                End If
            Next index
            For index = PayloadReader.ReadInt32(18256) To PayloadReader.ReadInt32(18284) Step PayloadReader.ReadInt32(18280)
                Dim thirdLabel As Label = HandleSlot052.Invoke()
                Sentinel0503.Invoke(Sentinel0872.Invoke(InstanceHolder081.Invoke(Me)), thirdLabel)
                ' Third column, patterned on the ControlAccessor template, with the same threshold
                ' and two-row Hub rule as the second.
                pos = ClientOriginProvider.Invoke(ControlAccessor.Invoke(Me))
                Dim left3 As Integer = SingletonHolder0622.Invoke(pos)
                pos = ClientOriginProvider.Invoke(ControlAccessor.Invoke(Me))
                Sentinel1313.Invoke(thirdLabel, New Point(left3, PointYExtractor.Invoke(pos) + rowStep * index))
                Sentinel1172.Invoke(thirdLabel, New Size(SelfHolder129.Invoke(Sentinel0303.Invoke(ControlAccessor.Invoke(Me)))))
                TextSetter.Invoke(thirdLabel, "")
                TextAlignSetter.Invoke(thirdLabel, Sentinel0762.Invoke(ControlAccessor.Invoke(Me)))
                SelfHolder010.Invoke(thirdLabel, PayloadReader.ReadInt32(18260) <> 0)
                If index < PayloadReader.ReadInt32(18264) Then
                    DualHolder02.Invoke(thirdLabel, SelfHolder110.FormatText(TextResources.GetResource(10830), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                Else
                    DualHolder02.Invoke(thirdLabel, SelfHolder110.FormatText(TextResources.GetResource(10843), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                End If
                If index = PayloadReader.ReadInt32(18268) Or index = PayloadReader.ReadInt32(18272) Then
                    Hub.Invoke(thirdLabel, PayloadReader.ReadInt32(18276) <> 0)
                End If
            Next index
            ' The box template is configured before its loop, and each new box then takes its
            ' alignment argument from Sentinel0482 of this same template.
            ControlChecker.Invoke(Sentinel038.Invoke(Me), PayloadReader.ReadInt32(18288) <> 0)
            SingletonHolder0262.Invoke(Sentinel038.Invoke(Me), CType(PayloadReader.ReadInt32(18292), HorizontalAlignment))
            For index = PayloadReader.ReadInt32(18296) To PayloadReader.ReadInt32(18324) Step PayloadReader.ReadInt32(18320)
                Dim firstBox As TextBox = SingletonHolder1312.Invoke()
                Sentinel0503.Invoke(Sentinel0872.Invoke(InstanceHolder081.Invoke(Me)), firstBox)
                pos = ClientOriginProvider.Invoke(Sentinel038.Invoke(Me))
                Dim left4 As Integer = SingletonHolder0622.Invoke(pos)
                pos = ClientOriginProvider.Invoke(Sentinel038.Invoke(Me))
                Sentinel1313.Invoke(firstBox, New Point(left4, PointYExtractor.Invoke(pos) + rowStep * index))
                Sentinel1172.Invoke(firstBox, New Size(SelfHolder129.Invoke(Sentinel0303.Invoke(Sentinel038.Invoke(Me)))))
                ' Boxes are cleared through HandleSlot139 rather than the TextSetter used for
                ' labels; their per-row string is still applied through DualHolder02 below.
                HandleSlot139.Invoke(firstBox, "")
                SingletonHolder0262.Invoke(firstBox, Sentinel0482.Invoke(Sentinel038.Invoke(Me)))
                If index < PayloadReader.ReadInt32(18300) Then
                    DualHolder02.Invoke(firstBox, SelfHolder110.FormatText(TextResources.GetResource(10854), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                Else
                    DualHolder02.Invoke(firstBox, SelfHolder110.FormatText(TextResources.GetResource(10462), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                End If
                If index = PayloadReader.ReadInt32(18304) Or index = PayloadReader.ReadInt32(18308) Then
                    Hub.Invoke(firstBox, PayloadReader.ReadInt32(18312) <> 0)
                End If
                ' Every box in this column gets the same flag and a colour from ColorProvider,
                ' which is called once per box.
                SentinelHolder111.Invoke(firstBox, PayloadReader.ReadInt32(18316) <> 0)
                SingletonHolder116.Invoke(firstBox, ColorProvider.Invoke())
            Next index
            ' The template's own value is set before the loop, and each new box then gets index
            ' plus a stored offset; for example, an offset of 1 gives row 0 the value 1 and row 4
            ' the value 5.
            SentinelHolder146.Invoke(InstanceHolder1213.Invoke(Me), PayloadReader.ReadInt32(18328))
            For index = PayloadReader.ReadInt32(18332) To PayloadReader.ReadInt32(18380) Step PayloadReader.ReadInt32(18376)
                Dim secondBox As TextBox = SingletonHolder1312.Invoke()
                Sentinel0503.Invoke(Sentinel0872.Invoke(InstanceHolder081.Invoke(Me)), secondBox)
                pos = ClientOriginProvider.Invoke(InstanceHolder1213.Invoke(Me))
                Dim left5 As Integer = SingletonHolder0622.Invoke(pos)
                pos = ClientOriginProvider.Invoke(InstanceHolder1213.Invoke(Me))
                Sentinel1313.Invoke(secondBox, New Point(left5, PointYExtractor.Invoke(pos) + rowStep * index))
                Sentinel1172.Invoke(secondBox, New Size(SelfHolder129.Invoke(Sentinel0303.Invoke(InstanceHolder1213.Invoke(Me)))))
                SentinelHolder146.Invoke(secondBox, index + PayloadReader.ReadInt32(18336))
                HandleSlot139.Invoke(secondBox, "")
                SingletonHolder0262.Invoke(secondBox, Sentinel0482.Invoke(InstanceHolder1213.Invoke(Me)))
                If index < PayloadReader.ReadInt32(18340) Then
                    DualHolder02.Invoke(secondBox, SelfHolder110.FormatText(TextResources.GetResource(10867), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                Else
                    DualHolder02.Invoke(secondBox, SelfHolder110.FormatText(TextResources.GetResource(10473), TextFormatter.Invoke(SingletonHolder133.Invoke(index))))
                End If
                If index = PayloadReader.ReadInt32(18344) Or index = PayloadReader.ReadInt32(18348) Then
                    Hub.Invoke(secondBox, PayloadReader.ReadInt32(18352) <> 0)
                End If
                ' Three listed rows and all other rows differ only in the flag passed to
                ' SentinelHolder111; both branches apply the ColorProvider colour.
                If index = PayloadReader.ReadInt32(18356) Or index = PayloadReader.ReadInt32(18360) Or index = PayloadReader.ReadInt32(18364) Then
                    SentinelHolder111.Invoke(secondBox, PayloadReader.ReadInt32(18368) <> 0)
                    SingletonHolder116.Invoke(secondBox, ColorProvider.Invoke())
                Else
                    SentinelHolder111.Invoke(secondBox, PayloadReader.ReadInt32(18372) <> 0)
                    SingletonHolder116.Invoke(secondBox, ColorProvider.Invoke())
                End If
            Next index
        End If
    End Sub
End Class
End Namespace
