' Stand-in for the maker's RVent1 library (class Laufrad1), written from its callers in the
' program: the impeller selection, the checks, strength, weights and prices of the design form
' (FanCalculator.RecalculateSettings, ItemListForm) and the type list LRVO (SettingsForm). It works
' on the shipped catalogue (Katalog.xml: types 22632, characteristic sets 43587), materials
' (Werkstoffe.xml) and prices (Preise.xml: type prices 43608) with the fan laws and plain
' mechanics; the type list is the DataSet XML file Typen.xml in the program's Data folder.
' Lengths are in metres, masses in kg, speeds in 1/min, powers in kW, stresses in N/mm².
Imports RVent2

Namespace RVent1
Partial Public Class Laufrad1

    ' Air as the program presets an operating point: 101325 Pa, and the gas constant (J/(kg K))
    ' that gives it 1.205 kg/m³ at 20 °C, R = P / (rho (20 + 273)).
    Private Const Luftdruck As Single = 101325
    Private Const Luftkonstante As Single = CSng(101325 / (1.205 * 293))
    ' Steel (t/m³) when no material is known.
    Private Const Stahldichte As Double = 7.85
    ' Allowed torsional stress of the shaft (N/mm²).
    Private Const Torsion As Double = 25
    ' Overspeed of the strength check.
    Private Const Ueberdrehzahl As Double = 1.2
    ' Types file of the LRVO records.
    Private Const TypenDatei As String = "Typen.xml"

    ' Standard impeller diameters (mm), Renard series R20.
    Private Shared ReadOnly Normdurchmesser() As Decimal = {200D, 224D, 250D, 280D, 315D, 355D, 400D, 450D, 500D, 560D, 630D, 710D, 800D, 900D, 1000D, 1120D, 1250D, 1400D, 1600D}
    ' Power numbers P/n (kW per 1/min) of the bearing sizes 1, 2, ...
    Private Shared ReadOnly Leistungsnummern() As Single = {0.002F, 0.005F, 0.01F, 0.02F, 0.05F, 0.1F, 0.2F}

