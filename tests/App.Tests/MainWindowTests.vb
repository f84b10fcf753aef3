Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The main window's jobs and its chart, through the program's own handlers.
''' </summary>
Public Class MainWindowTests

    ' Two operating points for the shipped series RF1, then the fan query that the input form's
    ' OK runs.
    Private Shared Function WithFans() As TELSANIX.FrmAnzeige
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        ReDim Preserve AppState.OperatingPoints(2)
        AppState.OperatingPoints(2) = AppState.OperatingPoints(1)
        For point As Integer = 1 To 2
            With AppState.OperatingPoints(point).Vorgabe
                .BAUREIHE = "RF1"
                .BAUFORM = "1185"
                .Freq = 50
                .Vol = CSng(point) * 0.5F
                .dP = 900.0F * point
            End With
        Next
        AppState.PointCount = 2
        AppState.UpdateSeriesEntry("RF1", "1185", 50, 0D, 0D, 0D, 1, "", "")
        Return window
    End Function

    <Fact>
    Public Sub ToolbarItemsOpenTheDialogsTheirTagsName()
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        OpenedForms.Clear()

        ClickToolbar(window, window.TSBEingabe)
        ClickToolbar(window, window.TSBDrucken)

        Assert.Equal(New String() {"FrmEingabe", "PrintOptionsForm"}, OpenedForms.ToArray())
    End Sub

    <Fact>
    Public Sub ViewButtonBecomesTheOnlyCheckedOneOfItsGroupAndIsKept()
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        window.TSB12.Enabled = True

        ClickToolbar(window, window.TSB12)
        window.TSB12.Checked = True
        window.ApplyScreenOptions()

        Assert.False(window.TSB10.Checked)
        Assert.Equal(2, AppState.ScreenOptions.Btopt(0))
    End Sub

    <Fact>
    Public Sub LanguageMenuReloadsTheTextsAndReappliesTheCaptions()
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        AppState.Settings.capt(PayloadReader.ReadInt32(8900)) = "stale"
        Dim language As MenuItem = window.M_Lang.MenuItems(window.M_Lang.MenuItems.Count - 1)

        language.PerformClick()

        Assert.True(language.Checked)
        Assert.NotEqual("stale", window.M_Dat.Text)
    End Sub

    <Fact>
    Public Sub ChartListsTheFoundFansAndAClickChoosesAType()
        Dim chart As ImageSelector = WithFans().DisplayPanel
        Assert.True(AppState.FanList.NVent > 0)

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

        Raise(chart.Bild_Liste, "OnMouseDown", press)
        Assert.True(AppState.ActivePointCount > 0)
        Raise(chart.Bild_Liste, "OnMouseUp", press)

        Assert.Equal(AppState.SpecificationList(AppState.ActivePointCount).TYP, AppState.ActiveFan.Vorgabe.TYP)
    End Sub

    <Fact>
    Public Sub PointTableDraggedToACornerIsKept()
        Dim window As TELSANIX.FrmAnzeige = WithFans()
        Dim chart As ImageSelector = window.DisplayPanel

        Raise(chart.Cont0, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Raise(chart.Cont0, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 1, 610, 410, 0))
        Raise(chart.Cont0, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 610, 410, 0))
        window.ApplyScreenOptions()

        Assert.Equal(3, chart.ResizeZone)
        Assert.Equal(3, AppState.ScreenOptions.TabellenPos)
    End Sub

    <Fact>
    Public Sub HelpButtonOpensTheShippedHelpDocumentInTheViewer()
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        Dim log As String = NewLog("RVENT_VIEWER_LOG")
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/Viewer")) & ":" & path)
        Try
            window.TSBHilfe.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try

        Dim opened As String = LoggedLine(log)
        Assert.Equal(AppState.PathSettings.AppPath & "Hilfe.pdf", opened)
        Assert.True(IO.File.Exists(opened))
    End Sub

    <Fact>
    Public Sub CompanionButtonStartsTheCompanionProgram()
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        Dim log As String = NewLog("RVENT_COMPANION_LOG")
        Assert.True(window.BtnRDE.Enabled)

        RunAnswered(AddressOf window.BtnRDE.PerformClick)

        Assert.Equal("RDE ", LoggedLine(log))
    End Sub

    <Fact>
    Public Sub ResetLayoutCentresTheWindow()
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        window.Left = 0

        window._menuItem6.PerformClick()

        Assert.Equal((Screen.PrimaryScreen.WorkingArea.Width - window.Width) \ 2, window.Left)
    End Sub
End Class
