' Builds one row from a name, a value and a unit, adds it to the grid on ItemListForm, and then
' styles cells counted back from the grid's row count. The value is converted and reformatted only
' when the unit matches one of three resource strings. Otherwise the text is kept as given. Row
' size, cell positions, scale factors and style settings are all read from PayloadReader offsets.
Namespace Ventilation
Partial Module ConsoleMaterials

    ''' <summary>
    ''' highlight defaults to zero and may be overwritten before it is tested, so the caller's value
    ''' is not always the one used.
    ''' </summary>
    Public Sub AddFormattedColumn(ByVal name As String, ByVal value As String, Optional ByVal unit As String = "", Optional ByVal highlight As Integer = 0)
        ' Dim row(n - 1) gives exactly n cells, where n is read from the payload.
        Dim row(PayloadReader.ReadInt32(69364) - 1) As String
        ' The name is placed between two copies of the same resource string, and the unit is
        ' wrapped the same way below.
        row(PayloadReader.ReadInt32(69368)) = HandleSlot012.Invoke(TextResources.GetResource(6188), name, TextResources.GetResource(6188))
        ' Each unit test compares unit with a resource string through SingletonHolder0102 and
        ' checks the result against a payload value. The first matching branch wins.
        If SingletonHolder0102.Invoke(unit, TextResources.GetResource(1650), PayloadReader.ReadInt32(69372) <> 0) = PayloadReader.ReadInt32(69376) Then
            row(PayloadReader.ReadInt32(69380)) = FloatFormatter.Invoke(InstanceHolder452.Invoke(value) * PayloadReader.ReadSingle(69384))
        ElseIf SingletonHolder0102.Invoke(unit, TextResources.GetResource(1767), PayloadReader.ReadInt32(69388) <> 0) = PayloadReader.ReadInt32(69392) Then
            row(PayloadReader.ReadInt32(69396)) = FloatFormatter.Invoke(InstanceHolder452.Invoke(value) / PayloadReader.ReadSingle(69400))
        ElseIf SingletonHolder0102.Invoke(unit, TextResources.GetResource(35343), PayloadReader.ReadInt32(69404) <> 0) = PayloadReader.ReadInt32(69408) Then
            ' Third case, traced with factor a, offset b and divisor c: value "2" becomes
            ' Gorse2(2a + b) / c, formatted by NumberFormatter instead of FloatFormatter.
            row(PayloadReader.ReadInt32(69412)) = NumberFormatter.Invoke(Gorse2.Invoke(InstanceHolder452.Invoke(value) * PayloadReader.ReadSingle(69416) + PayloadReader.ReadDouble(69420)) / PayloadReader.ReadDouble(69428))
        Else
            ' Only this path skips InstanceHolder452, so the value text is stored without numeric
            ' conversion.
            row(PayloadReader.ReadInt32(69436)) = value
        End If
        row(PayloadReader.ReadInt32(69440)) = HandleSlot012.Invoke(TextResources.GetResource(6188), unit, TextResources.GetResource(6188))
        ' Jigsaw takes part of the formatted name, using a payload length. When that part fails
        ' the comparison, highlight is forced to a payload value, overriding the argument.
        If SingletonHolder0102.Invoke(Jigsaw.Invoke(TextFormatter.Invoke(name), PayloadReader.ReadInt32(69444)), TextResources.GetResource(14516), PayloadReader.ReadInt32(69448) <> 0) <> PayloadReader.ReadInt32(69452) Then
            highlight = PayloadReader.ReadInt32(69456)
        End If
        Dim dg As DataGridView = Cedar.Apply(My.Forms.ItemListForm)
        Dim i As Integer
        Sentinel0523.Apply(dg)
        i = RowAssigner.Apply(Sentinel0812.Apply(dg), row)

        ' Every styling call reaches its row by the InstanceHolder153 count minus a payload
        ' offset, so the targets depend on the grid's count right after RowAssigner added the row.
        If highlight = PayloadReader.ReadInt32(69460) Then
            Sentinel097.Apply(Sentinel1032.Apply(Sentinel098.Apply(SingletonHolder1092.Apply(HandleSlot048.Apply(Sentinel0812.Apply(dg), InstanceHolder153.Apply(dg) - PayloadReader.ReadInt32(69464))), PayloadReader.ReadInt32(69468))), PayloadReader.ReadInt32(69472))
            ' Only the highlight path also sets a font, built by FontStyleProvider from the form's
            ' font and a payload style value.
            SentinelHolder083.Apply(Sentinel1032.Apply(Sentinel098.Apply(SingletonHolder1092.Apply(HandleSlot048.Apply(Sentinel0812.Apply(dg), InstanceHolder153.Apply(dg) - PayloadReader.ReadInt32(69476))), PayloadReader.ReadInt32(69480))), FontStyleProvider.Invoke(HandleSlot128.Apply(SentinelHolder051.Apply(My.Forms.ItemListForm)), PayloadReader.ReadInt32(69484)))
        Else
            Sentinel097.Apply(Sentinel1032.Apply(Sentinel098.Apply(SingletonHolder1092.Apply(HandleSlot048.Apply(Sentinel0812.Apply(dg), InstanceHolder153.Apply(dg) - PayloadReader.ReadInt32(69488))), PayloadReader.ReadInt32(69492))), PayloadReader.ReadInt32(69496))
        End If
        ' Further cells of the same row are styled alike, with the cell index and setting each
        ' read from the payload.
        Sentinel097.Apply(Sentinel1032.Apply(Sentinel098.Apply(SingletonHolder1092.Apply(HandleSlot048.Apply(Sentinel0812.Apply(dg), InstanceHolder153.Apply(dg) - PayloadReader.ReadInt32(69500))), PayloadReader.ReadInt32(69504))), PayloadReader.ReadInt32(69508))
        Sentinel097.Apply(Sentinel1032.Apply(Sentinel098.Apply(SingletonHolder1092.Apply(HandleSlot048.Apply(Sentinel0812.Apply(dg), InstanceHolder153.Apply(dg) - PayloadReader.ReadInt32(69512))), PayloadReader.ReadInt32(69516))), PayloadReader.ReadInt32(69520))
        SentinelHolder124.Apply(Sentinel1032.Apply(Sentinel098.Apply(SingletonHolder1092.Apply(HandleSlot048.Apply(Sentinel0812.Apply(dg), InstanceHolder153.Apply(dg) - PayloadReader.ReadInt32(69524))), PayloadReader.ReadInt32(69528))), PayloadReader.ReadInt32(69532))
        SentinelHolder124.Apply(Sentinel1032.Apply(Sentinel098.Apply(SingletonHolder1092.Apply(HandleSlot048.Apply(Sentinel0812.Apply(dg), InstanceHolder153.Apply(dg) - PayloadReader.ReadInt32(69536))), PayloadReader.ReadInt32(69540))), PayloadReader.ReadInt32(69544))
        SentinelHolder124.Apply(Sentinel1032.Apply(Sentinel098.Apply(SingletonHolder1092.Apply(HandleSlot048.Apply(Sentinel0812.Apply(dg), InstanceHolder153.Apply(dg) - PayloadReader.ReadInt32(69548))), PayloadReader.ReadInt32(69552))), PayloadReader.ReadInt32(69556))
        ' Clears only the local reference, and the grid stays on the form.
        dg = Nothing
    End Sub
End Module
End Namespace
