' Lays out the item list form's grid from values read at fixed offsets through PayloadReader.
' ConfigureGridLayout sets grid options and seven column widths, totals sizes over index ranges,
' adds rows, aligns cells for four chosen indices, then sizes and places the grid inside the form.
' Each scaled value is a payload single times AppState.ReferenceHeight, passed through
' SingletonHolder1222.Evaluate and cut to an integer by Fix. ApplyColumnWidths then places two
' other members of the same form against the grid, so it sees whatever placement
' ConfigureGridLayout left.
Namespace Ventilation
Partial Module ConsoleMaterials

    ''' <summary>
    ''' The grid is fetched once into dgv, and every later step acts on that same reference, so the
    ''' steps build on each other in the order written.
    ''' </summary>
    Public Sub ConfigureGridLayout()
        Dim dgv = DataGridViewFactory.Invoke(My.Forms.ItemListForm)
        Hub.Invoke(dgv, PayloadReader.ReadInt32(72704) <> 0)
        InstanceHolder40.Invoke(dgv, CType(PayloadReader.ReadInt32(72708), ScrollBars))
        ' The upper bound is the payload value minus one, so the array's length equals that value;
        ' its elements stay Nothing because nothing fills them.
        Dim matriz(PayloadReader.ReadInt32(72712) - 1) As String
        ' Fix truncates toward zero whatever Evaluate returns, so with a single of 0.1 and a
        ' ReferenceHeight of 597 the product 59.7 would give a width of 59.
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(dgv), PayloadReader.ReadInt32(72716)), CInt(Fix(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(72720) * AppState.ReferenceHeight))))
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(dgv), PayloadReader.ReadInt32(72724)), CInt(Fix(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(72728) * AppState.ReferenceHeight))))
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(dgv), PayloadReader.ReadInt32(72732)), CInt(Fix(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(72736) * AppState.ReferenceHeight))))
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(dgv), PayloadReader.ReadInt32(72740)), CInt(Fix(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(72744) * AppState.ReferenceHeight))))
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(dgv), PayloadReader.ReadInt32(72748)), CInt(Fix(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(72752) * AppState.ReferenceHeight))))
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(dgv), PayloadReader.ReadInt32(72756)), CInt(Fix(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(72760) * AppState.ReferenceHeight))))
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(dgv), PayloadReader.ReadInt32(72764)), CInt(Fix(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(72768) * AppState.ReferenceHeight))))
        ' The last index is a count minus a payload offset, and the While tests i <= UltimaFila
        ' before each pass, so the loop runs no passes when the start exceeds that bound.
        Dim UltimaFila = Hawthorn.Invoke(dgv) - PayloadReader.ReadInt32(72772)
        Dim i = PayloadReader.ReadInt32(72776)
        Dim TextoLinea As Integer
        While i <= UltimaFila
            ' TextoLinea starts at zero and sums Noble over the visited indices; that total later
            ' sets the grid's size at the WidthSetter call.
            TextoLinea += Noble.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(dgv), i))
            InstanceHolder0202.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(dgv), i), CType(PayloadReader.ReadInt32(72780), DataGridViewColumnSortMode))
            i += PayloadReader.ReadInt32(72784)
        End While
        i = PayloadReader.ReadInt32(72788)
        ' A Do ... Loop While runs its body once before the test, so RowAssigner is called at
        ' least once even when the start already exceeds the bound.
        Do
            ' The same matriz is passed on every pass, so each call receives identical contents;
            ' the returned index is not used.
            Dim indiceFila As Integer = RowAssigner.Invoke(Sentinel0812.Invoke(dgv), matriz)
            i += PayloadReader.ReadInt32(72792)
        Loop While i <= PayloadReader.ReadInt32(72796)
        FormRefresher.Invoke(dgv)
        Dim UltimaCol = InstanceHolder153.Invoke(dgv) - PayloadReader.ReadInt32(72800)
        i = PayloadReader.ReadInt32(72804)
        Dim TextoColu As Integer
        While i <= UltimaCol
            ' TextoColu accumulates InstanceHolder482 over the second index range and feeds the
            ' DualHolder01 call below.
            TextoColu += InstanceHolder482.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(dgv), i))
            i += PayloadReader.ReadInt32(72808)
        End While
        Dim UltimaFilaVert = Hawthorn.Invoke(dgv) - PayloadReader.ReadInt32(72812)
        i = PayloadReader.ReadInt32(72816)
        Dim j As Integer
        While i <= UltimaFilaVert
            ' Or does not short-circuit, so all four payload reads run on each pass; only indices
            ' equal to one of them get their cells aligned.
            If i = PayloadReader.ReadInt32(72820) Or i = PayloadReader.ReadInt32(72824) Or i = PayloadReader.ReadInt32(72828) Or i = PayloadReader.ReadInt32(72832) Then
                Dim UltimaColVert = InstanceHolder153.Invoke(dgv) - PayloadReader.ReadInt32(72836)
                j = PayloadReader.ReadInt32(72840)
                While j <= UltimaColVert
                    Sentinel097.Invoke(Sentinel1032.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(dgv), j)), i)), CType(PayloadReader.ReadInt32(72844), DataGridViewContentAlignment))
                    j += PayloadReader.ReadInt32(72848)
                End While
            End If
            i += PayloadReader.ReadInt32(72852)
        End While
        ' Each size is the summed total plus an amount derived from InstanceHolder1062 of the
        ' grid.
        WidthSetter.Invoke(dgv, TextoLinea + FallbackHolder15.Evaluate(InstanceHolder1062.Invoke(dgv)))
        DualHolder01.Invoke(dgv, TextoColu + InstanceHolder147.Evaluate(InstanceHolder1062.Invoke(dgv)))
        ' The offset is the form member's measure minus the grid's own measure minus a scaled
        ' margin, which puts the grid that far in from the far edge.
        LeftSetter.Invoke(dgv, CInt(Fix(SingletonHolder1222.Evaluate(SingletonHolder0992.Invoke(Sentinel072.Invoke(My.Forms.ItemListForm)) - SingletonHolder0992.Invoke(dgv) - PayloadReader.ReadSingle(72856) * AppState.ReferenceHeight))))
        SelfHolder104.Invoke(dgv, CInt(Fix(SingletonHolder1222.Evaluate(HandleSlot092.Invoke(Sentinel072.Invoke(My.Forms.ItemListForm)) - HandleSlot092.Invoke(dgv) - PayloadReader.ReadSingle(72860) * AppState.ReferenceHeight))))
        dgv = Nothing
    End Sub

    Public Sub ApplyColumnWidths()
        Dim ventana As ItemListForm = My.Forms.ItemListForm
        ' These reads come from the grid after any placement done by ConfigureGridLayout, so
        ' calling that first decides where IrisLantern's result lands.
        LeftSetter.Invoke(IrisLantern.Invoke(ventana), SingletonHolder0412.Invoke(DataGridViewFactory.Invoke(ventana)))
        SelfHolder104.Invoke(IrisLantern.Invoke(ventana), Fennel2.Invoke(DataGridViewFactory.Invoke(ventana)) - HandleSlot092.Invoke(IrisLantern.Invoke(ventana)))
        ' This reads IrisLantern's result after the line above has set it, so swapping the two
        ' lines would use the earlier value.
        SelfHolder104.Invoke(SingletonHolder1102.Invoke(ventana), Fennel2.Invoke(IrisLantern.Invoke(ventana)))
        ventana = Nothing
    End Sub

End Module
End Namespace
