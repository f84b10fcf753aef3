Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The start: start-up sequence, sign-in, main window and the settings file, run through the
''' program's own code under Xvfb. Each test starts from an empty user folder.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartUpSignsInTheShippedUserAndLoadsTheCatalogue()
        StartUp()

        Assert.True(AppState.CurrentUserData.StatusOk)
        Assert.Equal("benutzer", AppState.CurrentUserData.Benutzername)
        Assert.Contains("RF1", AppState.SeriesNames)
        Assert.Contains("RF2", AppState.SeriesNames)
        Assert.NotEmpty(AppState.Settings.SprachenKürzel)
        ' First start: the run-time counter starts from its preset and is counted down once.
        Assert.Equal(560, Val(AppState.CurrentUserData.Laufzeit))
    End Sub

    <Fact>
    Public Sub SignInLetsTheShippedUserInAndKeepsAWrongPasswordOut()
        StartUp()

        AppState.CurrentUserData.Kennwort = "falsch"
        AppState.CurrentUserData.StatusOk = True
        Dim refused As New LoginForm
        refused.Show()
        refused.OkButton.PerformClick()
        Assert.False(AppState.CurrentUserData.StatusOk)
        Assert.True(refused.Visible)
        refused.Cancel.PerformClick()

        AppState.CurrentUserData.Kennwort = "kennwort"
        AppState.CurrentUserData.StatusOk = True
        Dim accepted As New LoginForm
        accepted.Show()
        accepted.OkButton.PerformClick()
        Assert.True(AppState.CurrentUserData.StatusOk)
        Assert.True(accepted.IsDisposed)
    End Sub

    <Fact>
    Public Sub MainWindowShowsToolbarMenuStatusBarAndChart()
        Dim window As TELSANIX.FrmAnzeige = TestSupport.MainWindow()

        Assert.True(window.Visible)
        Assert.True(window.ToolStrip1.Items.Contains(window.TSBEingabe))
        Assert.NotNull(window.Menu)
        Assert.Contains("benutzer", window.StatusBar1.Panels(2).Text)
        Assert.True(window.DisplayPanel.Visible)
        window.Hide()
    End Sub

    <Fact>
    Public Sub SettingsFileIsWrittenAndReadByTheNextStart()
        StartUp()
        AppState.ScreenOptions.Btopt(2) = 1
        AppState.Settings.FrmInfo(1).Top = 123
        AppState.OperatingPoints(1).Vorgabe.BAUREIHE = "RF2"
        AppState.SaveUserData()

        AppState.ScreenOptions.Btopt(2) = 0
        AppState.Settings.FrmInfo(1).Top = 0
        AppState.LoadUserData(True)

        Assert.Equal(1, AppState.ScreenOptions.Btopt(2))
        Assert.Equal(123, CInt(AppState.Settings.FrmInfo(1).Top))
        Assert.Equal("RF2", AppState.OperatingPoints(1).Vorgabe.BAUREIHE)
        ' The counter read back from the file is counted down again.
        Assert.Equal(559, Val(AppState.CurrentUserData.Laufzeit))
    End Sub
End Class
