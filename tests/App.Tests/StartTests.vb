Imports System.Windows.Forms
Imports Ventilation

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The start: start-up sequence, sign-in, main window and the settings file, run through the
''' program's own code under Xvfb. Each test starts from an empty user folder.
''' </summary>
Public Class StartTests

    Private Shared Sub UseNewUserFolder()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "RadialFansTests", Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("RVENT_USERPATH", folder)
    End Sub

    ' Answers the modal dialogs of the start-up as a user would: confirms the sign-in and
    ' closes the operating-point input that opens while no fan matches the stored point.
    Private Shared Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms
            If TypeOf open Is LoginForm Then
                DirectCast(open, LoginForm).OkButton.PerformClick()
                Exit For
            ElseIf TypeOf open Is TELSANIX.FrmEingabe AndAlso open.Visible Then
                open.Close()
                Exit For
            End If
        Next
    End Sub

    Private Shared Sub RunAnswered(ByVal action As Action)
        AddHandler Application.Idle, AddressOf AnswerDialogs
        Try
            action()
        Finally
            RemoveHandler Application.Idle, AddressOf AnswerDialogs
        End Try
    End Sub

    Private Shared Sub StartUp()
        UseNewUserFolder()
        RunAnswered(AddressOf AppState.InitializeSettings)
    End Sub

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
        UseNewUserFolder()
        Dim window As TELSANIX.FrmAnzeige = AppServiceHub.Forms.MainForm
        RunAnswered(AddressOf window.Show)
        Application.DoEvents()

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
