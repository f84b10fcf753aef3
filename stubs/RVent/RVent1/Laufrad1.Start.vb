' Stand-in for the maker's RVent1 library, written from its callers: the impeller service's list
' readers that AppState.LoadMaterials uses. They read the shipped material data file
' (Werkstoffe.xml).
Imports RVent2

Namespace RVent1
Partial Public Class Laufrad1

    ''' <summary>Reads the materials (group, material number, designation, housing order).</summary>
    Public Sub WerkstoffeLaden(ByRef materials() As obj_Werkstoff, ByVal paths As obj_Daten)
        Dim table As DataTable = Tabelle("Werkstoffe")
        ReDim materials(table.Rows.Count - 1)
        For i As Integer = 0 To table.Rows.Count - 1
            Dim row As DataRow = table.Rows(i)
            materials(i).Gruppe = CStr(row("Gruppe"))
            materials(i).WstNr = CStr(row("WstNr"))
            materials(i).Bez = CStr(row("Bez"))
            materials(i).ReihenfolgeGeh = CInt(row("ReihenfolgeGeh"))
        Next
    End Sub

    ''' <summary>Reads the price list of the price numbers: prices(Nr) = Preis.</summary>
    Public Sub PreiseLaden(ByRef prices() As Decimal, ByVal paths As obj_Daten)
        Dim table As DataTable = Tabelle("Preise")
        Dim last As Integer = 0
        For Each row As DataRow In table.Rows
            last = Math.Max(last, CInt(row("Nr")))
        Next
        ReDim prices(last)
        For Each row As DataRow In table.Rows
            prices(CInt(row("Nr"))) = CDec(row("Preis"))
        Next
    End Sub

    ''' <summary>Reads the inlet nozzles (material and sheet thickness).</summary>
    Public Sub DuesenLaden(ByRef nozzles() As obj_Düse, ByVal paths As obj_Daten)
        Dim table As DataTable = Tabelle("Duesen")
        ReDim nozzles(table.Rows.Count - 1)
        For i As Integer = 0 To table.Rows.Count - 1
            nozzles(i).Mat = CStr(table.Rows(i)("Mat"))
            nozzles(i).s = CDec(table.Rows(i)("s"))
        Next
    End Sub

    ''' <summary>Reads the AKZ3 codes with the design they belong to.</summary>
    Public Sub AKZ3Laden(ByRef codes() As obj_AKZ3, ByVal paths As obj_Daten)
        Dim table As DataTable = Tabelle("AKZ3")
        ReDim codes(table.Rows.Count - 1)
        For i As Integer = 0 To table.Rows.Count - 1
            codes(i).Bauform = CStr(table.Rows(i)("Bauform"))
            codes(i).AKZ3 = CStr(table.Rows(i)("AKZ3"))
        Next
    End Sub

    ''' <summary>Reads the weight matrix (row, column, value).</summary>
    Public Sub GewichtsmatrixLaden(ByRef matrix(,) As Decimal, ByVal paths As obj_Daten)
        matrix = MatrixLesen(Tabelle("Gewichte"))
    End Sub

    ''' <summary>Reads the price matrix (row, column, value).</summary>
    Public Sub PreismatrixLaden(ByRef matrix(,) As Decimal, ByVal paths As obj_Daten)
        matrix = MatrixLesen(Tabelle("Preismatrix"))
    End Sub

    Private Shared Function Tabelle(ByVal name As String) As DataTable
        Return DataFiles.Load("Werkstoffe.xml").Tables(name)
    End Function

    Private Shared Function MatrixLesen(ByVal table As DataTable) As Decimal(,)
        Dim rows, columns As Integer
        For Each row As DataRow In table.Rows
            rows = Math.Max(rows, CInt(row("Zeile")) + 1)
            columns = Math.Max(columns, CInt(row("Spalte")) + 1)
        Next
        Dim values(rows - 1, columns - 1) As Decimal
        For Each row As DataRow In table.Rows
            values(CInt(row("Zeile")), CInt(row("Spalte"))) = CDec(row("Wert"))
        Next
        Return values
    End Function

End Class
End Namespace
