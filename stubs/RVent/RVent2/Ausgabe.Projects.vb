' Stand-in for the maker's RVent2 library (class Ausgabe), written from its callers in the
' program: the curve and operating-point calculations run when a fan is chosen or a project is
' loaded. A fan's curve comes from the dimensionless characteristic values of its type (a
' pressure set: flow coefficient phi = V / (A u2) and pressure coefficient psi = dp / (rho/2 u2²);
' a power set: phi and power coefficient lambda = P / (rho/2 u2³ A), with A = pi/4 D2² and
' u2 = pi D2 n / 60), scaled by the fan laws to an operating point's speed and density.
Namespace RVent2
Partial Public Class Ausgabe

    ' Density of standard air (kg/m³), taken when a point gives none.
    Private Const StandardDichte As Single = 1.2F
    Private Const Kelvin As Single = 273.15F
    ' Control mode of an operating point whose speed is fitted to the point.
    Private Const RegelungDrehzahl As Integer = 1
    ' Berechnung of a fan that the impeller selection designed for its own duty point.
    Private Const BerechnungAuslegung As Integer = 1

    ''' <summary>
    ''' Takes the chosen type's curve numbers from its specification and works out the gas data of
    ''' every operating point: inlet and outlet density, and the viscosity at the design point
    ''' (the operating point BP1, whose flow, pressure and temperature a specification without a
    ''' design point takes), and the fan's speed into its air data, for a fan without one the
    ''' speed of its type at the design point (see Typdrehzahl). A fan without a console error
    ''' list gets one.
    ''' </summary>
    Public Sub LuftdatenLaden(ByRef fan As obj_Ventilator, ByRef luft As obj_LufttechnischeDaten, ByVal tabelle As DataTable, ByVal pfade As obj_Daten)
        fan.Kennlinie.Knr_dp = fan.Vorgabe.Knr_dp
        ' A fan new from the chart gets its console error list, slot 0 kept for the weight warning.
        If fan.Konsole.Fehler Is Nothing Then fan.Konsole.Fehler = New String(0) {""}
        fan.Kennlinie.Knr_Pw = fan.Vorgabe.Knr_Pw
        If fan.BP Is Nothing Then Return
        For i As Integer = 0 To UBound(fan.BP)
            GasdatenSetzen(fan.BP(i), 0)
        Next
        Dim bp1 As Integer = Math.Max(0, Math.Min(fan.BP1, UBound(fan.BP)))
        ' A specification without a design point takes that of the design operating point.
        If fan.Vorgabe.V1 = 0 Then fan.Vorgabe.V1 = CDec(fan.BP(bp1).Vorgabe.Vol)
        If fan.Vorgabe.dPt = 0 Then fan.Vorgabe.dPt = CDec(fan.BP(bp1).Vorgabe.dP)
        If fan.Vorgabe.T1 = 0 Then fan.Vorgabe.T1 = CDec(fan.BP(bp1).Vorgabe.T)
        With fan.BP(bp1)
            ' Sutherland's law for the dynamic viscosity of air, divided by the density.
            Dim t As Double = .Vorgabe.T + Kelvin
            If t <= 0 Then t = 20 + Kelvin
            luft.vis = CSng(0.000001458 * t ^ 1.5 / (t + 110.4) / .Daten.Rho(0))
        End With
        ' A fan new from the chart has no speed yet: its type's at the design point.
        If fan.Vorgabe.Nb = 0 Then fan.Vorgabe.Nb = Typdrehzahl(fan.Vorgabe, fan.BP(bp1))
        luft.Nb = fan.Vorgabe.Nb
        fan.LufttechnischeDaten.vis = luft.vis
        fan.LufttechnischeDaten.Nb = luft.Nb
    End Sub

    ''' <summary>
    ''' Builds the fan's dimensionless curve from the pressure set (slot 0) and the power set
    ''' (slot 1): phi times the side factor (two inlets give twice the flow and power), shifted by
    ''' dphi and dpsi, with lambda read off the power set at the same phi.
    ''' </summary>
    Public Sub KennlinieBilden(ByVal kennwerte() As obj_Kennwerte, ByRef luft As obj_LufttechnischeDaten, ByVal seitenFaktor As Single, ByRef kennlinie As obj_Kennlinie, ByRef dphi As Single, ByRef dpsi As Single)
        Dim druck As obj_Kennwerte = kennwerte(0)
        Dim leistung As obj_Kennwerte = kennwerte(1)
        Dim n As Integer = 0
        If druck.Phi IsNot Nothing AndAlso druck.Psi IsNot Nothing Then n = Math.Min(druck.Phi.Length, druck.Psi.Length)
        kennlinie.Phi = New Single(n - 1) {}
        kennlinie.Psi = New Single(n - 1) {}
        kennlinie.Lambda = New Single(n - 1) {}
        For i As Integer = 0 To n - 1
            kennlinie.Phi(i) = druck.Phi(i) * seitenFaktor + dphi
            kennlinie.Psi(i) = druck.Psi(i) + dpsi
            kennlinie.Lambda(i) = Interpolieren(leistung.Phi, leistung.Psi, druck.Phi(i)) * seitenFaktor
        Next
    End Sub

    ''' <summary>
    ''' The curve of every operating point at the fan's speed and the point's density.
    ''' </summary>
    Public Sub KennlinienBerechnen(ByRef fan As obj_Ventilator)
        If fan.BP Is Nothing Then Return
        For i As Integer = 0 To Math.Min(fan.nBP, UBound(fan.BP))
            GasdatenSetzen(fan.BP(i), 0)
            PunktKennlinie(fan, i, Nenndrehzahl(fan), fan.BP(i).Daten.Rho(0))
        Next
    End Sub

    ''' <summary>
    ''' Sets the speed at which the fan's curve passes through the operating point (see
    ''' PassendeDrehzahl); for the design point it becomes the fan's speed, unless the selection
    ''' designed the fan for a duty point of its own (the design form's recalculation), whose speed
    ''' it keeps. A point the curve does not reach keeps its speed.
    ''' </summary>
    Public Sub DrehzahlAnpassen(ByRef fan As obj_Ventilator, ByVal index As Integer)
        Dim drehzahl As Single = PassendeDrehzahl(fan, index)
        If drehzahl <= 0 Then Return
        fan.BP(index).Daten.N = drehzahl
        If index = fan.BP1 AndAlso fan.Berechnung <> BerechnungAuslegung Then fan.Vorgabe.Nb = CDec(drehzahl)
    End Sub

    ''' <summary>
    ''' The working data of every operating point.
    ''' </summary>
    Public Sub BetriebspunkteBerechnen(ByRef fan As obj_Ventilator)
        If fan.BP Is Nothing Then Return
        For i As Integer = 0 To Math.Min(fan.nBP, UBound(fan.BP))
            BetriebspunktBerechnen(fan, i)
        Next
    End Sub

    ''' <summary>
    ''' Recalculates one operating point: its speed (fitted to the point in speed control, else the
    ''' fan's speed), its density, its curve, and the total pressure rise and shaft power at its
    ''' flow. The point's corrections dL_N, dL_Rho, dL_BP and dL_Dr are added to speed, density,
    ''' flow and pressure.
    ''' </summary>
    Public Sub BetriebspunktBerechnen(ByRef fan As obj_Ventilator, ByVal index As Integer)
        fan.BP(index).Daten.N = Nenndrehzahl(fan)
        If fan.BP(index).Vorgabe.Regelung = RegelungDrehzahl Then DrehzahlAnpassen(fan, index)
        With fan.BP(index).Daten
            GasdatenSetzen(fan.BP(index), .dL_Rho)
            PunktKennlinie(fan, index, .N + .dL_N, .Rho(0))
        End With
        With fan.BP(index)
            Dim v As Single = .Vorgabe.Vol + .Daten.dL_BP
            .Daten.dPt = Interpolieren(.Kennlinienwerte.V, .Kennlinienwerte.dPt, v) + .Daten.dL_Dr
            .Daten.Pw = Interpolieren(.Kennlinienwerte.V, .Kennlinienwerte.Pw, v)
        End With
    End Sub

    ''' <summary>
    ''' Compressibility factor of a pressure rise dp * dpFaktor on an inlet pressure p +
    ''' druckZusatz: the compressed work over the incompressible work,
    ''' (pi^m - 1) / (m * (pi - 1)) with the pressure ratio pi and m = (kappa - 1) / kappa, or
    ''' m / eta for a polytropic change. It is 1 for an incompressible change.
    ''' </summary>
    Public Function Kompressibilitaet(ByVal dp As Single, ByVal dpFaktor As Single, ByVal druckZusatz As Single, ByVal eta As Single, ByVal p As Single, ByVal kappa As Single, ByVal polytrop As Boolean) As Single
        Dim p1 As Double = p + druckZusatz
        Dim druck As Double = dp * dpFaktor
        If p1 <= 0 OrElse druck = 0 OrElse kappa <= 1 Then Return 1
        Dim m As Double = (kappa - 1) / kappa
        If polytrop AndAlso eta > 0 Then m = m / eta
        Dim pi As Double = (p1 + druck) / p1
        If pi <= 0 Then Return 1
        Return CSng((pi ^ m - 1) / (m * (pi - 1)))
    End Function

    ' The fan's speed: its operating speed, else its catalogue speed, else the speed that meets
    ' the design point.
    Private Shared Function Nenndrehzahl(ByRef fan As obj_Ventilator) As Single
        If fan.Vorgabe.Nb > 0 Then Return CSng(fan.Vorgabe.Nb)
        If fan.Vorgabe.NV > 0 Then Return CSng(fan.Vorgabe.NV)
        Return PassendeDrehzahl(fan, Math.Max(0, Math.Min(fan.BP1, UBound(fan.BP))))
    End Function

    ' Impeller diameter D2 (m) of the type.
    Private Shared Function Durchmesser(ByRef fan As obj_Ventilator) As Single
        If fan.Vorgabe.D2smax > 0 Then Return CSng(fan.Vorgabe.D2smax)
        Return CSng(fan.Vorgabe.D2smin)
    End Function

    ' The speed at which the fan's curve meets the operating point (see Kurvendrehzahl), at the
    ' point's density. 0 when the curve does not reach the point.
    Private Shared Function PassendeDrehzahl(ByRef fan As obj_Ventilator, ByVal index As Integer) As Single
        GasdatenSetzen(fan.BP(index), 0)
        With fan.BP(index)
            Return CSng(Kurvendrehzahl(fan.Kennlinie.Phi, fan.Kennlinie.Psi, Durchmesser(fan), .Vorgabe.Vol, .Vorgabe.dP, .Daten.Rho(0)))
        End With
    End Function

    ''' <summary>
    ''' The speed (1/min) at which a curve psi(phi) of an impeller of diameter d2 (m) delivers v
    ''' (m³/s) against dp (Pa) at the density rho (kg/m³); 0 when the curve does not reach the
    ''' point. Along the system parabola dp ~ V², psi = k phi² with k = 2 dp A² / (rho V²) at every
    ''' speed, so where the curve (straight between its points) meets psi = k phi² gives phi, and
    ''' u2 = V / (phi A) the speed. The fan query and the impeller selection (Laufrad1) use it too.
    ''' </summary>
    Friend Shared Function Kurvendrehzahl(ByVal phis() As Single, ByVal psis() As Single, ByVal d2 As Double, ByVal v As Double, ByVal dp As Double, ByVal rho As Double) As Double
        Dim a As Double = Math.PI / 4 * d2 * d2
        If v <= 0 OrElse dp <= 0 OrElse rho <= 0 OrElse d2 <= 0 OrElse phis Is Nothing Then Return 0
        Dim k As Double = 2 * dp * a * a / (rho * v * v)
        For j As Integer = 1 To UBound(phis)
            If phis(j) = phis(j - 1) Then Continue For
            ' On this piece psi = c + s phi, so k phi² - s phi - c = 0.
            Dim s As Double = (psis(j) - psis(j - 1)) / (phis(j) - phis(j - 1))
            Dim c As Double = psis(j - 1) - s * phis(j - 1)
            Dim diskriminante As Double = s * s + 4 * k * c
            If diskriminante < 0 Then Continue For
            For Each phi As Double In New Double() {(s + Math.Sqrt(diskriminante)) / (2 * k), (s - Math.Sqrt(diskriminante)) / (2 * k)}
                If phi > 0 AndAlso phi >= Math.Min(phis(j - 1), phis(j)) AndAlso phi <= Math.Max(phis(j - 1), phis(j)) Then
                    Return 60 * v / (phi * a) / (Math.PI * d2)
                End If
            Next
        Next
        Return 0
    End Function

    ' Inlet density (the chosen one, else the ideal gas law from pressure in Pa, gas constant and
    ' temperature in °C) plus a correction, and the outlet density after an isentropic rise. The
    ' impeller selection (Laufrad1) takes its density from here too.
    Friend Shared Sub GasdatenSetzen(ByRef bp As obj_Betriebspunkt, ByVal korrektur As Single)
        Dim rho As Single = StandardDichte
        With bp.Vorgabe
            If .Rho_sel AndAlso .Rho > 0 Then
                rho = .Rho
            ElseIf .P > 0 AndAlso .R > 0 AndAlso .T + Kelvin > 0 Then
                rho = .P / (.R * (.T + Kelvin))
            End If
        End With
        rho += korrektur
        If bp.Daten.Rho Is Nothing OrElse bp.Daten.Rho.Length < 2 Then bp.Daten.Rho = New Single(1) {}
        bp.Daten.Rho(0) = rho
        Dim kappa As Single = bp.Vorgabe.Kappa
        If kappa <= 1 Then kappa = 1.4F
        If bp.Vorgabe.P > 0 Then
            bp.Daten.Rho(1) = CSng(rho * ((bp.Vorgabe.P + bp.Vorgabe.dP) / bp.Vorgabe.P) ^ (1 / kappa))
        Else
            bp.Daten.Rho(1) = rho
        End If
    End Sub

    ' The fan's curve at speed n and density rho: V = phi A u2, dp = psi rho/2 u2²,
    ' P = lambda rho/2 u2³ A.
    Private Shared Sub PunktKennlinie(ByRef fan As obj_Ventilator, ByVal index As Integer, ByVal n As Single, ByVal rho As Single)
        Dim d2 As Single = Durchmesser(fan)
        Dim a As Single = CSng(Math.PI / 4 * d2 * d2)
        Dim u As Single = CSng(Math.PI * d2 * n / 60)
        Dim q As Single = rho / 2 * u * u
        Dim kl As obj_Kennlinie = fan.Kennlinie
        Dim k As Integer = If(kl.Phi Is Nothing, 0, kl.Phi.Length)
        With fan.BP(index).Kennlinienwerte
            .V = New Single(k - 1) {}
            .dPt = New Single(k - 1) {}
            .Pw = New Single(k - 1) {}
            For j As Integer = 0 To k - 1
                .V(j) = kl.Phi(j) * a * u
                .dPt(j) = kl.Psi(j) * q
                .Pw(j) = kl.Lambda(j) * q * u * a
            Next
        End With
    End Sub

    ' Linear interpolation in a table with rising x; outside it the end values hold.
    Private Shared Function Interpolieren(ByVal xs() As Single, ByVal ys() As Single, ByVal x As Single) As Single
        If xs Is Nothing OrElse ys Is Nothing Then Return 0
        Dim n As Integer = Math.Min(xs.Length, ys.Length)
        If n = 0 Then Return 0
        If x <= xs(0) Then Return ys(0)
        For i As Integer = 1 To n - 1
            If x <= xs(i) Then
                If xs(i) = xs(i - 1) Then Return ys(i)
                Return ys(i - 1) + (ys(i) - ys(i - 1)) * (x - xs(i - 1)) / (xs(i) - xs(i - 1))
            End If
        Next
        Return ys(n - 1)
    End Function
End Class
End Namespace
