' Stand-in for the maker's RVent2 library (class Ausgabe), written from its callers: the two loaders
' of the CAD order form's list (MainForm2.FormLoad): the housing positions from the limit data
' (Grenzwerte.xml, table CADGehaeuse) and the flanges from the control data (Steuerdaten.xml,
' table CADFlansche).
Namespace RVent2
Partial Public Class Ausgabe

    ''' <summary>
    ''' Fills the list's housing positions: one entry per row of table CADGehaeuse (design Typ,
    ''' rotation Drehrichtung, housing position GHst, inlet-box position AKst). No table gives an
    ''' empty list.
    ''' </summary>
    Public Sub CADListeLaden(ByRef liste As Obj_CADListe, ByVal data As DataSet)
        Dim tabelle As DataTable = data.Tables("CADGehaeuse")
        Dim n As Integer = If(tabelle Is Nothing, 0, tabelle.Rows.Count)
        ReDim liste.GHAuschluss(n - 1)
        For i As Integer = 0 To n - 1
            Dim row As DataRow = tabelle.Rows(i)
            liste.GHAuschluss(i).Typ = CStr(row("Typ"))
            liste.GHAuschluss(i).Drehrichtung = CStr(row("Drehrichtung"))
            liste.GHAuschluss(i).GHst = CInt(row("GHst"))
            liste.GHAuschluss(i).AKst = CInt(row("AKst"))
        Next
    End Sub

    ''' <summary>
    ''' Fills the list's suction-side (Seite SS) and pressure-side (Seite DS) flanges from table
    ''' CADFlansche, in the order of its rows. No table gives empty lists.
    ''' </summary>
    Public Sub CADFlanscheLaden(ByRef liste As Obj_CADListe, ByVal data As DataSet)
        Dim saug As New List(Of String)
        Dim druck As New List(Of String)
        Dim tabelle As DataTable = data.Tables("CADFlansche")
        If tabelle IsNot Nothing Then
            For Each row As DataRow In tabelle.Rows
                If CStr(row("Seite")) = "SS" Then saug.Add(CStr(row("Flansch"))) Else druck.Add(CStr(row("Flansch")))
            Next
        End If
        liste.Flansch_SS = saug.ToArray()
        liste.Flansch_DS = druck.ToArray()
    End Sub

End Class
End Namespace
