' Stand-in for the maker's RVent2 library (class Ausgabe), written from its callers in the
' program: the fan types stored with a project, for the catalogue query that reopens a project
' (ProjectOperations.ApplyOperatingPoints through AppState.UpdateSeriesEntry).

Namespace RVent2
Partial Public Class Ausgabe

    ''' <summary>
    ''' The catalogue rows of the types stored with a project: the fan records (table LRVO of
    ''' Projekte.xml) whose project key (column 43967) is the key give their types (TYP).
    ''' </summary>
    Private Shared Function ProjektTypen(ByVal catalog As DataTable, ByVal key As String) As DataRow()
        Dim typen As New List(Of String)
        Dim lrvo As DataTable = DataFiles.LoadOrNew("Projekte.xml", "Projekte").Tables("LRVO")
        If lrvo IsNot Nothing AndAlso lrvo.Columns.Contains("43967") Then
            For Each row As DataRow In lrvo.Rows
                If Convert.ToString(row("43967")).Trim() = key.Trim() Then typen.Add(Convert.ToString(row("TYP")))
            Next
        End If
        Dim rows As New List(Of DataRow)
        For Each row As DataRow In catalog.Rows
            If typen.Contains(Convert.ToString(row("Typ"))) Then rows.Add(row)
        Next
        Return rows.ToArray()
    End Function
End Class
End Namespace
