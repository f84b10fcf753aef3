' Stand-in for the maker's RVent2 library, written from its callers: the project service's
' member that starts a new project header (FrmAnzeige.InitProjectHeader, ProjectOperations,
' MainForm4 through the holder Salvia).
Namespace RVent2
Partial Public Class RVent2ClsProjekt

    ''' <summary>
    ''' Empties the project table (named by its id, 6545) and adds one new header row with today's
    ''' date (column 6596) and the user's name (column 6617). Returns the new row's index.
    ''' </summary>
    Public Function KopfdatenNeu(ByVal daten As DataSet, ByVal baureihe As Integer, ByVal user As obj_UserData) As Integer
        Dim tabelle As DataTable = daten.Tables("6545")
        tabelle.Rows.Clear()
        Dim zeile As DataRow = tabelle.NewRow()
        zeile("6596") = Date.Today
        zeile("6617") = user.Benutzername
        tabelle.Rows.Add(zeile)
        Return tabelle.Rows.Count - 1
    End Function

End Class
End Namespace
