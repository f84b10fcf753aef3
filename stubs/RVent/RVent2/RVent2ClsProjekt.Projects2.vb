' Stand-in for the maker's RVent2 library (class RVent2ClsProjekt), written from its callers in
' the program: the save-project dialog (MainForm4) serializes the current fan into the project
' row. The text it gives is the XML of an obj_ProjektVentilator (System.Xml.Serialization), the
' form that VentilatorLaden reads back from column 11286.
Imports System.IO
Imports System.Text
Imports System.Xml.Serialization

Namespace RVent2
Partial Public Class RVent2ClsProjekt

    ''' <summary>
    ''' Builds the project record of the fan: its series, design, type and frequency; the
    ''' operating points 0 to nBP (their inputs); IntDaten(0) = the point shown (BP1); SngDaten =
    ''' the four sound corrections of each point (dL_BP, dL_Dr, dL_N, dL_Rho); StrDaten = the
    ''' speed series of the point shown (count, then the speeds, separated by ";"); the screen and
    ''' print options, header and motor. projekt receives the record, daten its XML text as UTF-8
    ''' bytes. Returns True.
    ''' </summary>
    Public Function ProjektSerialisieren(ByRef projekt As obj_ProjektVentilator, ByVal pfade As obj_Daten, ByRef daten() As Byte, ByVal ventilator As obj_Ventilator, ByVal bildschirm As obj_ScreenOptionen, ByVal druck As obj_DruckOptionen) As Boolean
        Dim neu As New obj_ProjektVentilator
        With ventilator
            neu.ProjektTyp.Baureihe = .Vorgabe.BAUREIHE
            neu.ProjektTyp.Bauform = .Vorgabe.BAUFORM
            neu.ProjektTyp.Typ = .Vorgabe.TYP
            neu.ProjektTyp.Frequenz = .Vorgabe.Frequenz
            Dim letzter As Integer = If(.BP Is Nothing, -1, Math.Min(.nBP, UBound(.BP)))
            neu.Vorgabe = New obj_BPVorgabe(Math.Max(letzter, 0)) {}
            neu.Sonstiges.SngDaten = New Single(4 * (Math.Max(letzter, 0) + 1) - 1) {}
            For i As Integer = 0 To letzter
                neu.Vorgabe(i) = .BP(i).Vorgabe
                neu.Sonstiges.SngDaten(4 * i) = .BP(i).Daten.dL_BP
                neu.Sonstiges.SngDaten(4 * i + 1) = .BP(i).Daten.dL_Dr
                neu.Sonstiges.SngDaten(4 * i + 2) = .BP(i).Daten.dL_N
                neu.Sonstiges.SngDaten(4 * i + 3) = .BP(i).Daten.dL_Rho
            Next
            neu.Sonstiges.IntDaten = New Integer() {.BP1}
            Dim reihe As New StringBuilder
            If .BP IsNot Nothing AndAlso .BP1 >= 0 AndAlso .BP1 <= UBound(.BP) Then
                With .BP(.BP1).Kennlinienwerte.KennlinienwerteNReihe
                    reihe.Append(.nDrehz.ToString(Globalization.CultureInfo.InvariantCulture))
                    If .N IsNot Nothing Then
                        For Each n As Single In .N
                            reihe.Append(";").Append(n.ToString(Globalization.CultureInfo.InvariantCulture))
                        Next
                    End If
                End With
            Else
                reihe.Append("0")
            End If
            neu.Sonstiges.StrDaten = reihe.ToString()
            neu.Kopfdaten = .Kopfdaten
            neu.Motor = .Motor
        End With
        neu.Screenoptionen = bildschirm
        neu.Popt = druck
        Using schreiber As New StringWriter
            Dim xml As New XmlSerializer(GetType(obj_ProjektVentilator))
            xml.Serialize(schreiber, neu)
            daten = Encoding.UTF8.GetBytes(schreiber.ToString())
        End Using
        projekt = neu
        Return True
    End Function
End Class
End Namespace
