' Stand-in for the maker's RVent1 library (class Laufrad1), written from its callers in the
' program: the impeller recalculation of the motor dialog (VentilatorForm) after a motor change.
' It reuses the plain mechanics of Laufrad1.Design.vb. Lengths in metres, masses in kg, forces in N.
Imports RVent2

Namespace RVent1
Partial Public Class Laufrad1

    ''' <summary>
    ''' Recalculates the impeller of a fan whose motor has changed: the part masses and the
    ''' impeller mass m_Lr, the shaft and start-up data for the new motor, the dynamic force
    ''' w_Fdyn63 of the residual unbalance at balancing grade G 6.3 (e omega = 6.3 mm/s, so
    ''' F = m 0.0063 omega) and the strength of the carrier disc at overspeed. Konsole.Fehler keeps
    ''' index 0 for the caller's weight warning; a disc too weak for the speed adds an error.
    ''' </summary>
    Public Sub Laufrad_calc(ByRef fan As obj_Ventilator)
        VentilatorLaufradNummerWählen_LT_optimieren(fan, False, Nothing, Nothing)
        VentilatorLaufradNummerWählen_LT_aufbereiten(fan)

        Dim n As Double = CDbl(fan.Vorgabe.Nb)
        Dim omega As Double = 2 * Math.PI * n / 60
        fan.Laufrad.Masse.w_Fdyn63 = CDec(Math.Round(CDbl(fan.Laufrad.Gewicht.m_Lr) * 0.0063 * omega, 1))

        Dim fehler As New List(Of String)
        If fan.Konsole.Fehler IsNot Nothing AndAlso fan.Konsole.Fehler.Length > 0 Then
            fehler.Add(fan.Konsole.Fehler(0))
        Else
            fehler.Add("")
        End If
        Dim gruppe As String = fan.Vorgabe.Ausführung.MaterialGruppe
        Dim rho As Double = Dichte(fan.Laufrad.Gewicht.Mat_T, gruppe, Nothing) * 1000
        Dim reWarm As Double = Streckgrenze(fan.Laufrad.Gewicht.Mat_T, gruppe) * Math.Max(0.3, 1 - 0.0015 * Math.Max(0, CDbl(fan.Vorgabe.TBmax) - 20))
        Dim u2 As Double = Math.PI * CDbl(fan.Laufrad.Masse.D2s) * n / 60 * Ueberdrehzahl
        Dim spannung As Double = (3 + 0.3) / 8 * rho * u2 * u2 / 1000000.0
        If Sicherheit(reWarm, spannung) < 1D Then fehler.Add("Festigkeit des Laufrads nicht ausreichend")
        fan.Konsole.Fehler = fehler.ToArray()
    End Sub

End Class
End Namespace
