' Login dialog: it copies the typed credentials into the shared current-user data, passes them to
' the user service and closes only when that data reports an ok status. On load it prefills the
' fields from an earlier ok state, then clears that status so OK must succeed again.
Namespace Ventilation
Partial Friend Class LoginForm

    Public Sub New()

        ' This call is required by the Windows Form Designer.

        InitializeComponent()

    End Sub

#Region "Event Handlers"

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click

        AppState.CurrentUserData.Benutzername = UsernameTextBox.Text
        AppState.CurrentUserData.Kennwort = PasswordTextBox.Text
        AppState.UserService.Login(AppState.CurrentUserData, AppState.PathSettings, AppState.BaseTimeStamp, AppState.Representatives, False, False)
        ' On failure the dialog stays open for another try.
        If AppState.CurrentUserData.StatusOk Then Me.Close()

    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click

        Me.Close()

    End Sub

    Private Sub LoginForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    Private Sub LoginForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Dialog initialisieren
        InitCaptions()
        LogoPictureBox.Image = AppState.SplashImage
        If Not AppState.CurrentUserData.StatusOk Then Return

        UsernameTextBox.Text = AppState.CurrentUserData.Benutzername
        PasswordTextBox.Text = AppState.CurrentUserData.Kennwort
        ' Because of this reset, closing through Cancel leaves StatusOk false.
        AppState.CurrentUserData.StatusOk = False

    End Sub

#End Region

#Region "Private implementation methods"

    ''' <summary>
    ''' Reads capt indexes 0 to 4, so capt needs at least five entries.
    ''' </summary>
    Private Sub InitCaptions()

        With AppState.Settings

            Me.Text = .capt(0)
            UsernameLabel.Text = .capt(1)
            PasswordLabel.Text = .capt(2)
            OkButton.Text = .capt(3)
            Cancel.Text = .capt(4)

        End With

    End Sub

#End Region

End Class
End Namespace
