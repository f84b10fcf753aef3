' Stand-in for the maker's RVent2 library, written from its callers: the motor helpers that the
' motor list (TELSANIX.exMListe) and the motor dialog (VentilatorForm) call by their plain names.
' They work on the motor table of the shipped catalogue (table 2959 of Katalog.xml, merged into
' the catalogue data set at start-up).
Namespace RVent2
Public Module Motoren

    ' The motor table's name in the catalogue.
    Private Const Tabelle As String = "2959"

    ' The attribute columns of the motor table, numbered from 1 as the list's attribute boxes.
    Private ReadOnly Attribute() As String = {"Motorenausfuehrung", "Fabrikat", "Bauform", "Polzahl", "Frequenz", "Isolationsklasse", "Schutzart", "Effizienzklasse", "Schaltung"}

    ''' <summary>
    ''' The motor table's column of an attribute code: the hundredths of the code number the
    ''' attribute (2.03 and 0.03 both name the third, Bauform); the whole part is the box's kind.
    ''' </summary>
    Public Function Typ2Name(ByVal typ As Object) As String
        Dim code As Double = CDbl(typ)
        Return Attribute(CInt(Math.Round((code - Math.Floor(code)) * 100)) - 1)
    End Function

    ''' <summary>A count as the text a caption shows.</summary>
    Public Function TextZahl(ByVal zahl As Integer) As String
        Return zahl.ToString(Globalization.CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' Lists the motors of the motor table that match: the row filter filter (empty: all rows);
    ''' released motors only, unless admin; the frame size H from baugroesseMin to baugroesseMax
    ''' and, when given, the pole count polzahl and the frequency frequenz (a bound or value of 0
    ''' leaves that test out). The hits, by rising power, become motors(1..n); motors(0) stays
    ''' empty. Returns n. The two values wert1 and wert2 (the callers pass the design form's
    ''' impeller-type value and scale, or two fixed numbers) and the fan's design bauform are not
    ''' used by the stand-in.
    ''' </summary>
    Public Function fMotorListe(ByVal service As Ausgabe, ByRef motors() As obj_Motor, ByVal filter As String, ByVal table As DataTable, ByVal baugroesseMin As Single, ByVal baugroesseMax As Single, ByVal wert1 As Integer, ByVal wert2 As Single, ByVal polzahl As Integer, ByVal frequenz As Integer, ByVal bauform As String, ByVal admin As Boolean) As Integer
        Dim hits As New List(Of obj_Motor)
        For Each row As DataRow In table.Select(filter, "Leistung")
            If Not (admin OrElse CBool(row("Freigabe"))) Then Continue For
            If baugroesseMin > 0 AndAlso CSng(row("H")) < baugroesseMin Then Continue For
            If baugroesseMax > 0 AndAlso CSng(row("H")) > baugroesseMax Then Continue For
            If polzahl > 0 AndAlso CInt(row("Polzahl")) <> polzahl Then Continue For
            If frequenz > 0 AndAlso CInt(row("Frequenz")) <> frequenz Then Continue For
            hits.Add(Motor(row))
        Next
        ReDim motors(hits.Count)
        For i As Integer = 1 To hits.Count
            motors(i) = hits(i - 1)
        Next
        Return hits.Count
    End Function

    ''' <summary>
    ''' Reads the motor table of the catalogue file anew into the catalogue data set, in place of
    ''' the one it holds.
    ''' </summary>
    Public Sub ladeMotoren(ByVal service As Ausgabe, ByVal catalog As DataSet, ByVal paths As obj_Daten)
        If catalog.Tables.Contains(Tabelle) Then catalog.Tables(Tabelle).Clear()
        catalog.Merge(DataFiles.Load("Katalog.xml").Tables(Tabelle))
    End Sub

    ''' <summary>
    ''' The weight check of the impeller on the motor's shaft end, in percent: the motor's
    ''' permissible radial force fq (N) over the part of it that the impeller's load leaves free,
    ''' the load being the weight force of its mass masse (kg) plus its dynamic force fDyn (N). It
    ''' rises from 100 with the load: 148 when the load takes a third of fq, 280 at two thirds,
    ''' 1000 at nine tenths. 9999 when the motor has no permissible force, there is no load or the
    ''' load reaches fq.
    ''' </summary>
    Public Function getGewichtLR(ByVal service As Ausgabe, ByVal fq As Single, ByVal masse As Single, ByVal fDyn As Single) As Single
        Dim last As Double = masse * 9.81 + fDyn
        If fq <= 0 OrElse last <= 0 OrElse last >= fq Then Return 9999
        Return CSng(100 * fq / (fq - last))
    End Function

    ' One motor record from a row of the motor table (columns named as the record's fields).
    Private Function Motor(ByVal row As DataRow) As obj_Motor
        Dim m As obj_Motor
        m.Artikelnr = CStr(row("Artikelnr"))
        m.Motorenausfuehrung = CStr(row("Motorenausfuehrung"))
        m.Fabrikat = CStr(row("Fabrikat"))
        m.Bauform = CStr(row("Bauform"))
        m.Isolationsklasse = CStr(row("Isolationsklasse"))
        m.Schutzart = CStr(row("Schutzart"))
        m.Effizienzklasse = CStr(row("Effizienzklasse"))
        m.Schaltung = CStr(row("Schaltung"))
        m.Standard = CStr(row("Standard"))
        m.Polzahl = CInt(row("Polzahl"))
        m.Frequenz = CInt(row("Frequenz"))
        m.Leistung = CSng(row("Leistung"))
        m.Nenndrehzahl = CSng(row("Nenndrehzahl"))
        m.Gewicht = CSng(row("Gewicht"))
        m.H = CSng(row("H"))
        m.D = CSng(row("D"))
        m.FQ = CSng(row("FQ"))
        Return m
    End Function

End Module
End Namespace
