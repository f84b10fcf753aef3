Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The project browser, through its own handlers, on the shipped project store (one offer of
''' another user, without fan data).
''' </summary>
Public Class ProjectTests

    Private Shared Function OpenBrowser() As ProjectListForm
        MainWindow()
        Dim browser As ProjectListForm = AppServiceHub.Forms.MainView
        RunAnswered(AddressOf browser.Show)
        Return browser
    End Function

    ' Lists every user's projects whose text holds the given part.
    Private Shared Sub Search(ByVal browser As ProjectListForm, ByVal text As String)
        browser._firstCheckBox.Checked = False
        browser._projectTextBox.Text = text
        RunAnswered(AddressOf browser._secondButton.PerformClick)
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
        browser._projectGrid.Rows(0).Selected = True
        Raise(browser._projectGrid, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        OpenedForms.Clear()

        RunAnswered(AddressOf browser._deletePdfButton.PerformClick)
        RunAnswered(AddressOf browser._openPdfButton.PerformClick)

        Assert.Equal(2, OpenedForms.Count)
        Search(browser, "Muster")
        Assert.Equal(1, browser._projectGrid.Rows.Count)
        Assert.False(AppState.ShowPreview)
        browser.Close()
    End Sub
End Class
