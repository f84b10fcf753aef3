' Lets the user pick pages by check box, then renders those pages into one PDF, saves it to a
' temporary file and opens it. On load, captions come from the settings table. Button1 and Button2
' tick or untick every enabled check box in Panel1. Button3 turns the ticked boxes' Tag values
' into page lists in AppState.PrintOptions. Dokument_Schaechte then draws one A4 landscape page
' per entry through ClsPrintLBP, reading the current page from PrintOptions.Seite.
Imports RVent2

Namespace Ventilation
Friend Class PdfPrintForm

    Dim bBerechn As Boolean, bQueDruck As Boolean, bBerechnRK As Boolean
    Dim pdfProperties As obj_Pdf_Properties

    Private Sub loadVar()
        With AppState.Settings
            ' Captions are looked up by fixed index, so each control depends on its slot in capt
            ' staying put.
            Me.Text = .capt(0)

            CheckBox1.Text = .capt(6)
            CheckBox2.Text = .capt(7)
            CheckBox3.Text = .capt(15)
            CheckBox4.Text = .capt(8)
            CheckBox5.Text = .capt(9)
            CheckBox6.Text = .capt(10)
            CheckBox7.Text = .capt(11)
            CheckBox8.Text = .capt(12)
            CheckBox9.Text = .capt(13)
            CheckBox10.Text = .capt(14)
            CheckBox11.Text = .capt(16)
            ChkPreview.Text = .capt(4)
            ChkPdf.Text = .capt(5)

            Button1.Text = .capt(1)
            Button2.Text = .capt(2)
            Button3.Text = .capt(3)
        End With
    End Sub

    Private Sub Schacht_Ber_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadVar()
    End Sub

    Private Sub Schacht_Ber_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call Form_StoreWinPos(Me)
    End Sub

    ''' <summary>
    ''' One handler serves both buttons: Button1 sets every enabled box, and any other sender clears
    ''' them. Disabled boxes keep their state.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click
        Dim btn As New Button
        Dim chk As New CheckBox
        btn = CType(sender, Button)
        Dim selected As Boolean
        If btn.Name = "Button1" Then
            selected = True
        Else
            selected = False
        End If

        For Each chk In Panel1.Controls
            If chk.Enabled Then chk.Checked = selected
        Next chk
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The form is disabled while the PDF is built so the buttons cannot be clicked again
        ' before it finishes.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Call Print_Image(ChkPreview.Checked)
        Me.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Print_Image(ByVal bPreview As Boolean)
        Dim Drucker As New System.Drawing.Printing.PrinterSettings
        Dim pdfProps As obj_Pdf_Properties
        Dim i As Integer

        With AppState.PrintOptions
            ' The arrays are reset to one slot and letzteSeite to -1, meaning no page is selected
            ' yet. Later code relies on that -1 as the empty marker.
            ReDim .SeiteDoc(0)
            ReDim .SeiteBPmin(0)
            ReDim .SeiteBPmax(0)
            .letzteSeite = -1
            Dim chk As New CheckBox
            ' Tags are scanned in steps of 50, so pages come out in tag order whatever the control
            ' order is. For example, if the boxes tagged 300 and 100 are ticked, letzteSeite ends
            ' at 1 and SeiteDoc holds Seitenoffset+100, then Seitenoffset+300.
            For i = 50 To 400 Step 50
                For Each chk In Panel1.Controls
                    If chk.Checked And (CInt(chk.Tag) = i) Then
                        .letzteSeite += 1
                        ReDim Preserve .SeiteDoc(.letzteSeite)
                        ReDim Preserve .SeiteBPmin(.letzteSeite)
                        ReDim Preserve .SeiteBPmax(.letzteSeite)
                        .SeiteDoc(.letzteSeite) = ClsPrintLBP.Seitenoffset + i
                        .SeiteBPmin(.letzteSeite) = ClsPrintLBP.BPmin_RK
                        .SeiteBPmax(.letzteSeite) = ClsPrintLBP.BPmax_RK
                        ' Only the first ticked box with a given tag adds a page, so duplicate
                        ' tags cannot add it twice.
                        Exit For
                    End If
                Next chk
            Next
        End With
        ' With nothing ticked, no document is created.
        If AppState.PrintOptions.letzteSeite > -1 Then
            AppState.PrintOptions.Seite = 0
            Call Dokument_Schaechte()
        End If

    End Sub

    Private Sub Dokument_Schaechte()
        Dim i As Integer, BrxMM As Single, BryMM As Single

        With AppState.PrintOptions

            Dim pdfDoc As New PdfSharp.Pdf.PdfDocument
            Dim Temp_Filename As String
            For i = 0 To .letzteSeite
                ' Seite is set before drawing because the whole PrintOptions object is passed in
                ' and tells the printer class which entry to render.
                .Seite = i
                '-----------------
                Dim pDoc As New PdfSharp.Pdf.PdfPage
                pdfDoc.AddPage(pDoc)
                Dim Druck_Gfx As PdfSharp.Drawing.XGraphics
                Dim Druck As ClsPrintLBP
                With pDoc
                    .Size = PdfSharp.PageSize.A4
                    .Orientation = PdfSharp.PageOrientation.Landscape
                    ' The millimetre size is read after the orientation is set, so width and
                    ' height are the landscape values.
                    BrxMM = CSng(.Width.Millimeter)
                    BryMM = CSng(.Height.Millimeter)
                End With
                Druck_Gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(pDoc)
                Druck = New ClsPrintLBP

                Call Druck.Print_Schaecht_Titelblatt(AppState.ActiveFan, AppState.PriceList, Druck_Gfx, AppState.PrintOptions, AppState.Settings.Dictionary, False, AppState.PathSettings, BrxMM, BryMM, 210.0F, 297.0F, BrxMM, BryMM)
            Next

            Temp_Filename = IO.Path.Combine(AppState.PathSettings.TempPath, "Temp.Pdf")

            Try
                pdfDoc.Save(Temp_Filename)
                ' The saved file is opened with the system's default handler for PDF. Any failure
                ' in saving or opening shows the captioned message instead.
                Diagnostics.Process.Start(Temp_Filename)
            Catch ex As Exception
                Dim d As DialogResult = MessageBox.Show(AppState.Settings.capt(17), AppState.Settings.capt(18))
            End Try
        End With
    End Sub

End Class
End Namespace
