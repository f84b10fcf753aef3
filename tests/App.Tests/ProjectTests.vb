Imports System.Linq
Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The project browser and the save-project dialog, through their own handlers, on the shipped
''' project store (offer A00001 "Muster" of another user, without fan data). Tests that save put
''' the store back.
''' </summary>
Public Class ProjectTests

    Private Shared Function OpenBrowser() As ProjectListForm
        MainWindow()
        Dim browser As ProjectListForm = My.Forms.ProjectListForm
        RunAnswered(AddressOf browser.Show)
        Return browser
    End Function

    ' Lists every user's offers (or orders) whose text holds the given part.
    Private Shared Sub Search(ByVal browser As ProjectListForm, ByVal text As String, Optional ByVal orders As Boolean = False)
        browser._firstCheckBox.Checked = False
        browser._secondRadioButton.Checked = orders
        browser._firstRadioButton.Checked = Not orders
        browser._projectTextBox.Text = text
        RunAnswered(AddressOf browser._secondButton.PerformClick)
    End Sub

    ' One left click on the first cell of a listed row.
    Private Shared Sub ClickRow(ByVal browser As ProjectListForm, ByVal row As Integer)
        Dim cell As Drawing.Rectangle = browser._projectGrid.GetCellDisplayRectangle(0, row, False)
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)
        RunAnswered(Sub()
                        Raise(browser._projectGrid, "OnMouseDown", press)
                        Raise(browser._projectGrid, "OnMouseUp", press)
                    End Sub)
    End Sub

    ''' <summary>Runs the action and puts the shipped project store back afterwards.</summary>
    Friend Shared Sub KeepingProjects(ByVal action As Action)
        Dim store As String = RVent2.DataFiles.FullName("Projekte.xml")
        Dim shipped As Byte() = IO.File.ReadAllBytes(store)
        MainWindow()
        Dim current As DataTable = AppState.FanDataSet.Tables("6545").Copy()
        Dim points() As RVent2.obj_Betriebspunkt = CType(AppState.OperatingPoints.Clone(), RVent2.obj_Betriebspunkt())
        Dim count As Integer = AppState.PointCount
        Try
            action()
        Finally
            IO.File.WriteAllBytes(store, shipped)
            AppState.ShowPreview = False
            AppState.SelectedPoint = 0
            AppState.FanDataSet.Tables("6545").Clear()
            AppState.FanDataSet.Tables("6545").Merge(current)
            AppState.OperatingPoints = points
            AppState.PointCount = count
        End Try
    End Sub

    ''' <summary>
    ''' Runs the action; when the save-project dialog opens, fills it for the shipped customer
    ''' "Kunde 1" as an offer (or an order), ticks the second language and confirms it once.
    ''' Message boxes are closed. Returns the dialog seen.
    ''' </summary>
    Friend Shared Function SaveAnswered(ByVal action As Action, ByVal order As Boolean) As MainForm4
        Dim seen As MainForm4 = Nothing
        Dim fill As EventHandler =
            Sub(sender, e)
                Dim message As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If message IsNot Nothing Then
                    message.Close()
                    Return
                End If
                Dim dialog As MainForm4 = Application.OpenForms.OfType(Of MainForm4)().FirstOrDefault()
                If dialog Is Nothing OrElse Not dialog.Visible OrElse dialog Is seen Then Return
                seen = dialog
                FillSaveDialog(dialog, order)
                dialog._confirmButton.PerformClick()
                If dialog.Visible Then dialog.Close()
            End Sub
        AddHandler Application.Idle, fill
        Try
            action()
        Finally
            RemoveHandler Application.Idle, fill
        End Try
        Return seen
    End Function

    Private Shared Sub FillSaveDialog(ByVal dialog As MainForm4, ByVal order As Boolean)
        dialog._secondRadioButton.Checked = order
        dialog._firstRadioButton.Checked = Not order
        If order Then dialog._dateMaskedBox.Text = "00077"
        dialog._fifthTextBox.Text = "Test"
        dialog._ninthTextBox.Text = "Bearbeiter"
        dialog._categoryComboBox.SelectedIndex = 0
        dialog._notesTextBox.Text = "Strasse 1"
        dialog._extraTextBox.Text = "12345"
        dialog._cityTextBox.Text = "Stadt"
        dialog._emailTextBox.Text = "Land"
        dialog._firstCheckedListBox.SetItemChecked(1, True)
    End Sub

    <Fact>
    Public Sub ProjectItemOpensTheBrowser()
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        OpenedForms.Clear()

        RunAnswered(AddressOf window.TSBProjekt.PerformClick)

        Assert.Contains("ProjectListForm", OpenedForms)
    End Sub

    <Fact>
    Public Sub SearchNarrowsTheList()
        Dim browser As ProjectListForm = OpenBrowser()

        Search(browser, "Muster")
        Assert.Equal(1, browser._projectGrid.Rows.Count)
        Search(browser, "xyz")
        Assert.Equal(0, browser._projectGrid.Rows.Count)
        browser.Close()
    End Sub

    <Fact>
    Public Sub AnotherUsersProjectIsNotDeletedAndWithoutFanDataNotOpened()
        Dim browser As ProjectListForm = OpenBrowser()
        Search(browser, "Muster")
        ClickRow(browser, 0)
        OpenedForms.Clear()

        RunAnswered(AddressOf browser._deletePdfButton.PerformClick)
        RunAnswered(AddressOf browser._openPdfButton.PerformClick)

        Assert.Equal(2, OpenedForms.Count)
        Search(browser, "Muster")
        Assert.Equal(1, browser._projectGrid.Rows.Count)
        Assert.False(AppState.ShowPreview)
        browser.Close()
    End Sub

    <Fact>
    Public Sub BrowserKeepsItsWindowPosition()
        Dim browser As ProjectListForm = OpenBrowser()
        browser.Location = New Drawing.Point(123, 97)
        browser.Close()
        Dim reopened As ProjectListForm = OpenBrowser()
        Assert.NotSame(browser, reopened)
        Assert.Equal(New Drawing.Point(123, 97), reopened.Location)
        browser = reopened
        browser.Close()
    End Sub

    <Fact>
    Public Sub SaveDialogGivesNewNumbersSyncsTheCustomerAndEnablesOkWhenFilled()
        ChooseFan()
        Dim dialog As MainForm4 = My.Forms.MainForm4
        RunAnswered(AddressOf dialog.Show)
        Assert.Equal("A", dialog._firstPictureTextBox.Text)
        Assert.Equal("00002", dialog._codeMaskedBox.Text)
        Assert.False(dialog._confirmButton.Enabled)

        dialog._categoryComboBox.SelectedIndex = 1
        Assert.Equal("K1002", dialog._regionComboBox.Text)
        FillSaveDialog(dialog, False)
        Assert.True(dialog._confirmButton.Enabled)
        dialog._cityTextBox.Text = ""
        Assert.False(dialog._confirmButton.Enabled)

        dialog._secondRadioButton.Checked = True
        Assert.Equal("P", dialog._pictureTextBox2.Text)
        Assert.True(dialog._dateMaskedBox.Enabled)
        dialog.Close()
    End Sub

    <Fact>
    Public Sub FanIsSavedAsOfferAndAsOrderBothAreListedAndReopened()
        KeepingProjects(
            Sub()
                ChooseFan()
                SaveAnswered(AddressOf My.Forms.MainForm4.ShowDialog, False)
                Assert.True(AppState.ShowPreview)
                SaveAnswered(AddressOf My.Forms.MainForm4.ShowDialog, True)

                Dim browser As ProjectListForm = OpenBrowser()
                Search(browser, "00002")
                Assert.Equal(1, browser._projectGrid.Rows.Count)
                Search(browser, "P00077", True)
                Assert.Equal(1, browser._projectGrid.Rows.Count)
                Assert.Equal(AppState.CurrentUserData.Benutzername, CStr(browser._projectGrid.Rows(0).Cells(3).Value))

                AppState.ShowPreview = False
                ClickRow(browser, 0)
                RunAnswered(AddressOf browser._openPdfButton.PerformClick)
                Assert.True(AppState.ShowPreview)
                Assert.Equal("P00077", CStr(AppState.FanDataSet.Tables("6545").Rows(0)("6562")))
                Assert.Equal("RF1", AppState.ActiveFan.Vorgabe.BAUREIHE)
                ' The reopened points keep a pressure unit in their pressure slot.
                Assert.Equal("Pa", AppState.OperatingPoints(1).Vorgabe.EinheitSel(1).Kürzel)
            End Sub)
    End Sub

    ''' <summary>
    ''' A fan saved as an offer through the save dialog (never opened from the browser) is left with
    ''' the main window's project button, the question answered Yes: the project is no longer shown
    ''' and the fan's own operating points stay current.
    ''' </summary>
    <Fact>
    Public Sub SavedProjectIsLeftWithItsPointsKept()
        KeepingProjects(
            Sub()
                Dim window As TELSANIX.FrmAnzeige = ChooseFan()
                SaveAnswered(AddressOf My.Forms.MainForm4.ShowDialog, False)
                Assert.Equal("A000023343Test", window.TSBLblProjekt.Text)
                Dim yes As EventHandler =
                    Sub(sender, e)
                        For Each message As Form In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                            message.DialogResult = DialogResult.Yes
                        Next
                    End Sub
                AddHandler Application.Idle, yes
                Try
                    window.TSBPrjDelete.PerformClick()
                Finally
                    RemoveHandler Application.Idle, yes
                End Try
                Assert.False(AppState.ShowPreview)
                Assert.Equal("5075", window.TSBLblProjekt.Text)
                Assert.Equal(2, AppState.PointCount)
                Assert.Equal(1.0F, AppState.OperatingPoints(2).Vorgabe.Vol)
            End Sub)
    End Sub

    <Fact>
    Public Sub SavingOverAnotherUsersOfferIsNotDone()
        KeepingProjects(
            Sub()
                ChooseFan()
                Dim asked As String = Nothing
                Dim fill As EventHandler =
                    Sub(sender, e)
                        Dim message As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                        If message IsNot Nothing Then
                            asked = message.GetType().Name
                            message.Close()
                            Return
                        End If
                        Dim dialog As MainForm4 = Application.OpenForms.OfType(Of MainForm4)().FirstOrDefault()
                        If dialog Is Nothing OrElse dialog._fifthTextBox.Text = "Muster" Then Return
                        FillSaveDialog(dialog, False)
                        dialog._codeMaskedBox.Text = "00001"
                        dialog._fifthTextBox.Text = "Muster"
                        dialog._confirmButton.PerformClick()
                        dialog.Close()
                    End Sub
                AddHandler Application.Idle, fill
                Try
                    My.Forms.MainForm4.ShowDialog()
                Finally
                    RemoveHandler Application.Idle, fill
                End Try
                Assert.Equal("MessageBoxForm", asked)
                Dim store As DataSet = RVent2.DataFiles.Load("Projekte.xml")
                Assert.Equal("kollege", CStr(store.Tables("6545").Rows(0)("6617")))
            End Sub)
    End Sub
    ''' <summary>
    ''' A fan saved as an offer from the output dialog's project button: its printed PDFs enable the
    ''' browser's PDF buttons, the PDF opens through the viewer stand-in and the mail button sends
    ''' both language PDFs to the SMTP stand-in that Setup.xml names (a free port here).
    ''' </summary>
    <Fact>
    Public Sub PrintedPdfsEnableTheBrowsersButtonsOpenAndAreMailed()
        Dim setup As String = RVent2.DataFiles.FullName("Setup.xml")
        Dim shippedSetup As String = IO.File.ReadAllText(setup)
        Dim mails As String = IO.Path.Combine(IO.Path.GetTempPath(), "RadialFansTests", Guid.NewGuid().ToString("N"))
        Dim viewerLog As String = IO.Path.Combine(mails, "viewer.log")
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        KeepingProjects(
            Sub()
                ChooseFan(0.1F, 700.0F, 0.12F, 800.0F)
                Dim output As PrintOptionsForm = My.Forms.PrintOptionsForm
                RunAnswered(AddressOf output.Show)
                output.FirstComboBox.SelectedIndex = 0
                SaveAnswered(AddressOf output.ProjectButton.PerformClick, False)
                output.Close()
                Dim browser As ProjectListForm = OpenBrowser()
                Search(browser, "00002")
                ClickRow(browser, 0)
                Assert.True(browser._createPdfButton.Enabled)

                Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
                listener.Start()
                Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
                listener.Stop()
                IO.File.WriteAllText(setup, shippedSetup.Replace("<SmtpPort>2525</SmtpPort>", "<SmtpPort>" & port & "</SmtpPort>"))
                Environment.SetEnvironmentVariable("PATH", IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/Viewer")) & ":" & path)
                Environment.SetEnvironmentVariable("RVENT_VIEWER_LOG", viewerLog)
                Try
                    Using server As New SmtpStandIn.SmtpEmpfaenger(port, mails)
                        server.Start()
                        RunAnswered(AddressOf browser._createPdfButton.PerformClick)
                        RunAnswered(AddressOf browser._mailButton.PerformClick)
                    End Using
                Finally
                    IO.File.WriteAllText(setup, shippedSetup)
                    Environment.SetEnvironmentVariable("PATH", path)
                End Try
                browser.Close()
                Dim mail As String = IO.File.ReadAllText(IO.Path.Combine(mails, "mail-001.eml"))
                Dim languages As Integer = CStr(AppState.FanDataSet.Tables("6545").Rows(0)("10735")).Split(";"c).Count(Function(l) l <> "")
                Assert.Equal(languages, mail.ToLowerInvariant().Split(New String() {"content-disposition: attachment"}, StringSplitOptions.None).Length - 1)
                For wait As Integer = 1 To 50
                    If IO.File.Exists(viewerLog) Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                Assert.Contains("A000023343Test334343619", IO.File.ReadAllText(viewerLog))
            End Sub)
    End Sub
End Class
