' Renders the ventilator sheet onto two kinds of output: a printer page through a PrintPage
' handler, and a PDF document built page by page with PdfSharp. Both paths pass the same AppState
' objects to DrawVentilatorSheet and differ only in the drawing surface and the page measurements
' they supply. AppState.PrintOptions.Seite is the shared page counter. OnPrintPage advances it
' after each page and wraps it once it passes letzteSeite, while ExportPdf sets it to the loop
' index before drawing each page. ExportPdf then applies security settings and saves the PDF
' either under a path built from fileName or to the temp folder.
Namespace Ventilation
    Partial Friend Class PrintOptionsForm
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' HasMorePages is decided before drawing, by checking whether the current page equals the
        ''' last page. Each branch takes its flag from PayloadReader, so the choice depends on what
        ''' those reads return.
        ''' </summary>
        Private Sub OnPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
            With AppState.PrintOptions
                If .Seite = .letzteSeite Then
                    e.HasMorePages = PayloadReader.ReadInt32(17468) <> 0
                Else
                    e.HasMorePages = PayloadReader.ReadInt32(17472) <> 0
                End If

                ' PrintableArea is measured in hundredths of an inch. Its width, height, left and
                ' top become s, t, u and v for the drawing call.
                Dim r As System.Drawing.RectangleF = e.PageSettings.PrintableArea
                Dim h As RVent2.Ausgabe = AppState.OutputService
                Dim i As RVent2.obj_Ventilator = AppState.ActiveFan
                Dim j As RVent2.Obj_Preisliste = AppState.PriceList
                Dim k As System.Drawing.Graphics = e.Graphics
                Dim m As RVent2.obj_DruckOptionen = AppState.PrintOptions
                Dim n As String(,) = AppState.Settings.Dictionary
                Dim o As Boolean = PayloadReader.ReadInt32(17476) <> 0
                Dim r2 As RVent2.obj_Daten = AppState.PathSettings
                Dim s As Single = r.Width
                Dim t As Single = r.Height
                Dim u As Single = r.Left
                Dim v As Single = r.Top

                ' X and Y hold the full page bounds, whereas s and t hold only the printable area.
                ' Both pairs go to DrawVentilatorSheet so it gets both sizes.
                Dim w As System.Drawing.Rectangle = e.PageSettings.Bounds
                Dim X As Single = w.Width
                w = e.PageSettings.Bounds
                Dim Y As Single = w.Height
                ' m is the same PrintOptions object as the With block, so the drawing call sees
                ' the current Seite.
                DrawVentilatorSheet(h, i, j, k, m, n, o, r2, s, t, u, v, X, Y, Now)

                ' The counter advances only after drawing, so the next PrintPage event works on
                ' the next page. When it passes letzteSeite it is reset to a value from
                ' PayloadReader, ready for the next print job.
                .Seite += PayloadReader.ReadInt32(17480)
                If .Seite > .letzteSeite Then .Seite = PayloadReader.ReadInt32(17484)
            End With
        End Sub

        Private Sub ExportPdf(ByVal fileName As String)
            With AppState.PrintOptions
                Dim i As Integer
                Dim fx As Single
                Dim fy As Single
                Dim pdfDocument As PdfSharp.Pdf.PdfDocument = New PdfSharp.Pdf.PdfDocument()
                ' Both the start index and the step come from PayloadReader. The loop ends at
                ' letzteSeite.
                For i = PayloadReader.ReadInt32(17488) To .letzteSeite Step PayloadReader.ReadInt32(17512)
                    ' Seite is set before drawing because DrawVentilatorSheet receives
                    ' AppState.PrintOptions and so reads this same counter.
                    .Seite = i
                    Dim PdfPageVentil As PdfSharp.Pdf.PdfPage = New PdfSharp.Pdf.PdfPage()
                    ' The page is added first and configured afterwards through PdfPageVentil, the
                    ' same object that was passed to AddPage.
                    Dim NewPdfPage As PdfSharp.Pdf.PdfPage = pdfDocument.AddPage(PdfPageVentil)
                    With PdfPageVentil
                        .Size = CType(PayloadReader.ReadInt32(17492), PdfSharp.PageSize)
                        .Orientation = CType(PayloadReader.ReadInt32(17496), PdfSharp.PageOrientation)
                        ' Width and height are read only after Size and Orientation are set, so
                        ' they match the final page in points.
                        fx = CSng(.Width.Point)
                        fy = CSng(.Height.Point)
                    End With
                    Dim x18 As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(PdfPageVentil)
                    ' fx and fy serve as both the printable size and the full page size here. The
                    ' two offsets are read from PayloadReader.
                    DrawVentilatorSheet(AppState.OutputService, AppState.ActiveFan, AppState.PriceList, x18, AppState.PrintOptions, AppState.Settings.Dictionary, PayloadReader.ReadInt32(17500) <> 0,
                                     AppState.PathSettings, fx, fy, PayloadReader.ReadSingle(17504), PayloadReader.ReadSingle(17508), fx, fy, Now)
                Next

                ' A non-empty fileName leads to a named save with retries. Otherwise the temp-file
                ' branch below may run.
                If fileName <> "" Then
                    Dim pdfSecuritySettings As PdfSharp.Pdf.Security.PdfSecuritySettings = pdfDocument.SecuritySettings
                    With pdfSecuritySettings
                        .UserPassword = AppState.PathSettings.userstring
                        .PermitAnnotations = PayloadReader.ReadInt32(17524) <> 0
                        .PermitAssembleDocument = PayloadReader.ReadInt32(17528) <> 0
                        .PermitExtractContent = PayloadReader.ReadInt32(17532) <> 0
                        .PermitFormsFill = PayloadReader.ReadInt32(17536) <> 0
                        .PermitFullQualityPrint = PayloadReader.ReadInt32(17540) <> 0
                        .PermitModifyDocument = PayloadReader.ReadInt32(17544) <> 0
                        .PermitPrint = PayloadReader.ReadInt32(17548) <> 0
                        .PermitAccessibilityExtractContent = PayloadReader.ReadInt32(17552) <> 0
                    End With
                    ' GetPdfPath receives fileName and whether a field in one FanDataSet row is
                    ' DBNull. fileName and a resource suffix are then appended to its result.
                    Dim fn10 As String = GetPdfPath(fileName, IsDBNull(AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(17556))(TextResources.GetResource(10684))))
                    fn10 = fn10 & fileName & TextResources.GetResource(10699)
                    Dim ok10 As Boolean = PayloadReader.ReadInt32(17560) <> 0
                    ' ok10 is reassigned only after Save returns. A failing Save shows its message
                    ' and is tried again unless the user cancels.
                    Do While ok10 = (PayloadReader.ReadInt32(17572) <> 0)
                        Try
                            pdfDocument.Save(fn10)
                            ok10 = PayloadReader.ReadInt32(17564) <> 0
                        Catch ex10 As System.Exception
                            Dim dr10 As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show(ex10.Message, AppState.Settings.capt(PayloadReader.ReadInt32(17568)), System.Windows.Forms.MessageBoxButtons.RetryCancel)
                            ' Cancel leaves the loop, so the document is not saved under fn10.
                            If dr10 = System.Windows.Forms.DialogResult.Cancel Then Exit Do
                        End Try
                    Loop
                ElseIf AppState.PrintOptions.Vorschau Or AppState.LoadSucceeded = (PayloadReader.ReadInt32(17576) <> 0) Then
                    Dim pdfSecuritySettings As PdfSharp.Pdf.Security.PdfSecuritySettings = pdfDocument.SecuritySettings
                    With pdfSecuritySettings
                        .UserPassword = AppState.PathSettings.userstring
                        .PermitAnnotations = PayloadReader.ReadInt32(17580) <> 0
                        .PermitAssembleDocument = PayloadReader.ReadInt32(17584) <> 0
                        .PermitExtractContent = PayloadReader.ReadInt32(17588) <> 0
                        .PermitFormsFill = PayloadReader.ReadInt32(17592) <> 0
                        .PermitFullQualityPrint = PayloadReader.ReadInt32(17596) <> 0
                        .PermitModifyDocument = PayloadReader.ReadInt32(17600) <> 0
                        .PermitPrint = PayloadReader.ReadInt32(17604) <> 0
                        .PermitAccessibilityExtractContent = PayloadReader.ReadInt32(17608) <> 0
                    End With

                    ' This save runs only once. A failure shows a message and is not retried.
                    Dim fn10 As String = AppState.PathSettings.TempPath & TextResources.GetResource(10708)
                    Try
                        pdfDocument.Save(fn10)
                    Catch ex As Exception
                        Dim r As DialogResult = System.Windows.Forms.MessageBox.Show(AppState.Settings.capt(PayloadReader.ReadInt32(17612)), AppState.Settings.capt(PayloadReader.ReadInt32(17616)))
                    End Try
                End If
            End With
        End Sub

    End Class
End Namespace
