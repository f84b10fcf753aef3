' Stand-in for the maker's RVent1 library (class Laufrad1), written from its callers in the
' program: the recalculation of the output dialog (PrintOptionsForm: open, option changes, the
' changed speed) with the motor choice, weight and price. It reuses the selection, mechanics and
' point calculation of Laufrad1.Design.vb and Ausgabe.Projects.vb and works on the shipped
' catalogue (Katalog.xml: types 22632, motors 2959), materials (Werkstoffe.xml) and type prices
' (Preise.xml 43608). Masses in kg, powers in kW, speeds in 1/min, prices in the list's currency.
Imports RVent2

Namespace RVent1
Partial Public Class Laufrad1

    ''' <summary>Reads the catalogue tables of the design into daten.</summary>
    Public Sub LadeTabellen(ByVal daten As DataSet, ByVal zuordnung(,) As String, ByVal pfade As obj_Daten)
        daten.Merge(DataFiles.Load("Katalog.xml"))
    End Sub

    ''' <summary>
    ''' Designs the fan afresh: the impeller of its type for the design point (see
    ''' VentilatorLaufradNummerWählen), its parts, checks and shaft, the working data and sound of
    ''' every operating point, a motor when none is chosen, weight and price. Returns 1 when an
    ''' impeller was found, else 0 (Meldung says why).
    ''' </summary>
    Public Function Auslegung(ByVal daten As DataSet, ByRef fan As obj_Ventilator, ByVal zuordnung(,) As String, ByVal pfade As obj_Daten) As Integer
        VentilatorLaufradNummerWählen(fan, Nothing, Nothing, Nothing, pfade, 0D)
        If fan.Meldung IsNot Nothing AndAlso fan.Meldung.Length > 0 Then Return 0
        VentilatorLaufradNummerWählen_LT_optimieren(fan, True, Nothing, Nothing)
        VentilatorLaufradNummerKontrolle_Lueftung(fan, Nothing, Nothing, Nothing, Nothing, pfade, 0D)
        Punkte(fan)
        If String.IsNullOrEmpty(fan.Motor.Artikelnr) Then MotorBerechnen(fan, Nothing, Nothing, Nothing, pfade, 0D)
        VentilatorLaufradNummerWählen_LT_aufbereiten(fan)
        GewichtPreisBerechnen(fan, Nothing, Nothing, Nothing, Nothing, pfade, 0D)
        Return 1
    End Function

    ''' <summary>
    ''' Recalculates a chosen fan as it is: a fan without a speed gets the speed at which its curve
    ''' meets the design point BP1 (see Ausgabe.DrehzahlAnpassen), the impeller the diameter of its
    ''' type and a fan without a material group the first one; then parts, checks, shaft, the working data and sound of every operating point,
    ''' the shaft power of the design point (W, as kW) when none is set, a motor when none is chosen, weight
    ''' and price. benutzer names who recalculated it.
    ''' </summary>
    Public Sub Nachrechnung(ByVal daten As DataSet, ByRef fan As obj_Ventilator, ByVal zuordnung(,) As String, ByVal benutzer As String)
        Dim ausgabe As New Ausgabe
        If fan.Vorgabe.Nb <= 0 AndAlso fan.BP IsNot Nothing AndAlso fan.BP1 <= UBound(fan.BP) Then ausgabe.DrehzahlAnpassen(fan, fan.BP1)
        If fan.Laufrad.Masse.D2s = 0 Then fan.Laufrad.Masse.D2s = fan.Vorgabe.D2smax
        If String.IsNullOrEmpty(fan.Vorgabe.Ausführung.MaterialGruppe) Then
            fan.Vorgabe.Ausführung.MaterialGruppe = CStr(Tabelle("Werkstoffe").Rows(0)("Gruppe"))
        End If
        VentilatorLaufradNummerWählen_LT_optimieren(fan, fan.Laufrad.Masse.D1s = 0, Nothing, Nothing)
        VentilatorLaufradNummerKontrolle_Lueftung(fan, Nothing, Nothing, Nothing, Nothing, New obj_Daten, 0D)
        Punkte(fan)
        fan.LufttechnischeDaten.Nb = fan.Vorgabe.Nb
        If fan.LufttechnischeDaten.PM = 0 AndAlso fan.BP IsNot Nothing AndAlso fan.BP1 <= UBound(fan.BP) Then
            fan.LufttechnischeDaten.PM = CDec(Math.Round(fan.BP(fan.BP1).Daten.Pw / 1000, 3))
        End If
        If String.IsNullOrEmpty(fan.Motor.Artikelnr) Then MotorBerechnen(fan, Nothing, Nothing, Nothing, New obj_Daten, 0D)
        VentilatorLaufradNummerWählen_LT_aufbereiten(fan)
        GewichtPreisBerechnen(fan, Nothing, Nothing, Nothing, Nothing, New obj_Daten, 0D)
    End Sub

    ''' <summary>
    ''' Updates the impeller after a change of its speed Nb: parts, shaft and start-up data and the
    ''' working data and sound of every operating point.
    ''' </summary>
    Public Sub Aktualisieren(ByRef fan As obj_Ventilator)
        VentilatorLaufradNummerWählen_LT_optimieren(fan, False, Nothing, Nothing)
        VentilatorLaufradNummerWählen_LT_aufbereiten(fan)
        Punkte(fan)
    End Sub

    ''' <summary>
    ''' The bearing size (power number pnNr, its value pnIst and the bearing design text) for the
    ''' power number pnSoll = motor power / speed (see LeistungsnummerWaehlen).
    ''' </summary>
    Public Sub f2_Punktauswahl(ByRef pnNr As Integer, ByRef pnIst As Single, ByVal pnSoll As Object, ByRef ausfuehrung As String, ByVal bauform As String, ByVal pfade As obj_Daten)
        LeistungsnummerWaehlen(pnNr, pnIst, CDec(pnSoll), ausfuehrung, bauform, pfade)
    End Sub

    ''' <summary>
    ''' Chooses the fan's motor from the motor table: released, of the fan's frequency (when set),
    ''' with a rated speed at least the fan speed Nb (direct drive) and a power at least the shaft
    ''' power PM; with ATEX (Ausführung.ATEX = 1) only explosion-protected motors (design "Ex...").
    ''' The smallest power wins, then the lowest speed. Without such a motor the fan keeps its motor
    ''' and Konsole.Fehler gets a message.
    ''' </summary>
    Public Sub MotorBerechnen(ByRef fan As obj_Ventilator, ByVal preise() As Decimal, ByVal codes() As obj_AKZ3, ByVal stufen() As Boolean, ByVal pfade As obj_Daten, ByVal reserve As Decimal)
        Dim leistung As Double = CDbl(fan.LufttechnischeDaten.PM)
        Dim drehzahl As Double = CDbl(fan.Vorgabe.Nb)
        Dim atex As Boolean = fan.Vorgabe.Ausführung.ATEX = 1
        Dim beste As DataRow = Nothing
        For Each row As DataRow In DataFiles.Load("Katalog.xml").Tables("2959").Rows
            If Not CBool(row("Freigabe")) Then Continue For
            If fan.Vorgabe.Frequenz > 0 AndAlso CInt(row("Frequenz")) <> fan.Vorgabe.Frequenz Then Continue For
            If CDbl(row("Nenndrehzahl")) < drehzahl OrElse CDbl(row("Leistung")) < leistung Then Continue For
            If atex AndAlso Not CStr(row("Motorenausfuehrung")).StartsWith("Ex", StringComparison.Ordinal) Then Continue For
            If beste Is Nothing OrElse CDbl(row("Leistung")) < CDbl(beste("Leistung")) OrElse
               (CDbl(row("Leistung")) = CDbl(beste("Leistung")) AndAlso CDbl(row("Nenndrehzahl")) < CDbl(beste("Nenndrehzahl"))) Then beste = row
        Next
        If beste Is Nothing Then
            Dim fehler As New List(Of String)
            If fan.Konsole.Fehler IsNot Nothing Then fehler.AddRange(fan.Konsole.Fehler)
            If fehler.Count = 0 Then fehler.Add("")
            fehler.Add("Kein Motor: " & leistung.ToString("0.00") & " kW, " & drehzahl.ToString("0") & " 1/min" & If(atex, ", ATEX", ""))
            fan.Konsole.Fehler = fehler.ToArray()
            Return
        End If
        Dim motoren() As obj_Motor = Nothing
        fMotorListe(New Ausgabe, motoren, "Artikelnr = '" & CStr(beste("Artikelnr")).Replace("'", "''") & "'", beste.Table, 0, 0, 0, 0, 0, 0, "", True)
        fan.Motor = motoren(1)
    End Sub

    ''' <summary>
    ''' Works out the fan's weight and price: the parts of impeller, housing and inlet box anew,
    ''' Vorgabe.Gewicht the fan (impeller, housing, inlet box, shaft and bearings; a block bearing
    ''' unit weighs as the two plummer blocks and a third more for its housing), and Vorgabe.Preis
    ''' the type's list price plus the whole weight with console and motor at the price per kg of
    ''' the fan's material (material price list).
    ''' </summary>
    Public Sub GewichtPreisBerechnen(ByRef fan As obj_Ventilator, ByVal werkstoffe() As obj_Werkstoff, ByVal preise() As Decimal, ByVal codes() As obj_AKZ3, ByVal stufen() As Boolean, ByVal pfade As obj_Daten, ByVal reserve As Decimal)
        VentilatorLaufradNummerWählen_LT_optimieren(fan, False, Nothing, Nothing)
        Dim lager As Decimal = fan.Konsole.Masse.Festlager.Gew + fan.Konsole.Masse.Loslager.Gew
        If fan.Vorgabe.Ausführung.Blocklager = 1 Then lager = Math.Round(lager * 4D / 3D, 1)
        fan.Vorgabe.Gewicht = Math.Round(fan.Laufrad.Gewicht.m_Lr + fan.Gehäuse.Gewicht.m_Geh + fan.Ansaugkasten.Masse.m + fan.Welle.m + lager, 1)
        Dim konsole As Decimal = fan.Konsole.Gewicht.m_Kon + fan.Konsole.Gewicht.m_GRahmen
        Dim gesamt As Decimal = fan.Vorgabe.Gewicht + konsole + CDec(fan.Motor.Gewicht)
        Dim typpreis As Decimal = 0D
        For Each row As DataRow In DataFiles.Load("Preise.xml").Tables("43608").Rows
            If CStr(row("Typ")) = fan.Vorgabe.TYP Then typpreis = CDec(row("Preis"))
        Next
        Dim kiloPreis As Decimal = 0D
        Dim zeile As Integer = Werkstoffzeile(fan.Laufrad.Gewicht.Mat_T, fan.Vorgabe.Ausführung.MaterialGruppe)
        For Each row As DataRow In Tabelle("Preise").Rows
            If CInt(row("Nr")) = zeile Then kiloPreis = CDec(row("Preis"))
        Next
        fan.Vorgabe.Preis = Math.Round(typpreis + gesamt * kiloPreis, 2)
    End Sub

    ' Working data and sound of every operating point; the unused points keep an empty density.
    Private Shared Sub Punkte(ByRef fan As obj_Ventilator)
        If fan.BP Is Nothing Then Return
        Dim ausgabe As New Ausgabe
        For i As Integer = 0 To UBound(fan.BP)
            If i <= fan.nBP Then
                ausgabe.BerechneBP(fan, i)
            ElseIf fan.BP(i).Daten.Rho Is Nothing Then
                fan.BP(i).Daten.Rho = New Single() {0}
            End If
        Next
    End Sub

End Class
End Namespace
