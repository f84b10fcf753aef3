' The PDF side of the sheet renderer (RVent2 Ausgabe.BlattZeichnen): a drawing surface on a
' PDFsharp page, and the font resolver that PDFsharp needs where it can't read the system's fonts
' through GDI (Mono): it hands PDFsharp the bytes of a TrueType font file of the system's font
' folders (Arial or DejaVu Sans, else the first one found).
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts

Namespace Ventilation
Friend Class PdfBlatt
    Implements RVent2.IBlattflaeche

    Private ReadOnly _g As XGraphics

    Friend Sub New(ByVal g As XGraphics)
        If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New SystemFontResolver()
        _g = g
    End Sub

    Public Sub Linie(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal dicke As Single, ByVal farbe As Color) Implements RVent2.IBlattflaeche.Linie
        _g.DrawLine(New XPen(XColor.FromArgb(farbe.ToArgb()), dicke), x1, y1, x2, y2)
    End Sub

    Public Sub Rahmen(ByVal x As Single, ByVal y As Single, ByVal breite As Single, ByVal hoehe As Single) Implements RVent2.IBlattflaeche.Rahmen
        _g.DrawRectangle(XPens.Black, x, y, breite, hoehe)
    End Sub

    Public Sub Text(ByVal s As String, ByVal x As Single, ByVal y As Single, ByVal groesse As Single, ByVal fett As Boolean) Implements RVent2.IBlattflaeche.Text
        Dim schrift As New XFont(SystemFontResolver.Familie, Math.Max(groesse, 1), If(fett, XFontStyle.Bold, XFontStyle.Regular))
        _g.DrawString(s, schrift, XBrushes.Black, x, y + groesse)
    End Sub

End Class

Friend Class SystemFontResolver
    Implements IFontResolver

    Friend Const Familie As String = "Sans"
    Private Shared _datei As String

    Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Return New FontResolverInfo(Familie, isBold, isItalic)
    End Function

    Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
        If _datei Is Nothing Then _datei = Schriftdatei()
        Return IO.File.ReadAllBytes(_datei)
    End Function

    ' A TrueType file of the system's font folders.
    Private Shared Function Schriftdatei() As String
        Dim ordner As New List(Of String) From {Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts", "/Library/Fonts"}
        Dim gefunden As New List(Of String)
        For Each o As String In ordner
            If o <> "" AndAlso IO.Directory.Exists(o) Then gefunden.AddRange(IO.Directory.GetFiles(o, "*.ttf", IO.SearchOption.AllDirectories))
        Next
        For Each name As String In {"arial.ttf", "DejaVuSans.ttf"}
            For Each d As String In gefunden
                If String.Equals(IO.Path.GetFileName(d), name, StringComparison.OrdinalIgnoreCase) Then Return d
            Next
        Next
        Return gefunden(0)
    End Function

End Class
End Namespace
