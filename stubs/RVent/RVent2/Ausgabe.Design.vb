' Stand-in for the maker's RVent2 library (class Ausgabe), written from its callers in the
' program: the members of the output service that the fan design (FanCalculator.RecalculateSettings
' and the design form ItemListForm) uses. They work on the shipped catalogue (Katalog.xml).
Namespace RVent2
Partial Public Class Ausgabe

    ''' <summary>
    ''' The total pressure rise (Pa) of the fan at its design point BP(BP1): the point's pressure
    ''' plus the dynamic pressure rho/2 c² in the outlet of the chosen impeller (area pi/4 D2²).
    ''' </summary>
    Public Function Gesamtdruck(ByRef fan As obj_Ventilator) As Single
        Dim punkt As obj_BPVorgabe = fan.BP(Math.Max(0, Math.Min(fan.BP1, UBound(fan.BP)))).Vorgabe
        Dim rho As Double = If(punkt.Rho > 0, CDbl(punkt.Rho), CDbl(StandardDichte))
        Dim d2 As Double = CDbl(fan.Vorgabe.D2smax)
        If d2 <= 0 Then Return punkt.dP
        Dim c As Double = CDbl(fan.Vorgabe.V1) / (Math.PI / 4 * d2 * d2)
        Return CSng(punkt.dP + rho / 2 * c * c)
    End Function

    ''' <summary>
    ''' Renews the fan list (performance map) for the query in slot 0 of the specifications from
    ''' the catalogue (see VentilatorenAbfragen); the specifications themselves are kept.
    ''' </summary>
    Public Sub VentilatorlisteAktualisieren(ByRef specifications() As obj_VorgabeListe, ByRef fans As obj_VentListe)
        Dim kopie() As obj_VorgabeListe = CType(specifications.Clone(), obj_VorgabeListe())
        VentilatorenAbfragen(kopie, fans, False, False, DataFiles.Load("Katalog.xml").Tables("22632"), False, New obj_Daten, "")
    End Sub

    ''' <summary>
    ''' Checks the impeller's tip speed: umfang gets the tip speed (m/s) at the fan's speed, grenze
    ''' the one at the top speed of its type in the catalogue. Returns 1 with a message when the
    ''' tip speed is above it, else 0.
    ''' </summary>
    Public Function GrenzwertePruefen(ByVal pfade As obj_Daten, ByRef fan As obj_Ventilator, ByVal basis As Decimal, ByRef umfang As Decimal, ByRef grenze As Decimal, ByRef meldung As String) As Integer
        Dim d2 As Double = CDbl(fan.Vorgabe.D2smax)
        umfang = CDec(Math.Round(Math.PI * d2 * CDbl(fan.Vorgabe.Nb) / 60, 2))
        grenze = 0
        For Each row As DataRow In DataFiles.Load("Katalog.xml").Tables("22632").Rows
            If CStr(row("Typ")) = fan.Vorgabe.TYP Then grenze = CDec(Math.Round(Math.PI * CDbl(row("D2")) * CDbl(row("nmax")) / 60, 2))
        Next
        meldung = ""
        If grenze > 0 AndAlso umfang > grenze Then
            meldung = "Umfangsgeschwindigkeit " & umfang.ToString() & " > " & grenze.ToString() & " m/s"
            Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' A caption in the screen language: the dictionary pairs each caption of language 0 with
    ''' its text in the screen language; a text not found, or in language 0, stays as it is.
    ''' </summary>
    Public Function TextUebersetzen(ByVal settings As obj_Einstellungen, ByVal text As String) As String
        If settings.S_Lang = 0 OrElse settings.Dictionary Is Nothing Then Return text
        For i As Integer = 0 To UBound(settings.Dictionary, 1)
            If settings.Dictionary(i, 0) = text Then
                If Not String.IsNullOrEmpty(settings.Dictionary(i, 1)) Then Return settings.Dictionary(i, 1)
                Exit For
            End If
        Next
        Return text
    End Function

End Class
End Namespace
