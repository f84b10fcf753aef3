Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The output dialog (PrintOptionsForm), its PDF, printer stand-in, option changes and the speed
''' series, through the program's own handlers.
''' </summary>
Public Class OutputTests

    ' A fan of the shipped series RF1 chosen on the chart, as the main window's chart click does.
    Private Shared Function WithFan() As TELSANIX.FrmAnzeige
        Return ChooseFan(0.1F, 700.0F, 0.12F, 800.0F)
    End Function

    Private Shared Function OpenDialog() As PrintOptionsForm
        WithFan()
        Dim dialog As PrintOptionsForm = My.Forms.PrintOptionsForm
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

    ''' <summary>
    ''' Two points entered through the input form, the second with its new-point button, both
    ''' ticked in the output dialog: the PDF and the print carry the data sheet of both points, also
    ''' with a page of its own for the nominal points, where the unticked point 0 gets no page.
    ''' </summary>
    <Fact>
    Public Sub PrintingTwoPointsEnteredInTheInputFormCoversBoth()
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        EnterPoints(window, "1185", "3600", "750", "5400", "900")
        Assert.Equal(2, AppState.PointCount)
        ClickChart(window.DisplayPanel, AppState.FanList.ZY, AppState.FanList.ZX)
        Dim pdf As String = AppState.PathSettings.TempPath & TextResources.GetResource(10708)
        IO.File.Delete(pdf)
        PrinterStandIn.PrintedPages.Clear()
        Drive(Of PrintOptionsForm)(Sub() ClickToolbar(window, window.TSBDrucken),
            Sub(dialog)
                dialog.BP1Check.Checked = True
                dialog.BP2Check.Checked = True
                dialog.PreviewCheck.Checked = False
                dialog.PdfCheck.Checked = True
                dialog.FirstButton.PerformClick()
                dialog.PdfCheck.Checked = False
                dialog.FirstButton.PerformClick()
                Assert.Equal(New Integer() {1, 2}, PrintedPoints())
                dialog.NpeSeiteCheck.Checked = True
                dialog.FirstButton.PerformClick()
            End Sub)

        Assert.Equal(New Integer() {1, 2}, PrintedPoints())
        Assert.True(IO.File.Exists(pdf))
        Assert.NotEmpty(PrinterStandIn.PrintedPages)
    End Sub

    ' The operating points on the data sheet pages of the last print, in page order.
    Private Shared Function PrintedPoints() As Integer()
        Dim points As New List(Of Integer)
        With AppState.PrintOptions
            For page As Integer = 1 To .letzteSeite
                If .SeiteDoc(page) = RVent1.BO.IO.Seite_TDat OrElse .SeiteDoc(page) = RVent1.BO.IO.Seite_NPDat Then
                    For point As Integer = .SeiteBPmin(page) To .SeiteBPmax(page)
                        points.Add(point)
                    Next
                End If
            Next
        End With
        Return points.ToArray()
    End Function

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

    ''' <summary>
    ''' The sound correction: the corrections typed into the four inputs reach every operating point
    ''' and each is recalculated (a pressure correction of 25 Pa raises each point's pressure by 25 Pa).
    ''' </summary>
    <Fact>
    Public Sub TypedCorrectionsRecalculateEveryPoint()
        Dim dialog As PrintOptionsForm = OpenDialog()
        Dim before(AppState.PointCount) As Single
        For point As Integer = 1 To AppState.PointCount
            before(point) = AppState.ActiveFan.BP(point).Daten.dPt
        Next
        dialog.MainTabControl.SelectedTab = dialog.ThirdTabPage
        dialog.Input1TextBox.Text = "0"
        dialog.Input2TextBox.Text = "0"
        dialog.Input3TextBox.Text = "0"
        dialog.Input4TextBox.Text = "25"
        RunAnswered(AddressOf dialog.ThirdButton.PerformClick)
        Assert.Equal(2, AppState.PointCount)
        For point As Integer = 1 To AppState.PointCount
            With AppState.ActiveFan.BP(point).Daten
                Assert.Equal(25.0F, .dL_Dr)
                Assert.Equal(before(point) + 25.0F, .dPt, 2)
            End With
        Next
        dialog.Close()
    End Sub

    <Fact>
    Public Sub ChosenAkzCodeIsTakenIntoTheDesign()
        Dim dialog As PrintOptionsForm = OpenDialog()
        RunAnswered(Sub() dialog.Akz1ComboBox.SelectedIndex = 1)
        Assert.Equal("10283", AppState.ActiveFan.Vorgabe.Ausführung.AKZ1)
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
    ''' <summary>
    ''' The project button saves the fan through the save-project dialog (offer, two languages ticked)
    ''' and writes one PDF per project language into the project's PDF folder. An emptied position
    ''' box is read as 0.
    ''' </summary>
    <Fact>
    Public Sub ProjectButtonSavesAndWritesOnePdfPerProjectLanguage()
        ProjectTests.KeepingProjects(
            Sub()
                Dim dialog As PrintOptionsForm = OpenDialog()
                dialog.FirstComboBox.SelectedIndex = 0
                dialog.PositionTextBox.Text = ""
                ProjectTests.SaveAnswered(AddressOf dialog.ProjectButton.PerformClick, False)
                Dim project As DataRow = AppState.FanDataSet.Tables("6545").Rows(0)
                Assert.StartsWith("43619;1;", CStr(project("10735")))
                For Each language As String In {"43619", "1"}
                    Assert.True(IO.File.Exists(AppState.PathSettings.PdfPath & "A000/A000023343Test3343" & language & "10699"), language)
                Next
                dialog.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' A shown project that another user owns (its row's author is "kollege"): after an option
    ''' change, printing with the archive option asks for no save, shows the refusal and prints
    ''' nothing.
    ''' </summary>
    <Fact>
    Public Sub PrintingAnotherUsersProjectIsRefused()
        ProjectTests.KeepingProjects(
            Sub()
                Dim dialog As PrintOptionsForm = OpenDialog()
                dialog.FirstComboBox.SelectedIndex = 0
                ProjectTests.SaveAnswered(AddressOf dialog.ProjectButton.PerformClick, False)
                AppState.FanDataSet.Tables("6545").Rows(0)("6617") = "kollege"
                dialog.ArchiveCheck.Checked = True
                RunAnswered(Sub() Raise(dialog.BlocklagerOptionCheck, "OnClick", EventArgs.Empty))
                dialog.PreviewCheck.Checked = False
                dialog.PdfCheck.Checked = False
                PrinterStandIn.PrintedPages.Clear()
                OpenedMessages.Clear()
                RunAnswered(AddressOf dialog.FirstButton.PerformClick)
                Assert.Equal({"11044"}, OpenedMessages)
                Assert.Empty(PrinterStandIn.PrintedPages)
                dialog.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportButtonStartsTheCompanionProgram()
        Dim dialog As PrintOptionsForm = OpenDialog()
        Dim log As String = NewLog("RVENT_COMPANION_LOG")
        Assert.True(dialog.ExportButton.Enabled)

        RunAnswered(AddressOf dialog.ExportButton.PerformClick)
        dialog.Close()

        Assert.Equal("6622 ", LoggedLine(log))
    End Sub

    ''' <summary>
    ''' Printing a saved project after an option change, its save question answered yes, saves it
    ''' and starts the companion program (found beside the program) with the project.
    ''' </summary>
    <Fact>
    Public Sub PrintingAChangedProjectStartsTheCompanionWithIt()
        Dim log As String = NewLog("RVENT_COMPANION_LOG")
        ProjectTests.KeepingProjects(
            Sub()
                Dim dialog As PrintOptionsForm = OpenDialog()
                dialog.FirstComboBox.SelectedIndex = 0
                ProjectTests.SaveAnswered(AddressOf dialog.ProjectButton.PerformClick, False)
                dialog.ArchiveCheck.Checked = True
                RunAnswered(Sub() Raise(dialog.BlocklagerOptionCheck, "OnClick", EventArgs.Empty))
                dialog.PreviewCheck.Checked = False
                dialog.PdfCheck.Checked = False
                OpenedMessages.Clear()
                RunAnswered(AddressOf dialog.FirstButton.PerformClick, "Yes")
                dialog.Close()
            End Sub)
        Assert.Equal({"11161"}, OpenedMessages)
        Assert.Equal("44081 A000023343Test", LoggedLine(log))
    End Sub

    <Fact>
    Public Sub SendButtonMailsThePrintedPdf()
        Dim dialog As PrintOptionsForm = OpenDialog()
        dialog.PreviewCheck.Checked = False
        dialog.PdfCheck.Checked = True
        RunAnswered(AddressOf dialog.FirstButton.PerformClick)
        OpenedForms.Clear()
        RunAnswered(AddressOf dialog.SendButton.PerformClick)
        ' Nothing listens on the shipped SMTP port here: the failed send opens the mail-address dialog.
        Assert.Contains("MailAddressForm", OpenedForms)
        dialog.Close()
    End Sub
End Class
