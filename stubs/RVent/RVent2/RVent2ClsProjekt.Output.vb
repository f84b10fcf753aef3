' Stand-in for the maker's RVent2 library (class RVent2ClsProjekt), written from its callers in
' the program: the project steps of the output dialog's save before printing (PrintOptionsForm.PrintButton,
' .20): the check whether the fan differs from the stored project (compared as the XML that
' ProjektSerialisieren writes), a picture of the fan's curve as text and the project's PDF folder.
Imports System.IO
Imports System.Xml.Serialization

Namespace RVent2
Partial Public Class RVent2ClsProjekt

    ''' <summary>True when the fan with these print options differs from the stored project.</summary>
    Public Function ProjektGeaendert(ByVal projekt As obj_ProjektVentilator, ByVal fan As obj_Ventilator, ByVal druck As obj_DruckOptionen) As Boolean
        Dim aktuell As obj_ProjektVentilator
        Dim neu() As Byte = Nothing
        ProjektSerialisieren(aktuell, New obj_Daten, neu, fan, projekt.Screenoptionen, druck)
        Return Convert.ToBase64String(neu) <> Convert.ToBase64String(Xml(projekt))
    End Function

    ''' <summary>
    ''' A picture of the fan's curve page (300 x 200 pixels, PNG) as Base64 text. Returns True when
    ''' drawn.
    ''' </summary>
    Public Function ProjektBild(ByVal fan As obj_Ventilator, ByRef text As String) As Boolean
        Dim seite As obj_DruckOptionen
        seite.SeiteDoc = New Integer() {0, RVent1.BO.IO.Seite_Kenn}
        seite.SeiteBPmin = New Integer() {0, fan.BP1}
        seite.SeiteBPmax = New Integer() {0, fan.BP1}
        seite.Seite = 1
        seite.letzteSeite = 1
        Using bild As New Bitmap(300, 200)
            Using g As Graphics = Graphics.FromImage(bild)
                g.Clear(Color.White)
                Call New Ausgabe().BlattZeichnen(New GdiBlatt(g), fan, Nothing, seite, Nothing, False, New obj_Daten, 300, 200, 0, 0, 300, 200, "")
            End Using
            Using strom As New MemoryStream()
                bild.Save(strom, Imaging.ImageFormat.Png)
                text = Convert.ToBase64String(strom.ToArray())
            End Using
        End Using
        Return text <> ""
    End Function

    ''' <summary>
    ''' Makes sure the project's PDF folder ordner exists. Returns True when the file datei is in it.
    ''' </summary>
    Public Function PdfOrdnerAnlegen(ByVal ordner As String, ByVal datei As String) As Boolean
        If ordner = "" Then Return False
        Directory.CreateDirectory(ordner)
        Return File.Exists(Path.Combine(ordner, datei))
    End Function

    ' The XML of a project record as UTF-8 bytes, written as ProjektSerialisieren writes it.
    Private Shared Function Xml(ByVal projekt As obj_ProjektVentilator) As Byte()
        Using schreiber As New StringWriter()
            Call New XmlSerializer(GetType(obj_ProjektVentilator)).Serialize(schreiber, projekt)
            Return Text.Encoding.UTF8.GetBytes(schreiber.ToString())
        End Using
    End Function

End Class
End Namespace
