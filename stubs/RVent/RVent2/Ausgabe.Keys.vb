' Stand-in for the maker's RVent2 library, written from its caller: the entries of the pick list
' ItemListForm2, taken from a table of the program's data.

Namespace RVent2
Partial Public Class Ausgabe

    ''' <summary>
    ''' Fills the slots after slot 0 (the text typed so far) with the entries of the table's first
    ''' column that begin with that text, in table order; slots left over, and all of them when
    ''' there is no table, are empty.
    ''' </summary>
    Public Sub FillValues(ByVal keys() As String, ByVal table As DataTable)
        Dim slot As Integer = 1
        If table IsNot Nothing AndAlso table.Columns.Count > 0 Then
            For Each row As DataRow In table.Rows
                If slot > UBound(keys) Then Exit For
                Dim entry As String = Convert.ToString(row(0))
                If entry.StartsWith(If(keys(0), ""), StringComparison.CurrentCultureIgnoreCase) Then
                    keys(slot) = entry
                    slot += 1
                End If
            Next
        End If
        For i As Integer = slot To UBound(keys)
            keys(i) = ""
        Next
    End Sub
End Class
End Namespace
