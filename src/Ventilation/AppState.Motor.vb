Namespace Ventilation
Partial Module AppState

    ''' <summary>
    ''' Fills the impeller-type table of the design form (columns Typ and D2) with the types of the
    ''' active fan's series and design from the catalogue (table 22632) and returns their number.
    ''' </summary>
    Friend Function fillDataTableLRTyp(ByVal table As DataTable) As Integer
        If Not table.Columns.Contains("Typ") Then table.Columns.Add("Typ", GetType(String))
        If Not table.Columns.Contains("D2") Then table.Columns.Add("D2", GetType(Decimal))
        table.Rows.Clear()
        For Each row As DataRow In CatalogDataSet.Tables(TextResources.GetResource(22632)).Rows
            If CStr(row("Baureihe")) = ActiveFan.Vorgabe.BAUREIHE AndAlso CStr(row("Bauform")) = ActiveFan.Vorgabe.BAUFORM Then
                table.Rows.Add(row("Typ"), row("D2"))
            End If
        Next
        Return table.Rows.Count
    End Function

End Module
End Namespace