#Region "Selection"

    ''' <summary>
    ''' Chooses the impeller for the fan's duty point (V1 in m³/s, dPt in Pa at the inlet
    ''' temperature T1 in °C): among the catalogue types of the fan's type, or else of its series,
    ''' design and frequency, those whose curve reaches the point at a speed up to their top speed
    ''' (and up to Nb when a speed is given); the cheapest by the type price list wins, then the
    ''' smallest. The fan gets type, curve numbers, diameter, speed (rounded up to whole 1/min,
    ''' so the fan reaches the point again at its own speed) and shaft power (with the reserve in
    ''' percent); a fan without a material group gets the first one. Meldung lists the errors (Nr
    ''' below 100) when no type fits.
    ''' </summary>
    Public Sub VentilatorLaufradNummerWählen(ByRef fan As obj_Ventilator, ByVal preise() As Decimal, ByVal codes() As obj_AKZ3, ByVal optionen() As Boolean, ByVal pfade As obj_Daten, ByVal reserve As Decimal)
        Dim meldungen As New List(Of obj_Meldung)
        If String.IsNullOrEmpty(fan.Vorgabe.Ausführung.MaterialGruppe) Then
            fan.Vorgabe.Ausführung.MaterialGruppe = CStr(Tabelle("Werkstoffe").Rows(0)("Gruppe"))
        End If
        Dim v As Double = CDbl(fan.Vorgabe.V1)
        Dim dp As Double = CDbl(fan.Vorgabe.dPt)
        If v <= 0 OrElse dp <= 0 Then
            meldungen.Add(Meldung(1, "Volumenstrom und Druck fehlen", ""))
            fan.Meldung = meldungen.ToArray()
            Return
        End If
        Dim rho As Double = Dichte(fan)

        Dim bester As DataRow = Nothing
        Dim besteDrehzahl As Double = 0
        Dim bestePreis As Decimal = Decimal.MaxValue
        For Each row As DataRow In Kandidaten(fan.Vorgabe)
            Dim n As Double = Drehzahl(row, v, dp, rho)
            Dim grenze As Double = CDbl(row("nmax"))
            If fan.Vorgabe.Nb > 0 Then grenze = Math.Min(grenze, CDbl(fan.Vorgabe.Nb))
            ' Speeds count in whole 1/min, as the fan gets its speed rounded up below.
            If n <= 0 OrElse Math.Ceiling(n) > Math.Ceiling(grenze) Then Continue For
            Dim preis As Decimal = Typpreis(CStr(row("Typ")))
            If bester Is Nothing OrElse preis < bestePreis OrElse (preis = bestePreis AndAlso CDbl(row("D2")) < CDbl(bester("D2"))) Then
                bester = row
                besteDrehzahl = n
                bestePreis = preis
            End If
        Next
        If bester Is Nothing Then
            meldungen.Add(Meldung(2, "Kein Laufrad erreicht den Betriebspunkt", ": " & v.ToString("0.###") & " m³/s, " & dp.ToString("0") & " Pa"))
            fan.Meldung = meldungen.ToArray()
            Return
        End If

        Dim d2 As Decimal = CDec(bester("D2"))
        With fan.Vorgabe
            .TYP = CStr(bester("Typ"))
            .ID = .TYP
            If String.IsNullOrEmpty(.BAUREIHE) Then .BAUREIHE = CStr(bester("Baureihe"))
            If String.IsNullOrEmpty(.BAUFORM) Then .BAUFORM = CStr(bester("Bauform"))
            .Knr_dp = CInt(bester("Knr_dp"))
            .Knr_Pw = CInt(bester("Knr_Pw"))
            .D2smin = d2
            .D2smax = d2
            .Nb = CDec(Math.Ceiling(besteDrehzahl))
        End With
        fan.Kennlinie.Knr_dp = fan.Vorgabe.Knr_dp
        fan.Kennlinie.Knr_Pw = fan.Vorgabe.Knr_Pw
        With fan.Laufrad.Masse
            .D2s = d2
            If .D1s = 0 Then .D1s = Math.Round(0.7D * d2, 3)
            If .b1 = 0 Then .b1 = Math.Round(0.12D * d2, 3)
            If .b2 = 0 Then .b2 = Math.Round(0.08D * d2, 3)
        End With
        With fan.LufttechnischeDaten
            .V_1 = fan.Vorgabe.V1
            .Nb = fan.Vorgabe.Nb
            .PM = CDec(Math.Round(Wellenleistung(fan.Vorgabe.Knr_Pw, CDbl(d2), v, CDbl(fan.Vorgabe.Nb), rho) * (1 + CDbl(reserve) / 100), 3))
        End With
        fan.Meldung = meldungen.ToArray()
    End Sub

    ''' <summary>
    ''' The standard impeller diameters around a given one (mm, as the design form's table shows
    ''' them): werte is filled in order, starting two sizes below the nearest standard size. The
    ''' list is the same for double-inlet impellers.
    ''' </summary>
    Public Sub LaufraddurchmesserListe(ByVal d2 As Decimal, ByVal doppelseitig As Boolean, ByVal werte() As Decimal, ByVal pfade As obj_Daten)
        Dim naechster As Integer = 0
        For i As Integer = 0 To Normdurchmesser.Length - 1
            If Math.Abs(Normdurchmesser(i) - d2) < Math.Abs(Normdurchmesser(naechster) - d2) Then naechster = i
        Next
        Dim start As Integer = Math.Max(0, Math.Min(naechster - 2, Normdurchmesser.Length - werte.Length))
        For k As Integer = 0 To werte.Length - 1
            If start + k < Normdurchmesser.Length Then werte(k) = Normdurchmesser(start + k)
        Next
    End Sub

#End Region

#Region "Weights, checks and results"

    ''' <summary>
    ''' Works out the parts of impeller, housing and inlet box: on the first pass (erstmals) the
    ''' dimensions and sheet thicknesses still 0 get their standard values from the diameter D2;
    ''' every pass computes surface, mass and moment of inertia of each part from its dimensions
    ''' and the density of its material (weight matrix, t/m³, row = material in the material
    ''' list), and the impeller totals.
    ''' </summary>
    Public Sub VentilatorLaufradNummerWählen_LT_optimieren(ByRef fan As obj_Ventilator, ByVal erstmals As Boolean, ByVal preismatrix(,) As Decimal, ByVal gewichtsmatrix(,) As Decimal)
        Dim d2 As Double = CDbl(fan.Laufrad.Masse.D2s)
        If d2 <= 0 Then d2 = CDbl(fan.Vorgabe.D2smax)
        If d2 <= 0 Then Return
        If erstmals Then Grundmasse(fan, CDec(d2))

        Dim gruppe As String = fan.Vorgabe.Ausführung.MaterialGruppe
        With fan.Laufrad
            Dim m As obj_LaufradMasse = .Masse
            Dim d1 As Double = CDbl(m.D1s)
            Dim schaufeln As Integer = If(fan.Vorgabe.SZ > 0, fan.Vorgabe.SZ, 10)
            .Masse.SpZ = schaufeln
            ' Disc-shaped parts: carrier disc, cover disc, cone and cover ring.
            Teil(.Gewicht.o_T, .Gewicht.m_T, .Gewicht.I_T, Math.PI / 4 * d2 * d2, m.s_T, d2, 0, .Gewicht.Mat_T, gruppe, gewichtsmatrix)
            Teil(.Gewicht.o_D, .Gewicht.m_D, .Gewicht.I_D, Math.PI / 4 * (d2 * d2 - d1 * d1), m.s_D, d2, d1, .Gewicht.Mat_D, gruppe, gewichtsmatrix)
            Teil(.Gewicht.o_Tv, .Gewicht.m_Tv, .Gewicht.I_Tv, Math.PI / 4 * (CDbl(m.TS_D2TV) ^ 2), m.s_TV, CDbl(m.TS_D2TV), 0, .Gewicht.Mat_Tv, gruppe, gewichtsmatrix)
            Teil(.Gewicht.o_K, .Gewicht.m_K, .Gewicht.I_K, Math.PI * CDbl(m.dK) * CDbl(m.lK), m.s_K, CDbl(m.dK), CDbl(m.dK), .Gewicht.Mat_K, gruppe, gewichtsmatrix)
            Teil(.Gewicht.o_DR, .Gewicht.m_DR, .Gewicht.I_DR, Math.PI * d1 * CDbl(m.bDr), m.s_Dr, d1, d1, .Gewicht.Mat_DR, gruppe, gewichtsmatrix)
            ' Inlet nozzle: a cylinder of the eye diameter and a tenth of D2 long.
            Teil(.Gewicht.o_Dü, .Gewicht.m_Dü, .Gewicht.I_Dü, Math.PI * d1 * 0.1 * d2, m.s_Dü, d1, d1, .Gewicht.Mat_Dü, gruppe, gewichtsmatrix)
            ' Blades between eye and outlet, as wide as the mean of b1 and b2.
            Teil(.Gewicht.o_S, .Gewicht.m_S, .Gewicht.I_S, schaufeln * (d2 - d1) / 2 * CDbl(m.b1 + m.b2) / 2, m.s_sch, d2, d1, .Gewicht.Mat_S, gruppe, gewichtsmatrix)
            ' Stiffening rings inside and outside: height times circumference.
            Teil(.Gewicht.o_SRi, .Gewicht.m_SRi, .Gewicht.I_SRi, Math.PI * d1 * CDbl(m.Sr1h), m.Sr1s, d1, d1, .Gewicht.Mat_SRi, gruppe, gewichtsmatrix)
            Teil(.Gewicht.o_SRa, .Gewicht.m_SRa, .Gewicht.I_SRa, Math.PI * d2 * CDbl(m.Sr2h), m.Sr2s, d2, d2, .Gewicht.Mat_SRa, gruppe, gewichtsmatrix)
            ' Pre-swirl vanes: a ring of the eye diameter.
            Teil(.Gewicht.o_V, .Gewicht.m_V, .Gewicht.I_V, Math.PI / 4 * d1 * d1 * 0.5, m.s_schV, d1, 0, .Gewicht.Mat_V, gruppe, gewichtsmatrix)
            ' Hub: a solid ring of a fifth of D2 and a tenth of D2 long.
            Dim nabe As Double = 0.2 * d2
            .Gewicht.o_N = CDec(Math.Round(Math.PI * nabe * 0.1 * d2, 4))
            .Gewicht.m_N = CDec(Math.Round(Math.PI / 4 * nabe * nabe * 0.1 * d2 * Dichte(.Gewicht.Mat_N, gruppe, gewichtsmatrix) * 1000, 3))
            .Gewicht.I_N = CDec(Math.Round(CDbl(.Gewicht.m_N) * nabe * nabe / 8, 5))
            With .Gewicht
                .o_Lr = .o_N + .o_T + .o_Tv + .o_K + .o_D + .o_DR + .o_Dü + .o_S + .o_SRi + .o_SRa + .o_V
                .m_Lr = .m_N + .m_T + .m_Tv + .m_K + .m_D + .m_DR + .m_Dü + .m_S + .m_SRi + .m_SRa + .m_V
                .I_Lr = .I_N + .I_T + .I_Tv + .I_K + .I_D + .I_DR + .I_Dü + .I_S + .I_SRi + .I_SRa + .I_V
            End With
        End With

        ' Housing: two side walls of 1.8 D2 square, the scroll wrapper 1.5 D2 across and as wide as
        ' the housing, the cover at the outlet and the frame flange; the total is the housing row.
        Dim breite As Double = 2.5 * CDbl(fan.Laufrad.Masse.b2) + 0.1
        With fan.Gehäuse
            Dim seite As Double = 0.8 * (1.8 * d2) ^ 2
            Blech(.Gewicht.o_GS, .Gewicht.m_GS, 2 * seite, .Masse.sSp, .Gewicht.Mat_GS, gruppe, gewichtsmatrix)
            Blech(.Gewicht.o_GV, .Gewicht.m_GV, Math.PI * 1.5 * d2 * breite, .Masse.sGV, .Gewicht.Mat_GV, gruppe, gewichtsmatrix)
            Blech(.Gewicht.o_GD, .Gewicht.m_GD, 0.9 * d2 * breite, .Masse.sGD, .Gewicht.Mat_GD, gruppe, gewichtsmatrix)
            Blech(.Gewicht.o_GR, .Gewicht.m_GR, 4 * 0.05 * 1.2 * d2, .Masse.sGR, .Gewicht.Mat_GR, gruppe, gewichtsmatrix)
            Blech(.Gewicht.o_Gvst, .Gewicht.m_Gvst, Math.PI * 1.5 * d2 * CDbl(.Masse.bGvst), .Masse.sGV, .Gewicht.Mat_Gvst, gruppe, gewichtsmatrix)
            Blech(.Gewicht.o_GTfl, .Gewicht.m_GTfl, Math.PI * 0.6 * d2 * CDbl(.Masse.bGTfl), .Masse.sGR, .Gewicht.Mat_GTfl, gruppe, gewichtsmatrix)
            .Gewicht.o_GTfl_red = Math.Round(0.8D * .Gewicht.o_GTfl, 4)
            .Gewicht.o_Geh = .Gewicht.o_GS + .Gewicht.o_GV + .Gewicht.o_GD + .Gewicht.o_GR + .Gewicht.o_Gvst + .Gewicht.o_GTfl
            .Gewicht.m_Geh = .Gewicht.m_GS + .Gewicht.m_GV + .Gewicht.m_GD + .Gewicht.m_GR + .Gewicht.m_Gvst + .Gewicht.m_GTfl
            ' Outer and inner skin of the housing have the housing's surface.
            .Gewicht.o_Geha = .Gewicht.o_Geh
            .Gewicht.o_Gehi = .Gewicht.o_Geh
        End With

        ' Inlet box: four walls of 1.2 D2 by 0.6 of that, only with an inlet box.
        With fan.Ansaugkasten.Masse
            If fan.Vorgabe.Ausführung.Ansaugkasten Then
                Blech(.O, .m, 4 * (1.2 * d2) * (0.72 * d2), .s, .Mat, gruppe, gewichtsmatrix)
            Else
                .O = 0
                .m = 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Checks the impeller and lays out the console: the strength of six load cases (carrier
    ''' disc, blades and hub at speed and at overspeed, with the yield stress of the disc material
    ''' at 20 °C and at the highest temperature TBmax), and the console and base frame for a shaft
    ''' height that is the reserve (m) when given, else three quarters of D2. A load case with a
    ''' safety below 1 adds a warning (Nr 101) to Meldung.
    ''' </summary>
    Public Sub VentilatorLaufradNummerKontrolle_Lueftung(ByRef fan As obj_Ventilator, ByVal werkstoffe() As obj_Werkstoff, ByVal preise() As Decimal, ByVal codes() As obj_AKZ3, ByVal optionen() As Boolean, ByVal pfade As obj_Daten, ByVal reserve As Decimal)
        Dim d2 As Double = CDbl(fan.Laufrad.Masse.D2s)
        Dim n As Double = CDbl(fan.Vorgabe.Nb)
        Dim gruppe As String = fan.Vorgabe.Ausführung.MaterialGruppe
        Dim rhoStahl As Double = Dichte(fan.Laufrad.Gewicht.Mat_T, gruppe, Nothing) * 1000
        Dim re As Double = Streckgrenze(fan.Laufrad.Gewicht.Mat_T, gruppe)
        Dim reWarm As Double = re * Math.Max(0.3, 1 - 0.0015 * Math.Max(0, CDbl(fan.Vorgabe.TBmax) - 20))
        Dim u2 As Double = Math.PI * d2 * n / 60
        ' Centre stress of a rotating disc (3 + nu) / 8 rho u2², blades at half of it, hub at a third.
        Dim scheibe As Double = (3 + 0.3) / 8 * rhoStahl * u2 * u2 / 1000000.0
        Dim spannungen() As Double = {scheibe, scheibe * Ueberdrehzahl ^ 2, scheibe / 2, scheibe / 2 * Ueberdrehzahl ^ 2, scheibe / 3, scheibe / 3 * Ueberdrehzahl ^ 2}

        Dim festigkeit As obj_Festigkeit
        festigkeit.sigmaS = New Decimal(5, 0) {}
        festigkeit.sigmaS_EF = New Decimal(5, 0) {}
        festigkeit.nyS = New Decimal(5, 0) {}
        festigkeit.nyS_EF = New Decimal(5, 0) {}
        Dim meldungen As New List(Of obj_Meldung)
        If fan.Meldung IsNot Nothing Then meldungen.AddRange(fan.Meldung)
        Dim zuSchwach As Boolean = False
        For k As Integer = 0 To 5
            festigkeit.sigmaS(k, 0) = CDec(re)
            festigkeit.sigmaS_EF(k, 0) = CDec(Math.Round(reWarm, 1))
            festigkeit.nyS(k, 0) = Sicherheit(re, spannungen(k))
            festigkeit.nyS_EF(k, 0) = Sicherheit(reWarm, spannungen(k))
            If festigkeit.nyS_EF(k, 0) < 1D Then zuSchwach = True
        Next
        fan.Laufrad.Festigkeit = festigkeit
        If zuSchwach Then meldungen.Add(Meldung(101, "Festigkeit des Laufrads nicht ausreichend", ""))
        fan.Meldung = meldungen.ToArray()

        ' Console: a welded box of side plates as high as the shaft and as wide as 1.2 D2, on a
        ' base frame of U-profiles; motor base, bearings and coupling by the shaft diameter.
        Dim hoehe As Double = If(reserve > 0, CDbl(reserve), Math.Max(0.25, 0.75 * d2))
        Dim breite As Double = 1.2 * d2
        Dim laenge As Double = 2 * d2 + 0.5
        Dim welle As Double = Math.Max(0.02, CDbl(fan.Welle.D))
        With fan.Konsole
            .Masse.hAchse = CDec(Math.Round(hoehe, 3))
            If .Masse.sK = 0 Then .Masse.sK = 0.008D
            Dim mat As String = .Gewicht.Mat_Kon
            If String.IsNullOrEmpty(.Gewicht.Mat_GRahmen) Then .Gewicht.Mat_GRahmen = mat
            If String.IsNullOrEmpty(.Gewicht.Typ_GRahmen) Then .Gewicht.Typ_GRahmen = "U100"
            Dim platte As Double = 2 * hoehe * breite + breite * breite
            .Gewicht.o_Kon = CDec(Math.Round(platte, 3))
            .Gewicht.m_Kon = CDec(Math.Round(platte * CDbl(.Masse.sK) * Dichte(mat, gruppe, Nothing) * 1000, 2))
            .Gewicht.o_Kona = .Gewicht.o_Kon
            .Gewicht.o_Koni = .Gewicht.o_Kon
            ' U100 weighs 10.6 kg/m and has 0.372 m² of surface per metre.
            .Gewicht.o_GRahmen = CDec(Math.Round(2 * (laenge + breite) * 0.372, 3))
            .Gewicht.m_GRahmen = CDec(Math.Round(2 * (laenge + breite) * 10.6, 2))
            .Masse.MotorUnterlage.Typ = "P" & Math.Round(welle * 1000).ToString("0")
            .Masse.MotorUnterlage.U3 = 0.01D
            .Masse.MotorUnterlage.O = CDec(Math.Round(2 * 0.3 * breite, 3))
            .Masse.MotorUnterlage.Gew = CDec(Math.Round(0.3 * breite * 0.01 * 7850, 2))
            .Masse.MotorUnterlage.Anz = 1
            .Masse.LagerUnterlage = .Masse.MotorUnterlage
            .Masse.LagerUnterlage.Anz = If(fan.Vorgabe.Ausführung.Doppelseitig, 2, 1)
            ' Plummer blocks grow with the shaft: about 30 kg per 100 mm of bore squared.
            Dim lager As String = "SN" & Math.Round(welle * 1000).ToString("0")
            Dim lagergewicht As Decimal = CDec(Math.Round(3 + 30 * (welle / 0.1) ^ 2, 1))
            .Masse.Festlager.Lager = lager
            .Masse.Festlager.Gew = lagergewicht
            .Masse.Loslager.Lager = lager
            .Masse.Loslager.Gew = lagergewicht
            .Masse.Kupplung.Typ = "K" & Math.Round(welle * 1000).ToString("0")
            .Masse.Kupplung.Gew = CDec(Math.Round(2 + 20 * (welle / 0.1) ^ 2, 1))
            ' The console's error list starts anew; slot 0 is kept for the motor dialog's weight warning.
            .Fehler = New String(0) {""}
        End With
    End Sub

    ''' <summary>
    ''' Prepares the results after the checks: the shaft for the torque of the motor power (or
    ''' of the shaft power when no motor is chosen) at the fan speed, rounded up to 5 mm and kept
    ''' when larger, with its mass and inertia, and the start-up data of the motor: rated and
    ''' starting torque, load torque, inertia of impeller and shaft and the run-up time.
    ''' </summary>
    Public Sub VentilatorLaufradNummerWählen_LT_aufbereiten(ByRef fan As obj_Ventilator)
        Dim d2 As Double = CDbl(fan.Laufrad.Masse.D2s)
        Dim n As Double = CDbl(fan.Vorgabe.Nb)
        Dim leistung As Double = If(fan.Motor.Leistung > 0, CDbl(fan.Motor.Leistung), CDbl(fan.LufttechnischeDaten.PM))
        If n <= 0 Then Return
        Dim moment As Double = 9550 * leistung / n
        ' d = (16 M / (pi tau))^(1/3), M in N mm, tau in N/mm².
        Dim d As Double = Math.Ceiling((16 * moment * 1000 / (Math.PI * Torsion)) ^ (1 / 3) / 5) * 5 / 1000
        d = Math.Max(d, 0.02)
        With fan.Welle
            If CDbl(.D) < d Then .D = CDec(d)
            If .L = 0 Then .L = CDec(Math.Round(0.5 + 0.5 * d2, 3))
            If String.IsNullOrEmpty(.Mat) Then .Mat = fan.Laufrad.Gewicht.Mat_N
            .m = CDec(Math.Round(Math.PI / 4 * CDbl(.D) ^ 2 * CDbl(.L) * Dichte(.Mat, fan.Vorgabe.Ausführung.MaterialGruppe, Nothing) * 1000, 2))
            .I = CDec(Math.Round(CDbl(.m) * CDbl(.D) ^ 2 / 8, 5))
        End With
        Dim motorDrehzahl As Double = If(fan.Motor.Nenndrehzahl > 0, CDbl(fan.Motor.Nenndrehzahl), n)
        Dim traegheit As Double = CDbl(fan.Laufrad.Gewicht.I_Lr + fan.Welle.I)
        With fan.LufttechnischeDaten
            .M_NM = CDec(Math.Round(9550 * leistung / motorDrehzahl, 1))
            .M_As = 2 * .M_NM
            .M_Ad = CDec(Math.Round(moment, 1))
            .M_Inm = CDec(Math.Round(traegheit, 4))
            .M_i = CDec(Math.Round(motorDrehzahl / n, 3))
            ' Run-up with the starting torque less a third of the load torque.
            Dim beschleunigung As Double = CDbl(.M_As) - CDbl(.M_Ad) / 3
            If beschleunigung > 0 Then .M_tAnps = CDec(Math.Round(traegheit * 2 * Math.PI * n / 60 / beschleunigung, 2))
        End With
    End Sub

    ''' <summary>
    ''' The bearing size for the power number P/n (kW per 1/min): the smallest size whose number
    ''' reaches pnSoll (the largest when none does), its number and the bearing design text.
    ''' </summary>
    Public Sub LeistungsnummerWaehlen(ByRef pnNr As Integer, ByRef pnIst As Single, ByVal pnSoll As Decimal, ByRef ausfuehrung As String, ByVal bauform As String, ByVal pfade As obj_Daten)
        Dim i As Integer = 0
        Do While i < Leistungsnummern.Length - 1 AndAlso Leistungsnummern(i) < pnSoll
            i += 1
        Loop
        pnNr = i + 1
        pnIst = Leistungsnummern(i)
        ausfuehrung = "L" & pnNr.ToString()
    End Sub

#End Region

#Region "Type list LRVO"

    ''' <summary>
    ''' The series of the type list (liste is filled from the start; the slots left are empty):
    ''' the series of the catalogue in their order.
    ''' </summary>
    Public Sub FillArray(ByRef liste() As String, ByVal pfade As obj_Daten)
        Dim reihen As New List(Of String)
        For Each row As DataRow In Katalog().Rows
            Dim reihe As String = CStr(row("Baureihe"))
            If Not reihen.Contains(reihe) Then reihen.Add(reihe)
        Next
        For i As Integer = 0 To UBound(liste)
            If i < reihen.Count Then liste(i) = reihen(i) Else liste(i) = ""
        Next
    End Sub

    ''' <summary>
    ''' Reads the stored type records (table LRVO) of one series into daten.
    ''' </summary>
    Public Sub sql_read_into_dataset(ByVal daten As DataSet, ByVal baureihe As String, ByVal pfade As obj_Daten)
        FillSelectedData(daten, Nothing, pfade)
        Dim ziel As DataTable = daten.Tables("LRVO")
        Dim ablage As DataTable = Typenablage().Tables("LRVO")
        If ablage Is Nothing Then Return
        For Each row As DataRow In ablage.Rows
            If Convert.ToString(row("BAUREIHE")) = baureihe Then ziel.ImportRow(row)
        Next
    End Sub

    ''' <summary>
    ''' Writes the type record of daten (the last row of LRVO) into the type list under its ID and
    ''' series. Returns 0 when written, 4 when a record with that ID exists in the series and
    ''' ueberschreiben is not set (with it, the old record is replaced), 5 when there is no record
    ''' or ID to write or the list cannot be written.
    ''' </summary>
    Public Function sql_write_Typen(ByVal daten As DataSet, ByVal id As String, ByVal ueberschreiben As Boolean, ByVal pfade As obj_Daten) As Integer
        Dim quelle As DataTable = daten.Tables("LRVO")
        If quelle Is Nothing OrElse quelle.Rows.Count = 0 OrElse String.IsNullOrEmpty(id) Then Return 5
        Dim satz As DataRow = quelle.Rows(quelle.Rows.Count - 1)
        Try
            Dim ablage As DataSet = Typenablage()
            FillSelectedData(ablage, Nothing, pfade)
            Dim liste As DataTable = ablage.Tables("LRVO")
            For i As Integer = liste.Rows.Count - 1 To 0 Step -1
                Dim alt As DataRow = liste.Rows(i)
                If Convert.ToString(alt("ID")) = id AndAlso Convert.ToString(alt("BAUREIHE")) = Convert.ToString(satz("BAUREIHE")) Then
                    If Not ueberschreiben Then Return 4
                    liste.Rows.RemoveAt(i)
                End If
            Next
            liste.ImportRow(satz)
            DataFiles.Save(ablage, TypenDatei)
            Return 0
        Catch ex As Exception
            Return 5
        End Try
    End Function

    ''' <summary>
    ''' Loads the fan's impeller for the design form: the type record (series and type of its
    ''' specification) from the type list, when one is stored, goes into table LRVO of daten and
    ''' its values into the fan; the impeller is then that of the type in the catalogue (diameter
    ''' and curve numbers, when the fan has none yet), with its inlet flow (the specified flow),
    ''' part masses, strength check, console and shaft worked out as the design members do.
    ''' Returns 1 when a record or the
    ''' catalogue type was found, else 0.
    ''' </summary>
    Public Function VentilatorLaden(ByVal daten As DataSet, ByRef fan As obj_Ventilator, ByVal zuordnung(,) As String, ByVal pfade As obj_Daten) As Integer
        sql_read_into_dataset(daten, fan.Vorgabe.BAUREIHE, pfade)
        Dim gefunden As Boolean = False
        Dim liste As DataTable = daten.Tables("LRVO")
        For i As Integer = liste.Rows.Count - 1 To 0 Step -1
            Dim satz As DataRow = liste.Rows(i)
            If Convert.ToString(satz("TYP")) <> fan.Vorgabe.TYP Then Continue For
            With fan.Vorgabe
                .ID = Convert.ToString(satz("ID"))
                .BAUFORM = Convert.ToString(satz("BAUFORM"))
                .V1 = Wert(satz, "V1")
                .dPt = Wert(satz, "dPt")
                .Nb = Wert(satz, "Nb")
                .T1 = Wert(satz, "T1")
                .TBmax = Wert(satz, "TBmax")
                .Frequenz = CInt(Wert(satz, "Frequenz"))
            End With
            If Not IsDBNull(satz("Freigabe")) Then fan.Freigabe = CInt(satz("Freigabe"))
            gefunden = True
            Exit For
        Next
        For Each row As DataRow In Katalog().Rows
            If CStr(row("Typ")) <> fan.Vorgabe.TYP Then Continue For
            If fan.Laufrad.Masse.D2s = 0 Then fan.Laufrad.Masse.D2s = CDec(row("D2"))
            If fan.Vorgabe.Knr_dp = 0 Then fan.Vorgabe.Knr_dp = CInt(row("Knr_dp"))
            If fan.Vorgabe.Knr_Pw = 0 Then fan.Vorgabe.Knr_Pw = CInt(row("Knr_Pw"))
            If String.IsNullOrEmpty(fan.Vorgabe.Ausführung.MaterialGruppe) Then
                fan.Vorgabe.Ausführung.MaterialGruppe = CStr(Tabelle("Werkstoffe").Rows(0)("Gruppe"))
            End If
            fan.LufttechnischeDaten.V_1 = fan.Vorgabe.V1
            VentilatorLaufradNummerWählen_LT_optimieren(fan, True, Nothing, Nothing)
            VentilatorLaufradNummerKontrolle_Lueftung(fan, Nothing, Nothing, Nothing, Nothing, pfade, 0)
            VentilatorLaufradNummerWählen_LT_aufbereiten(fan)
            gefunden = True
            Exit For
        Next
        Return If(gefunden, 1, 0)
    End Function

#End Region

#Region "Helpers"

    ' Catalogue types that can carry the fan: of its type when one is given (preferring its
    ' design), else of its series, design and frequency (an empty one matches every type).
    Private Function Kandidaten(ByVal vorgabe As obj_VorgabeListe) As List(Of DataRow)
        Dim liste As New List(Of DataRow)
        Dim zeilen As DataRowCollection = Katalog().Rows
        If Not String.IsNullOrEmpty(vorgabe.TYP) Then
            For Each row As DataRow In zeilen
                If CStr(row("Typ")) = vorgabe.TYP AndAlso CStr(row("Bauform")) = vorgabe.BAUFORM Then liste.Add(row)
            Next
            If liste.Count = 0 Then
                For Each row As DataRow In zeilen
                    If CStr(row("Typ")) = vorgabe.TYP Then liste.Add(row)
                Next
            End If
            Return liste
        End If
        For Each row As DataRow In zeilen
            If Not String.IsNullOrEmpty(vorgabe.BAUREIHE) AndAlso CStr(row("Baureihe")) <> vorgabe.BAUREIHE Then Continue For
            If Not String.IsNullOrEmpty(vorgabe.BAUFORM) AndAlso CStr(row("Bauform")) <> vorgabe.BAUFORM Then Continue For
            If vorgabe.Frequenz > 0 AndAlso CInt(row("Frequenz")) <> vorgabe.Frequenz Then Continue For
            liste.Add(row)
        Next
        Return liste
    End Function

    ' The speed (1/min) at which the type delivers v (m³/s) against p (Pa) at the density rho:
    ' its pressure curve solved as the chart does it (Ausgabe.Kurvendrehzahl), 0 when out of reach.
    Private Function Drehzahl(ByVal row As DataRow, ByVal v As Double, ByVal p As Double, ByVal rho As Double) As Double
        Dim punkte As List(Of Double()) = Kurve(CInt(row("Knr_dp")))
        Return Ausgabe.Kurvendrehzahl(punkte.ConvertAll(Function(x) CSng(x(0))).ToArray(), punkte.ConvertAll(Function(x) CSng(x(1))).ToArray(), CDbl(row("D2")), v, p, rho)
    End Function

    ' Shaft power (kW) from the power set: lambda(phi) rho/2 u2³ A.
    Private Function Wellenleistung(ByVal knrPw As Integer, ByVal d2 As Double, ByVal v As Double, ByVal n As Double, ByVal rho As Double) As Double
        If n <= 0 Then Return 0
        Dim flaeche As Double = Math.PI / 4 * d2 * d2
        Dim u2 As Double = Math.PI * d2 * n / 60
        Dim phi As Double = v / (flaeche * u2)
        Dim punkte As List(Of Double()) = Kurve(knrPw)
        Dim lambda As Double = 0
        If punkte.Count > 0 Then lambda = punkte(punkte.Count - 1)(1)
        For i As Integer = 1 To punkte.Count - 1
            If phi <= punkte(i)(0) Then
                lambda = punkte(i - 1)(1) + (punkte(i)(1) - punkte(i - 1)(1)) * (phi - punkte(i - 1)(0)) / (punkte(i)(0) - punkte(i - 1)(0))
                Exit For
            End If
        Next
        Return lambda * rho / 2 * u2 ^ 3 * flaeche / 1000
    End Function

    ' The points (phi, psi) of a characteristic set.
    Private Shared Function Kurve(ByVal art As Integer) As List(Of Double())
        Dim punkte As New List(Of Double())
        Dim tabelle As DataTable = DataFiles.Load("Katalog.xml").Tables("43587")
        For Each row As DataRow In tabelle.Select("Kenntyp = " & art.ToString(Globalization.CultureInfo.InvariantCulture), "Punkt")
            punkte.Add(New Double() {CDbl(row("Phi")), CDbl(row("Psi"))})
        Next
        Return punkte
    End Function

    ' Gas density at the inlet temperature T1 (°C), as the chart side works out a point's
    ' (Ausgabe.GasdatenSetzen): with the gas of the fan's design point, else with air as the
    ' program presets a point.
    Private Shared Function Dichte(ByVal fan As obj_Ventilator) As Double
        Dim punkt As New obj_Betriebspunkt
        If fan.BP IsNot Nothing AndAlso fan.BP1 <= UBound(fan.BP) Then
            punkt.Vorgabe = fan.BP(fan.BP1).Vorgabe
        Else
            punkt.Vorgabe.P = Luftdruck
            punkt.Vorgabe.R = Luftkonstante
        End If
        punkt.Vorgabe.T = CSng(fan.Vorgabe.T1)
        Ausgabe.GasdatenSetzen(punkt, 0)
        Return punkt.Daten.Rho(0)
    End Function

    ' First-pass dimensions still 0: sheet thicknesses by the diameter, the blade count.
    Private Shared Sub Grundmasse(ByRef fan As obj_Ventilator, ByVal d2 As Decimal)
        Dim blech As Decimal = If(d2 <= 0.4D, 0.003D, 0.004D)
        With fan.Laufrad.Masse
            If .D1s = 0 Then .D1s = Math.Round(0.7D * d2, 3)
            If .b1 = 0 Then .b1 = Math.Round(0.12D * d2, 3)
            If .b2 = 0 Then .b2 = Math.Round(0.08D * d2, 3)
            ' Inlet as wide as the eye; the impeller may be trimmed down to nine tenths of D2.
            If .D3 = 0 Then .D3 = .D1s
            If .D2max = 0 Then .D2max = d2
            If .D2min = 0 Then .D2min = Math.Round(0.9D * d2, 3)
            If .s_T = 0 Then .s_T = blech
            If .s_D = 0 Then .s_D = blech
            If .s_sch = 0 Then .s_sch = blech
            If .s_Dü = 0 Then .s_Dü = 0.002D
            If .Nabe_Typ = 0 Then .Nabe_Typ = 1
            If String.IsNullOrEmpty(.Nabe_Baugroesse) Then .Nabe_Baugroesse = Math.Round(d2 * 100).ToString("0")
        End With
        If fan.Vorgabe.SZ = 0 Then fan.Vorgabe.SZ = 10
        With fan.Gehäuse.Masse
            If .sGV = 0 Then .sGV = 0.003D
            If .sGR = 0 Then .sGR = 0.005D
            If .sSp = 0 Then .sSp = 0.003D
            If .sGD = 0 Then .sGD = 0.003D
            ' Inlet opening of the housing and its inlet ring, a little wider than the eye.
            If .Dö_th = 0 Then .Dö_th = Math.Round(1.05D * fan.Laufrad.Masse.D1s, 3)
            If .Dr1 = 0 Then .Dr1 = Math.Round(1.15D * fan.Laufrad.Masse.D1s, 3)
        End With
        If fan.Ansaugkasten.Masse.s = 0 Then fan.Ansaugkasten.Masse.s = 0.003D
    End Sub

    ' Surface (m²), mass and moment of inertia (kg m², thin ring between the two diameters) of a
    ' sheet part of the given area and thickness; a part without thickness has none.
    Private Sub Teil(ByRef o As Decimal, ByRef m As Decimal, ByRef i As Decimal, ByVal flaeche As Double, ByVal dicke As Decimal, ByVal da As Double, ByVal di As Double, ByVal material As String, ByVal gruppe As String, ByVal matrix(,) As Decimal)
        If dicke <= 0 OrElse flaeche <= 0 Then
            o = 0
            m = 0
            i = 0
            Return
        End If
        o = CDec(Math.Round(flaeche, 4))
        m = CDec(Math.Round(flaeche * CDbl(dicke) * Dichte(material, gruppe, matrix) * 1000, 3))
        i = CDec(Math.Round(CDbl(m) * (da * da + di * di) / 8, 5))
    End Sub

    ' Surface and mass of a housing sheet.
    Private Sub Blech(ByRef o As Decimal, ByRef m As Decimal, ByVal flaeche As Double, ByVal dicke As Decimal, ByVal material As String, ByVal gruppe As String, ByVal matrix(,) As Decimal)
        Dim i As Decimal
        Teil(o, m, i, flaeche, dicke, 0, 0, material, gruppe, matrix)
    End Sub

    ' Density (t/m³) of a material: the weight matrix row of its place in the material list (the
    ' material text starts with its number), the group's first material when none is set.
    Private Shared Function Dichte(ByVal material As String, ByVal gruppe As String, ByVal matrix(,) As Decimal) As Double
        Dim zeile As Integer = Werkstoffzeile(material, gruppe)
        If matrix Is Nothing Then
            For Each row As DataRow In Tabelle("Gewichte").Rows
                If CInt(row("Zeile")) = zeile AndAlso CInt(row("Spalte")) = 0 Then Return CDbl(row("Wert"))
            Next
            Return Stahldichte
        End If
        If zeile > UBound(matrix, 1) OrElse matrix(zeile, 0) <= 0 Then Return Stahldichte
        Return CDbl(matrix(zeile, 0))
    End Function

    ' Yield stress (N/mm²) of a material.
    Private Shared Function Streckgrenze(ByVal material As String, ByVal gruppe As String) As Double
        Dim row As DataRow = Tabelle("Werkstoffe").Rows(Werkstoffzeile(material, gruppe))
        Return CDbl(row("Streckgrenze"))
    End Function

    ' Place of a material in the material list: by its number at the start of the text, else
    ' the first material of the group, else 0.
    Private Shared Function Werkstoffzeile(ByVal material As String, ByVal gruppe As String) As Integer
        Dim rows As DataRowCollection = Tabelle("Werkstoffe").Rows
        If Not String.IsNullOrEmpty(material) Then
            For i As Integer = 0 To rows.Count - 1
                If material.StartsWith(CStr(rows(i)("WstNr")), StringComparison.Ordinal) Then Return i
            Next
        End If
        For i As Integer = 0 To rows.Count - 1
            If CStr(rows(i)("Gruppe")) = gruppe Then Return i
        Next
        Return 0
    End Function

    Private Shared Function Sicherheit(ByVal festigkeit As Double, ByVal spannung As Double) As Decimal
        If spannung <= 0 Then Return 99D
        Return CDec(Math.Round(Math.Min(99, festigkeit / spannung), 2))
    End Function

    Private Shared Function Meldung(ByVal nr As Integer, ByVal text1 As String, ByVal text2 As String) As obj_Meldung
        Dim m As obj_Meldung
        m.Nr = nr
        m.Text1 = text1
        m.Text2 = text2
        Return m
    End Function

    ' List price of a type (price list 43608); types without a price come last.
    Private Shared Function Typpreis(ByVal typ As String) As Decimal
        For Each row As DataRow In DataFiles.Load("Preise.xml").Tables("43608").Rows
            If CStr(row("Typ")) = typ Then Return CDec(row("Preis"))
        Next
        Return Decimal.MaxValue
    End Function

    Private Shared Function Wert(ByVal row As DataRow, ByVal spalte As String) As Decimal
        If IsDBNull(row(spalte)) Then Return 0
        Return CDec(row(spalte))
    End Function

    Private Shared Function Katalog() As DataTable
        Return DataFiles.Load("Katalog.xml").Tables("22632")
    End Function

    ' The type list, or an empty one before the first record is written.
    Private Shared Function Typenablage() As DataSet
        Return DataFiles.LoadOrNew(TypenDatei, "Typen")
    End Function

#End Region

End Class
End Namespace
