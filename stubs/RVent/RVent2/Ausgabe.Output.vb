' Stand-in for the maker's RVent2 library (class Ausgabe), written from its callers in the
' program: the members of the output service that the output dialog (PrintOptionsForm) calls:
' the limits check, a motor by article number and the recalculation of an operating point with
' its sound levels. They work on the shipped catalogue (Katalog.xml: types 22632, motors 2959).
Namespace RVent2
Partial Public Class Ausgabe

    ''' <summary>
    ''' Checks the fan's limits for the output: the tip speed against the top speed of its type
    ''' (see GrenzwertePruefen; umfang gets the tip speed in m/s). maxGrenze gets the console's
    ''' shaft height (mm) that a motor's frame must fit under, pnGrenze the bearing size that the
    ''' fan's shaft power at its speed needs, akz3 the fan's console code. Returns 1 when the tip
    ''' speed is above the limit, else 0.
    ''' </summary>
    Public Function PruefeGrenzen(ByVal pfade As obj_Daten, ByRef fan As obj_Ventilator, ByRef maxGrenze As Decimal, ByRef umfang As Decimal, ByRef pnGrenze As Decimal, ByRef akz3 As String) As Integer
        Dim grenze As Decimal
        Dim meldung As String = ""
        Dim ergebnis As Integer = GrenzwertePruefen(pfade, fan, 0D, umfang, grenze, meldung)
        Dim hoehe As Decimal = fan.Konsole.Masse.hAchse
        If hoehe <= 0 Then hoehe = Math.Max(0.25D, 0.75D * fan.Vorgabe.D2smax)
        maxGrenze = Math.Round(hoehe * 1000D)
        Dim nr As Integer
        Dim ist As Single
        Dim lager As String = ""
        If fan.Vorgabe.Nb > 0 Then
            Dim rad As New RVent1.Laufrad1
            rad.LeistungsnummerWaehlen(nr, ist, fan.LufttechnischeDaten.PM / fan.Vorgabe.Nb, lager, fan.Vorgabe.BAUFORM, pfade)
        End If
        pnGrenze = nr
        akz3 = fan.Vorgabe.Ausführung.AKZ3
        If akz3 Is Nothing Then akz3 = ""
        Return ergebnis
    End Function

    ''' <summary>
    ''' The motor of the motor table with the given article number; a number not in the table
    ''' gives an empty motor.
    ''' </summary>
    Public Sub GetMotorNachArtikelnr(ByRef motor As obj_Motor, ByVal artikelnr As String, ByVal pfade As obj_Daten)
        Dim motoren() As obj_Motor = Nothing
        Dim tabelle As DataTable = DataFiles.Load("Katalog.xml").Tables("2959")
        If fMotorListe(Me, motoren, "Artikelnr = '" & artikelnr.Replace("'", "''") & "'", tabelle, 0, 0, 0, 0, 0, 0, "", True) > 0 Then
            motor = motoren(1)
        Else
            motor = New obj_Motor
        End If
    End Sub

    ''' <summary>
    ''' Recalculates operating point index with its corrections (see BetriebspunktBerechnen) and
    ''' its sound levels (see SchallBerechnen); the point counts as selected (Sel) when it has a
    ''' flow and the fan's curve gives it a pressure rise.
    ''' </summary>
    Public Sub BerechneBP(ByRef fan As obj_Ventilator, ByVal index As Integer)
        BetriebspunktBerechnen(fan, index)
        SchallBerechnen(fan, index)
        fan.BP(index).Sel = fan.BP(index).Vorgabe.Vol > 0 AndAlso fan.BP(index).Daten.dPt > 0
    End Sub

    ''' <summary>
    ''' The A-weighted sound levels (dB) of an operating point from its flow V (m³/s, with the
    ''' correction dL_BP) and total pressure rise dPt (Pa): the sound power at inlet and outlet
    ''' LWAI1 = LWAI2 = LWs + 10 lg V + 20 lg dPt with the specific sound power LWs = 1 dB of a
    ''' radial fan, the casing's radiated level DLKA 20 dB below it, and the sound pressure in the
    ''' free field over a reflecting floor at 1 m (LPA), 5 m (LPA5) and 6 m (LPA6),
    ''' L = LW - 10 lg(2 pi r²). Each array holds the total in element 0.
    ''' </summary>
    Public Sub SchallBerechnen(ByRef fan As obj_Ventilator, ByVal index As Integer)
        With fan.BP(index)
            Dim v As Double = .Vorgabe.Vol + .Daten.dL_BP
            Dim dp As Double = .Daten.dPt
            Dim lw As Single = 0
            If v > 0 AndAlso dp > 0 Then lw = CSng(Math.Round(1 + 10 * Math.Log10(v) + 20 * Math.Log10(dp), 1))
            .Daten.LWAI1 = New Single() {lw}
            .Daten.LWAI2 = New Single() {lw}
            .Daten.DLKA = If(lw > 0, lw - 20, 0)
            .Daten.LPA = New Single() {Schalldruck(lw, 1)}
            .Daten.LPA5 = New Single() {Schalldruck(lw, 5)}
            .Daten.LPA6 = New Single() {Schalldruck(lw, 6)}
        End With
    End Sub

    Private Shared Function Schalldruck(ByVal lw As Single, ByVal abstand As Double) As Single
        If lw <= 0 Then Return 0
        Return CSng(Math.Round(lw - 10 * Math.Log10(2 * Math.PI * abstand * abstand), 1))
    End Function
    ''' <summary>
    ''' Sends a mail by SMTP to the server that Setup.xml names (SmtpServer, SmtpPort; the local
    ''' mail stand-in): sender, recipient, subject, text and the attachments AnhangPfad(i) +
    ''' Anhang(i). Returns "" when sent, else the error text.
    ''' </summary>
    Public Function EmailSenden(ByVal mail As obj_eMail) As String
        Try
            Using nachricht As New System.Net.Mail.MailMessage(mail.Absender, mail.Empfänger, mail.Betreff, mail.Text)
                If mail.Anhang IsNot Nothing Then
                    For i As Integer = 0 To UBound(mail.Anhang)
                        Dim pfad As String = If(mail.AnhangPfad IsNot Nothing AndAlso i <= UBound(mail.AnhangPfad), mail.AnhangPfad(i), "") & mail.Anhang(i)
                        If pfad <> "" Then nachricht.Attachments.Add(New System.Net.Mail.Attachment(pfad))
                    Next
                End If
                Dim setup As DataRow = DataFiles.Load("Setup.xml").Tables("Setup").Rows(0)
                Using client As New System.Net.Mail.SmtpClient(CStr(setup("SmtpServer")), CInt(setup("SmtpPort")))
                    client.Send(nachricht)
                End Using
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Hands a mail to the system's mail program (a mailto: link). Returns "" when handed over, else
    ''' the error text.
    ''' </summary>
    Public Function EmailClientSenden(ByVal mail As obj_eMail) As String
        Try
            Diagnostics.Process.Start("mailto:" & mail.Empfänger & "?subject=" & Uri.EscapeDataString(mail.Betreff) & "&body=" & Uri.EscapeDataString(mail.Text))
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Class
End Namespace
