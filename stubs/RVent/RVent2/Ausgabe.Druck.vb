' Stand-in for the maker's RVent2 library, written from its callers in the program: the sheet
' renderer of the output (the program's DrawVentilatorSheet for a printer page, a picture or a
' PDF page) as a plain renderer. It draws one planned page of obj_DruckOptionen (SeiteDoc,
' SeiteBPmin, SeiteBPmax at index Seite): a frame, the header texts and type, the page's table or
' curve, the footer and the stamp. Labels are symbols and units; the program's hidden captions
' are not repeated here. The drawing surface is an IBlattflaeche (GdiBlatt here, the program's
' PdfBlatt for PDFsharp pages).
Namespace RVent2

''' <summary>A drawing surface in the units of its page (lines, frames and text).</summary>
Public Interface IBlattflaeche
    Sub Linie(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal dicke As Single, ByVal farbe As Color)
    Sub Rahmen(ByVal x As Single, ByVal y As Single, ByVal breite As Single, ByVal hoehe As Single)
    Sub Text(ByVal s As String, ByVal x As Single, ByVal y As Single, ByVal groesse As Single, ByVal fett As Boolean)
End Interface

''' <summary>A System.Drawing surface (printer page or picture).</summary>
Public Class GdiBlatt
    Implements IBlattflaeche
    Private ReadOnly _g As Graphics
    Public Sub New(ByVal g As Graphics)
        _g = g
    End Sub
    Public Sub Linie(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal dicke As Single, ByVal farbe As Color) Implements IBlattflaeche.Linie
        Using stift As New Pen(farbe, dicke)
            _g.DrawLine(stift, x1, y1, x2, y2)
        End Using
    End Sub
    Public Sub Rahmen(ByVal x As Single, ByVal y As Single, ByVal breite As Single, ByVal hoehe As Single) Implements IBlattflaeche.Rahmen
        _g.DrawRectangle(Pens.Black, x, y, breite, hoehe)
    End Sub
    Public Sub Text(ByVal s As String, ByVal x As Single, ByVal y As Single, ByVal groesse As Single, ByVal fett As Boolean) Implements IBlattflaeche.Text
        Using schrift As New Font(FontFamily.GenericSansSerif, Math.Max(groesse, 1), If(fett, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.World)
            _g.DrawString(s, schrift, Brushes.Black, x, y)
        End Using
    End Sub
End Class

Partial Public Class Ausgabe

    ''' <summary>
    ''' Draws page optionen.Seite of the fan on the surface: the printable area breite x hoehe at
    ''' x0, y0 (the sheet is blattBreite x blattHoehe), stamped with stand.
    ''' </summary>
    Public Sub BlattZeichnen(ByVal f As IBlattflaeche, ByVal fan As obj_Ventilator, ByVal preise As Obj_Preisliste, ByVal optionen As obj_DruckOptionen, ByVal woerterbuch(,) As String, ByVal intern As Boolean, ByVal pfade As obj_Daten, ByVal breite As Single, ByVal hoehe As Single, ByVal x0 As Single, ByVal y0 As Single, ByVal blattBreite As Single, ByVal blattHoehe As Single, ByVal stand As String)
        Dim rand As Single = Math.Min(breite, hoehe) * 0.04F
        Dim x As Single = x0 + rand
        Dim y As Single = y0 + rand
        Dim b As Single = breite - 2 * rand
        Dim h As Single = hoehe - 2 * rand
        Dim zeile As Single = h / 48
        Dim gross As Single = zeile * 0.75F
        f.Rahmen(x, y, b, h)

        Dim art As Integer = 0, von As Integer = 0, bis As Integer = 0
        If optionen.SeiteDoc IsNot Nothing AndAlso optionen.Seite >= 0 AndAlso optionen.Seite <= UBound(optionen.SeiteDoc) Then
            art = optionen.SeiteDoc(optionen.Seite)
            If optionen.SeiteBPmin IsNot Nothing AndAlso optionen.Seite <= UBound(optionen.SeiteBPmin) Then von = optionen.SeiteBPmin(optionen.Seite)
            If optionen.SeiteBPmax IsNot Nothing AndAlso optionen.Seite <= UBound(optionen.SeiteBPmax) Then bis = optionen.SeiteBPmax(optionen.Seite)
        End If
        If fan.BP IsNot Nothing Then
            bis = Math.Min(Math.Max(bis, von), Math.Min(fan.nBP, UBound(fan.BP)))
            von = Math.Min(Math.Max(von, 0), bis)
        End If

        ' Header: type, design, series, the header texts and the page number.
        Dim kopf As obj_Kopfdaten = fan.Kopfdaten
        f.Text(Nz(fan.Vorgabe.TYP) & "   " & Nz(fan.Vorgabe.BAUFORM) & "   " & Nz(fan.Vorgabe.BAUREIHE), x + zeile, y + zeile * 0.5F, gross * 1.3F, True)
        f.Text(optionen.Seite.ToString() & " / " & optionen.letzteSeite.ToString(), x + b - zeile * 5, y + zeile * 0.5F, gross, False)
        Dim oben As Single = y + zeile * 2
        If kopf.Kopftext IsNot Nothing Then
            For i As Integer = 0 To UBound(kopf.Kopftext)
                f.Text(Nz(kopf.Kopftext(i)), x + zeile + (i Mod 2) * b / 2, oben + (i \ 2) * zeile, gross, False)
            Next
            oben += ((UBound(kopf.Kopftext) \ 2) + 1) * zeile
        End If
        f.Linie(x, oben + zeile * 0.3F, x + b, oben + zeile * 0.3F, 1, Color.Black)
        oben += zeile

        Dim unten As Single = y + h - zeile * 3
        Select Case art
            Case RVent1.BO.IO.Seite_TDat, RVent1.BO.IO.Seite_NPDat
                Tabelle(f, fan, von, bis, x, oben, b, zeile, gross, {"BP", "V [m³/s]", "Δpt [Pa]", "n [1/min]", "Pw [kW]", "ρ [kg/m³]", "t [°C]"},
                        Function(p As obj_Betriebspunkt) New String() {Zahl(p.Vorgabe.Vol, "0.000"), Zahl(p.Daten.dPt, "0"), Zahl(p.Daten.N, "0"), Zahl(p.Daten.Pw / 1000, "0.00"), Zahl(Dichte(p), "0.000"), Zahl(p.Vorgabe.T, "0")})
                Werte(f, x, oben + zeile * (bis - von + 3), b, zeile, gross, {
                    "D2 [m]", Zahl(fan.Vorgabe.D2smax, "0.000"), "nb [1/min]", Zahl(fan.Vorgabe.Nb, "0"), "PM [kW]", Zahl(fan.LufttechnischeDaten.PM, "0.00"),
                    "Motor", Nz(fan.Motor.Artikelnr), "P [kW]", Zahl(fan.Motor.Leistung, "0.00"), "m [kg]", Zahl(fan.Vorgabe.Gewicht, "0.0")})
            Case RVent1.BO.IO.Seite_Kenn
                Kennlinie(f, fan, optionen, von, bis, x + zeile * 3, oben + zeile, b - zeile * 5, unten - oben - zeile * 4, gross)
            Case RVent1.BO.IO.Seite_SDat
                Tabelle(f, fan, von, bis, x, oben, b, zeile, gross, {"BP", "LWA1 [dB]", "LWA2 [dB]", "ΔLKA [dB]", "LpA 1m [dB]", "LpA 5m [dB]", "LpA 6m [dB]"},
                        Function(p As obj_Betriebspunkt) New String() {Erstes(p.Daten.LWAI1), Erstes(p.Daten.LWAI2), Zahl(p.Daten.DLKA, "0.0"), Erstes(p.Daten.LPA), Erstes(p.Daten.LPA5), Erstes(p.Daten.LPA6)})
            Case RVent1.BO.IO.Seite_MomDat
                With fan.LufttechnischeDaten
                    Werte(f, x, oben, b, zeile, gross, {"MN [Nm]", Zahl(.M_NM, "0.0"), "MA [Nm]", Zahl(.M_As, "0.0"), "ML [Nm]", Zahl(.M_Ad, "0.0"),
                        "J [kgm²]", Zahl(.M_Inm, "0.0000"), "i", Zahl(.M_i, "0.000"), "tA [s]", Zahl(.M_tAnps, "0.00")})
                End With
            Case RVent1.BO.IO.Seite_AusDat
                Werte(f, x, oben, b, zeile, gross, {"D2 [m]", Zahl(fan.Laufrad.Masse.D2s, "0.000"), "b2 [m]", Zahl(fan.Laufrad.Masse.b2, "0.000"),
                    "mLR [kg]", Zahl(fan.Laufrad.Gewicht.m_Lr, "0.0"), "mGeh [kg]", Zahl(fan.Gehäuse.Gewicht.m_Geh, "0.0"), "dW [m]", Zahl(fan.Welle.D, "0.000"),
                    "m [kg]", Zahl(fan.Vorgabe.Gewicht, "0.0"), "Motor", Nz(fan.Motor.Artikelnr), "mM [kg]", Zahl(fan.Motor.Gewicht, "0.0")})
            Case RVent1.BO.IO.Seite_PreisDat
                Werte(f, x, oben, b, zeile, gross, {"Typ", Nz(fan.Vorgabe.TYP), "m [kg]", Zahl(fan.Vorgabe.Gewicht, "0.0"), "Motor", Nz(fan.Motor.Artikelnr),
                    "Preis", Zahl(fan.Vorgabe.Preis, "0.00")})
            Case RVent1.BO.IO.Seite_CADDat
                Werte(f, x, oben, b, zeile, gross, {"D2 [m]", Zahl(fan.Laufrad.Masse.D2s, "0.000"), "D1 [m]", Zahl(fan.Laufrad.Masse.D1s, "0.000"),
                    "b1 [m]", Zahl(fan.Laufrad.Masse.b1, "0.000"), "b2 [m]", Zahl(fan.Laufrad.Masse.b2, "0.000"), "dW [m]", Zahl(fan.Welle.D, "0.000"),
                    "LW [m]", Zahl(fan.Welle.L, "0.000"), "hA [m]", Zahl(fan.Konsole.Masse.hAchse, "0.000")})
        End Select

        ' Footer and stamp.
        f.Linie(x, unten, x + b, unten, 1, Color.Black)
        f.Text(Nz(kopf.FussZeile), x + zeile, unten + zeile * 0.3F, gross * 0.9F, False)
        f.Text(stand, x + zeile, unten + zeile * 1.4F, gross * 0.9F, False)
    End Sub

    ' A table of the operating points von..bis: one header row, one row per point.
    Private Shared Sub Tabelle(ByVal f As IBlattflaeche, ByVal fan As obj_Ventilator, ByVal von As Integer, ByVal bis As Integer, ByVal x As Single, ByVal y As Single, ByVal b As Single, ByVal zeile As Single, ByVal gross As Single, ByVal koepfe() As String, ByVal werte As Func(Of obj_Betriebspunkt, String()))
        Dim spalte As Single = (b - 2 * zeile) / koepfe.Length
        For k As Integer = 0 To koepfe.Length - 1
            f.Text(koepfe(k), x + zeile + k * spalte, y, gross, True)
        Next
        If fan.BP Is Nothing Then Return
        For i As Integer = von To bis
            Dim zeilen() As String = werte(fan.BP(i))
            f.Text(i.ToString(), x + zeile, y + (i - von + 1) * zeile, gross, False)
            For k As Integer = 0 To zeilen.Length - 1
                f.Text(zeilen(k), x + zeile + (k + 1) * spalte, y + (i - von + 1) * zeile, gross, False)
            Next
        Next
    End Sub

    ' Name and value pairs in two columns.
    Private Shared Sub Werte(ByVal f As IBlattflaeche, ByVal x As Single, ByVal y As Single, ByVal b As Single, ByVal zeile As Single, ByVal gross As Single, ByVal paare() As String)
        For i As Integer = 0 To paare.Length - 2 Step 2
            Dim k As Integer = i \ 2
            Dim spalte As Single = x + zeile + (k Mod 2) * b / 2
            Dim zeileY As Single = y + (k \ 2) * zeile
            f.Text(paare(i), spalte, zeileY, gross, False)
            f.Text(paare(i + 1), spalte + b / 5, zeileY, gross, True)
        Next
    End Sub

    ' The pressure curve Δpt(V) of the operating points von..bis with the points marked; with the
    ' speed series option also the curves at the speeds of the series (fan laws: V ~ n, Δp ~ n²).
    Private Shared Sub Kennlinie(ByVal f As IBlattflaeche, ByVal fan As obj_Ventilator, ByVal optionen As obj_DruckOptionen, ByVal von As Integer, ByVal bis As Integer, ByVal x As Single, ByVal y As Single, ByVal b As Single, ByVal h As Single, ByVal gross As Single)
        If fan.BP Is Nothing OrElse b <= 0 OrElse h <= 0 Then Return
        Dim kurven As New List(Of PointF())
        Dim punkte As New List(Of PointF)
        Dim vMax As Single = 0, pMax As Single = 0
        For i As Integer = von To bis
            With fan.BP(i)
                If .Kennlinienwerte.V Is Nothing OrElse .Kennlinienwerte.dPt Is Nothing Then Continue For
                Dim n As Integer = Math.Min(.Kennlinienwerte.V.Length, .Kennlinienwerte.dPt.Length)
                Dim faktoren As New List(Of Single) From {1}
                With .Kennlinienwerte.KennlinienwerteNReihe
                    If optionen.DocKenn_nReihe AndAlso .N IsNot Nothing AndAlso fan.BP(i).Daten.N > 0 Then
                        For k As Integer = 0 To Math.Min(.nDrehz, .N.Length) - 1
                            If .N(k) > 0 Then faktoren.Add(.N(k) / fan.BP(i).Daten.N)
                        Next
                    End If
                End With
                For Each faktor As Single In faktoren
                    Dim kurve(n - 1) As PointF
                    For k As Integer = 0 To n - 1
                        kurve(k) = New PointF(.Kennlinienwerte.V(k) * faktor, .Kennlinienwerte.dPt(k) * faktor * faktor)
                        vMax = Math.Max(vMax, kurve(k).X)
                        pMax = Math.Max(pMax, kurve(k).Y)
                    Next
                    kurven.Add(kurve)
                Next
                punkte.Add(New PointF(.Vorgabe.Vol + .Daten.dL_BP, .Daten.dPt))
                vMax = Math.Max(vMax, .Vorgabe.Vol)
                pMax = Math.Max(pMax, .Daten.dPt)
            End With
        Next
        If vMax <= 0 OrElse pMax <= 0 Then Return
        vMax *= 1.1F
        pMax *= 1.1F
        f.Linie(x, y + h, x + b, y + h, 1, Color.Black)
        f.Linie(x, y, x, y + h, 1, Color.Black)
        f.Text("V [m³/s]", x + b - gross * 6, y + h + gross * 0.3F, gross, False)
        f.Text("Δpt [Pa]", x + gross * 0.3F, y - gross * 1.4F, gross, False)
        For k As Integer = 1 To 4
            f.Text((vMax * k / 4).ToString("0.00"), x + b * k / 4 - gross, y + h + gross * 1.4F, gross * 0.8F, False)
            f.Text((pMax * k / 4).ToString("0"), x - gross * 3, y + h - h * k / 4 - gross * 0.5F, gross * 0.8F, False)
        Next
        For Each kurve As PointF() In kurven
            For k As Integer = 1 To kurve.Length - 1
                f.Linie(x + kurve(k - 1).X / vMax * b, y + h - kurve(k - 1).Y / pMax * h, x + kurve(k).X / vMax * b, y + h - kurve(k).Y / pMax * h, 1.5F, Color.Blue)
            Next
        Next
        For Each p As PointF In punkte
            Dim px As Single = x + p.X / vMax * b, py As Single = y + h - p.Y / pMax * h
            f.Linie(px - gross * 0.5F, py, px + gross * 0.5F, py, 2, Color.Red)
            f.Linie(px, py - gross * 0.5F, px, py + gross * 0.5F, 2, Color.Red)
        Next
    End Sub

    Private Shared Function Dichte(ByVal p As obj_Betriebspunkt) As Single
        If p.Daten.Rho Is Nothing OrElse p.Daten.Rho.Length = 0 Then Return p.Vorgabe.Rho
        Return p.Daten.Rho(0)
    End Function

    Private Shared Function Erstes(ByVal werte() As Single) As String
        If werte Is Nothing OrElse werte.Length = 0 Then Return ""
        Return Zahl(werte(0), "0.0")
    End Function

    Private Shared Function Zahl(ByVal wert As Object, ByVal format As String) As String
        Return CDbl(wert).ToString(format)
    End Function

    Private Shared Function Nz(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s
    End Function

End Class
End Namespace
