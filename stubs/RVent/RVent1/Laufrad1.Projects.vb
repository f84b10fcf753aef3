' Stand-in for the maker's RVent1 library (class Laufrad1), written from its callers in the
' program: the fan record that is stored with a project or in the type list. Its table LRVO
' holds one row per fan; column 43967 takes the project key that the program stamps on it.
Namespace RVent1
Partial Public Class Laufrad1

    ''' <summary>
    ''' Prepares the empty table LRVO of the fan record in daten. Each row (table, column) of
    ''' zuordnung adds that text column (and its table) as well.
    ''' </summary>
    Public Sub FillSelectedData(ByVal daten As DataSet, ByVal zuordnung(,) As String, ByVal pfade As RVent2.obj_Daten)
        Dim lrvo As DataTable = Tabelle(daten, "LRVO")
        For Each spalte As String In New String() {"ID", "BAUREIHE", "BAUFORM", "TYP", "Benutzer"}
            If Not lrvo.Columns.Contains(spalte) Then lrvo.Columns.Add(spalte, GetType(String))
        Next
        For Each spalte As String In New String() {"V1", "dPt", "Nb", "T1", "TBmax", "Frequenz"}
            If Not lrvo.Columns.Contains(spalte) Then lrvo.Columns.Add(spalte, GetType(Decimal))
        Next
        If Not lrvo.Columns.Contains("Freigabe") Then lrvo.Columns.Add("Freigabe", GetType(Integer))
        If Not lrvo.Columns.Contains("Datum") Then lrvo.Columns.Add("Datum", GetType(Date))
        If zuordnung Is Nothing Then Return
        For i As Integer = 0 To UBound(zuordnung, 1)
            Dim t As DataTable = Tabelle(daten, zuordnung(i, 0))
            If Not t.Columns.Contains(zuordnung(i, 1)) Then t.Columns.Add(zuordnung(i, 1), GetType(String))
        Next
    End Sub

    ''' <summary>
    ''' Adds the fan to table LRVO: its specification, release flag, the user text and the date.
    ''' </summary>
    Public Sub FillDataTable(ByVal daten As DataSet, ByRef ventilator As RVent2.obj_Ventilator, ByVal zuordnung(,) As String, ByVal benutzer As String)
        Dim lrvo As DataTable = daten.Tables("LRVO")
        Dim zeile As DataRow = lrvo.NewRow()
        With ventilator.Vorgabe
            zeile("ID") = .ID
            zeile("BAUREIHE") = .BAUREIHE
            zeile("BAUFORM") = .BAUFORM
            zeile("TYP") = .TYP
            zeile("V1") = .V1
            zeile("dPt") = .dPt
            zeile("Nb") = .Nb
            zeile("T1") = .T1
            zeile("TBmax") = .TBmax
            zeile("Frequenz") = .Frequenz
        End With
        zeile("Freigabe") = ventilator.Freigabe
        zeile("Benutzer") = benutzer
        zeile("Datum") = Now
        lrvo.Rows.Add(zeile)
    End Sub

    ' The table of that name in daten, added with the key column 43967 when it is missing.
    Private Shared Function Tabelle(ByVal daten As DataSet, ByVal name As String) As DataTable
        If Not daten.Tables.Contains(name) Then daten.Tables.Add(name).Columns.Add("43967", GetType(String))
        Return daten.Tables(name)
    End Function
End Class
End Namespace
