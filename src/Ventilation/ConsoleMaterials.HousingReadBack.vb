' Reads material rows back from the item list form and stores them on the compare fan's housing
' and intake box. A loop walks an attribute counter through a range taken from the payload. Each
' pass copies three cells of one grid row into a scratch array and rescales or reformats a numeric
' cell. It then hands the strings to the housing field that matches the counter, and some branches
' also convert a cell into a Masse value.
Namespace Ventilation
Partial Module ConsoleMaterials
    ''' <summary>
    ''' Takes no arguments and returns nothing; its only effects are writes to AppState.CompareFan,
    ''' built from whatever rows ItemListForm currently holds.
    ''' </summary>
    Public Sub LoadMaterials2()
        ' VB array bounds are inclusive, so the array length equals the payload count and every
        ' index read below must stay under it. The array is reused across passes, so slots a pass
        ' does not rewrite keep the previous row's values.
        Dim AttrArr(PayloadReader.ReadInt32(71028) - 1) As String, Attr As Integer
        ' Attr starts at a payload value and serves as both the grid-row key and the branch
        ' selector.
        Attr = PayloadReader.ReadInt32(71032)
        Do
            ' The grid row is Attr minus a payload offset, so consecutive Attr values read
            ' consecutive rows; the column comes from the later payload read.
            AttrArr(PayloadReader.ReadInt32(71036)) = StringConvert.Convert(InstanceHolder100.Resolve(Sentinel098.Resolve(SingletonHolder1092.Resolve(HandleSlot048.Resolve(Sentinel0812.Resolve(SentinelHolder051.Resolve(My.Forms.ItemListForm)), CInt(Attr - PayloadReader.ReadInt32(71040)))), PayloadReader.ReadInt32(71044))))
            AttrArr(PayloadReader.ReadInt32(71048)) = StringConvert.Convert(InstanceHolder100.Resolve(Sentinel098.Resolve(SingletonHolder1092.Resolve(HandleSlot048.Resolve(Sentinel0812.Resolve(SentinelHolder051.Resolve(My.Forms.ItemListForm)), CInt(Attr - PayloadReader.ReadInt32(71052)))), PayloadReader.ReadInt32(71056))))
            AttrArr(PayloadReader.ReadInt32(71060)) = StringConvert.Convert(InstanceHolder100.Resolve(Sentinel098.Resolve(SingletonHolder1092.Resolve(HandleSlot048.Resolve(Sentinel0812.Resolve(SentinelHolder051.Resolve(My.Forms.ItemListForm)), CInt(Attr - PayloadReader.ReadInt32(71064)))), PayloadReader.ReadInt32(71068))))
            ' Above the threshold, two cells are divided by single-precision payload divisors
            ' before formatting. Otherwise one cell is only parsed and formatted again, which
            ' still leaves it in the formatter's numeric text.
            If Attr > PayloadReader.ReadInt32(71072) Then
                AttrArr(PayloadReader.ReadInt32(71076)) = FloatFormatter.Convert(AppState.ParseValue(AttrArr(PayloadReader.ReadInt32(71080))) / PayloadReader.ReadSingle(71084))
                AttrArr(PayloadReader.ReadInt32(71088)) = FloatFormatter.Convert(AppState.ParseValue(AttrArr(PayloadReader.ReadInt32(71092))) / PayloadReader.ReadSingle(71096))
            Else
                AttrArr(PayloadReader.ReadInt32(71100)) = FloatFormatter.Convert(AppState.ParseValue(AttrArr(PayloadReader.ReadInt32(71104))))
            End If
            ' In this ElseIf chain the first matching value wins, so a pass sets at most one
            ' housing field, and an Attr that matches nothing sets none.
            With AppState.CompareFan.Gehäuse.Gewicht
                If Attr = PayloadReader.ReadInt32(71108) Then
                    .Mat_Geh = AttrArr(PayloadReader.ReadInt32(71112))
                ElseIf Attr = PayloadReader.ReadInt32(71116) Then
                    .Mat_Geha = AttrArr(PayloadReader.ReadInt32(71120))
                ElseIf Attr = PayloadReader.ReadInt32(71124) Then
                    .Mat_Gehi = AttrArr(PayloadReader.ReadInt32(71128))
                ElseIf Attr = PayloadReader.ReadInt32(71132) Then
                    .Mat_Gehiso = AttrArr(PayloadReader.ReadInt32(71136))
                ElseIf Attr = PayloadReader.ReadInt32(71140) Then
                    .Mat_GV = AttrArr(PayloadReader.ReadInt32(71144))
                    ' These branches also fill the matching Masse entry from a converted cell, so
                    ' the material and its value come from the same row.
                    AppState.CompareFan.Gehäuse.Masse.sGV = SelfHolder113.Convert(AttrArr(PayloadReader.ReadInt32(71148)))
                ElseIf Attr = PayloadReader.ReadInt32(71152) Then
                    .Mat_GR = AttrArr(PayloadReader.ReadInt32(71156))
                    AppState.CompareFan.Gehäuse.Masse.sGR = SelfHolder113.Convert(AttrArr(PayloadReader.ReadInt32(71160)))
                ElseIf Attr = PayloadReader.ReadInt32(71164) Then
                    .Mat_GS = AttrArr(PayloadReader.ReadInt32(71168))
                    AppState.CompareFan.Gehäuse.Masse.sSp = SelfHolder113.Convert(AttrArr(PayloadReader.ReadInt32(71172)))
                ElseIf Attr = PayloadReader.ReadInt32(71176) Then
                    .Mat_GD = AttrArr(PayloadReader.ReadInt32(71180))
                    AppState.CompareFan.Gehäuse.Masse.sGD = SelfHolder113.Convert(AttrArr(PayloadReader.ReadInt32(71184)))
                ElseIf Attr = PayloadReader.ReadInt32(71188) Then
                    .Mat_AZ = AttrArr(PayloadReader.ReadInt32(71192))
                ElseIf Attr = PayloadReader.ReadInt32(71196) Then
                    .Mat_Gvst = AttrArr(PayloadReader.ReadInt32(71200))
                    AppState.CompareFan.Gehäuse.Masse.bGvst = SelfHolder113.Convert(AttrArr(PayloadReader.ReadInt32(71204)))
                ElseIf Attr = PayloadReader.ReadInt32(71208) Then
                    .Mat_GTfl = AttrArr(PayloadReader.ReadInt32(71212))
                    AppState.CompareFan.Gehäuse.Masse.bGTfl = SelfHolder113.Convert(AttrArr(PayloadReader.ReadInt32(71216)))
                End If
            End With
            ' This test is separate from the housing chain, so the intake box can be set in the
            ' same pass as a housing field.
            If Attr = PayloadReader.ReadInt32(71220) Then
                With AppState.CompareFan.Ansaugkasten.Masse
                    .Mat = AttrArr(PayloadReader.ReadInt32(71224))
                    .s = SelfHolder113.Convert(AttrArr(PayloadReader.ReadInt32(71228)))
                End With
            End If
            ' Loop Until is checked after the body, so the first Attr is processed even if it
            ' already exceeds the bound. A step of zero or less would never carry Attr past the
            ' bound.
            Attr = CInt(Attr + PayloadReader.ReadInt32(71232))
        Loop Until Attr > PayloadReader.ReadInt32(71236)
    End Sub
End Module
End Namespace
