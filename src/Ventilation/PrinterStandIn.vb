' Stand-in for a printer where the system has none (Mono on a machine without CUPS printers, where
' PrintDocument.Print cannot run at all): it takes the pages that the output dialog would send to
' a printer. Each planned page is drawn with the same sheet renderer as a printer page (A4
' portrait at 100 dots per inch, the printer's 1/100 inch units) into a PNG image
' Druckseite<n>.png in the temp folder, and the files are recorded.
Imports System.Drawing.Printing

Namespace Ventilation
Friend NotInheritable Class PrinterStandIn

    ''' <summary>The page images of the last print, in page order.</summary>
    Friend Shared ReadOnly PrintedPages As New List(Of String)

    ' A4 in 1/100 inch.
    Private Const Breite As Integer = 827
    Private Const Hoehe As Integer = 1169

    ''' <summary>
    ''' Prints the planned pages from AppState.PrintOptions.Seite on, as the printer page handler
    ''' does: each page is drawn, then Seite advances until the last page.
    ''' </summary>
    Friend Shared Sub PrintPages()
        PrintedPages.Clear()
        Dim weiter As Boolean
        Do
            With AppState.PrintOptions
                weiter = .Seite <> .letzteSeite
                Using bild As New Bitmap(Breite, Hoehe)
                    Using g As Graphics = Graphics.FromImage(bild)
                        g.Clear(Color.White)
                        DrawVentilatorSheet(AppState.OutputService, AppState.ActiveFan, AppState.PriceList, g, AppState.PrintOptions, AppState.Settings.Dictionary, False, AppState.PathSettings, Breite, Hoehe, 0, 0, Breite, Hoehe, Now)
                    End Using
                    Dim datei As String = IO.Path.Combine(AppState.PathSettings.TempPath, "Druckseite" & (PrintedPages.Count + 1).ToString() & ".png")
                    bild.Save(datei, Imaging.ImageFormat.Png)
                    PrintedPages.Add(datei)
                End Using
                .Seite += 1
                If .Seite > .letzteSeite Then .Seite = 0
            End With
        Loop While weiter
    End Sub

End Class
End Namespace
