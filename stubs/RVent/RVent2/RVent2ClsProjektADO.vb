' Stand-in for the maker's RVent2 library, written from its callers: the project data service.
' The members here are the ones the start-up uses; they read the shipped project data file
' (Projekte.xml: the project table 6545 and the company list Firmen).
Imports System.IO

Namespace RVent2
Partial Public Class RVent2ClsProjektADO

    ''' <summary>
    ''' Reads the project (fan) table 6545 into the data set, replacing a table of that name: its
    ''' columns and, since no project is open at start, one row for the current project: empty
    ''' texts, today's date (column 6596) and the user's name (column 6617), as KopfdatenNeu gives a
    ''' new header. Returns the number of projects stored, or -1 when the project data file is
    ''' missing.
    ''' </summary>
    Public Function VentilatorTabelleLesen(ByVal data As DataSet, ByVal seriesIndex As Integer, ByVal user As obj_UserData, ByVal paths As obj_Daten) As Long
        If Not File.Exists(DataFiles.FullName("Projekte.xml")) Then Return -1
        Dim table As DataTable = DataFiles.Load("Projekte.xml").Tables("6545")
        If data.Tables.Contains(table.TableName) Then data.Tables.Remove(table.TableName)
        Dim current As DataTable = table.Clone()
        Dim row As DataRow = current.NewRow()
        For Each column As DataColumn In current.Columns
            If column.DataType Is GetType(String) Then row(column) = ""
        Next
        row("6596") = Date.Today
        row("6617") = user.Benutzername
        current.Rows.Add(row)
        data.Tables.Add(current)
        Return table.Rows.Count
    End Function

    ''' <summary>Reads the company list (number, name, offer and order prefixes).</summary>
    Public Sub FirmenLaden(ByRef companies() As obj_Firma, ByVal paths As obj_Daten)
        Dim table As DataTable = DataFiles.Load("Projekte.xml").Tables("Firmen")
        ReDim companies(Math.Max(table.Rows.Count, 1) - 1)
        For i As Integer = 0 To table.Rows.Count - 1
            Dim row As DataRow = table.Rows(i)
            companies(i).FirmaNr = CInt(row("FirmaNr"))
            companies(i).FirmenName = CStr(row("FirmenName"))
            companies(i).PräfixAngebot = CStr(row("PräfixAngebot"))
            companies(i).PräfixAuftrag = CStr(row("PräfixAuftrag"))
        Next
    End Sub

End Class
End Namespace
