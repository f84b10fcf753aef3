Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The output dialog (PrintOptionsForm), its PDF, printer stand-in, option changes and the speed
''' series, through the program's own handlers.
''' </summary>
Public Class OutputTests

    ' A fan of the shipped series RF1 chosen on the chart, as the main window's chart click does.
    Private Shared Function WithFan() As TELSANIX.FrmAnzeige
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        ReDim Preserve AppState.OperatingPoints(2)
        AppState.OperatingPoints(2) = AppState.OperatingPoints(1)
        For point As Integer = 1 To 2
            With AppState.OperatingPoints(point).Vorgabe
                .BAUREIHE = "RF1"
                .BAUFORM = "1185"
                .Freq = 50
                .Vol = 0.08F + 0.02F * point
                .dP = 600.0F + 100.0F * point
            End With
        Next
        ' Point 0 carries the unit selection, as the input form leaves it.
        If AppState.OperatingPoints(0).Vorgabe.EinheitSel Is Nothing Then AppState.OperatingPoints(0).Vorgabe.EinheitSel = AppState.OperatingPoints(1).Vorgabe.EinheitSel
        AppState.PointCount = 2
        AppState.UpdateSeriesEntry("RF1", "1185", 50, 0D, 0D, 0D, 1, "", "")
        Dim chart As ImageSelector = window.DisplayPanel
        Dim zy, zx As Integer
        For zy = 0 To UBound(AppState.FanList.YPunkt)
            For zx = 0 To AppState.FanList.NX(zy)
                If AppState.FanList.TypNr(0, zy, zx) <> 0 Then Exit For
            Next
            If zx <= AppState.FanList.NX(zy) Then Exit For
        Next
        Dim x As Decimal = CDec(AppState.FanList.XPunkt(zy, zx))
        Dim y As Decimal = CDec(AppState.FanList.YPunkt(zy))
        chart.ScaleToPlot(x, y, False)
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, CInt(x), CInt(y), 0)
        RunAnswered(Sub() Raise(chart.Bild_Liste, "OnMouseDown", press))
        RunAnswered(Sub() Raise(chart.Bild_Liste, "OnMouseUp", press))
        Return window
    End Function

    Private Shared Function OpenDialog() As PrintOptionsForm
        WithFan()
        Dim dialog As PrintOptionsForm = AppServiceHub.Forms.PrintConfirmForm
        RunAnswered(AddressOf dialog.Show)
        Application.DoEvents()
        Return dialog
    End Function

    <Fact>
    Public Sub OpeningDrawsTheCurvePreviewAndFillsTheValues()
        Dim dialog As PrintOptionsForm = OpenDialog()
        Assert.NotNull(dialog.FirstPictureBox.Image)
        Assert.True(dialog.BP1Check.Enabled)
        Assert.NotEqual("", AppState.ActiveFan.Motor.Artikelnr)
        dialog.Close()
    End Sub

    <Fact>
    Public Sub PrintButtonWritesTheTemporaryPdf()
        Dim dialog As PrintOptionsForm = OpenDialog()
        dialog.PreviewCheck.Checked = False
        dialog.PdfCheck.Checked = True
        Dim pdf As String = AppState.PathSettings.TempPath & TextResources.GetResource(10708)
        IO.File.Delete(pdf)
        RunAnswered(AddressOf dialog.FirstButton.PerformClick)
        Assert.True(IO.File.Exists(pdf))
        dialog.Close()
    End Sub

    <Fact>
    Public Sub PrintingReachesThePrinterStandIn()
        Dim dialog As PrintOptionsForm = OpenDialog()
        dialog.PreviewCheck.Checked = False
        dialog.PdfCheck.Checked = False
        RunAnswered(AddressOf dialog.FirstButton.PerformClick)
        Assert.NotEmpty(PrinterStandIn.PrintedPages)
        dialog.Close()
    End Sub

    <Fact>
    Public Sub BlockBearingRecalculatesThePriceAndAtexWithoutMotorIsReverted()
        Dim dialog As PrintOptionsForm = OpenDialog()
        Dim before As Decimal = AppState.ActiveFan.Vorgabe.Preis
        RunAnswered(Sub() Raise(dialog.BlocklagerOptionCheck, "OnClick", EventArgs.Empty))
        Assert.Equal(1, AppState.ActiveFan.Vorgabe.Ausführung.Blocklager)
        Assert.True(AppState.ActiveFan.Vorgabe.Preis > before)

        OpenedForms.Clear()
        RunAnswered(Sub() Raise(dialog.AtexOptionCheck, "OnClick", EventArgs.Empty))
        Assert.Contains("MessageBoxForm", OpenedForms)
        Assert.False(dialog.AtexOptionCheck.Checked)
        Assert.Equal(0, AppState.ActiveFan.Vorgabe.Ausführung.ATEX)
        dialog.Close()
    End Sub

    <Fact>
    Public Sub SpeedSeriesIsEditedAndKept()
        WithFan()
        Dim editor As MainForm3 = My.Forms.MainForm3
        RunAnswered(AddressOf editor.Show)
        Dim count As Integer = editor.ListBox1.Items.Count
        editor.TextBox1.Text = "2000"
        Raise(editor.TextBox1, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        editor.ListBox1.SelectedIndex = 0
        Raise(editor.ListBox1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
        editor.Close()
        With AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Kennlinienwerte.KennlinienwerteNReihe
            Assert.Equal(count, .nDrehz)
            Assert.Equal(2000.0F, .N(.nDrehz - 1))
        End With
    End Sub
End Class
