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

    ''' <summary>
    ''' A user whose run-time counter has gone below zero (as the sign-in reads it from the user
    ''' table) gets the expiry notice and the start ends, instead of a renewed counter. The end ends
    ''' the process, so that start runs in a second run of this test alone, which prints the notices
    ''' it answered.
    ''' </summary>
    <Fact>
    Public Sub CounterBelowZeroEndsTheStart()
        If Environment.GetEnvironmentVariable("RVENT_SECOND_RUN") = "1" Then
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Console.WriteLine("notices " & String.Join(",", OpenedMessages))
            StartUp()
            Console.WriteLine("start went on")
            Return
        End If
        Dim table As String = RVent2.DataFiles.FullName("Benutzer.xml")
        Dim shipped As Byte() = IO.File.ReadAllBytes(table)
        Dim users As DataSet = RVent2.DataFiles.Load("Benutzer.xml")
        users.Tables("Benutzer").Rows(0)("Laufzeit") = "-1"
        RVent2.DataFiles.Save(users, "Benutzer.xml")
        Dim secondRun As New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, String.Format("""{0}"" ""{1}"" -method StartTests.CounterBelowZeroEndsTheStart", Environment.GetCommandLineArgs()(0), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App.Tests.dll"))) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        secondRun.EnvironmentVariables("RVENT_SECOND_RUN") = "1"
        Dim output As String
        Try
            Using run As Process = Process.Start(secondRun)
                output = run.StandardOutput.ReadToEnd()
                run.WaitForExit()
            End Using
        Finally
            IO.File.WriteAllBytes(table, shipped)
        End Try

        Assert.Contains("notices 43663", output)
        Assert.DoesNotContain("start went on", output)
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
