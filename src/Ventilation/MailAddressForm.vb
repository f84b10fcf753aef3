Namespace Ventilation
''' <summary>
''' Asks for the mail address that a failed send lacked (PrintOptionsForm.SendMail): the recipient
''' of the program's mail settings (AppState.PathSettings.eMail), taken over with OK.
''' </summary>
Friend Class MailAddressForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents AddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents AbortButton As System.Windows.Forms.Button

    Public Sub New()
        AddressTextBox = New System.Windows.Forms.TextBox()
        OkButton = New System.Windows.Forms.Button()
        AbortButton = New System.Windows.Forms.Button()
        SuspendLayout()
        AddressTextBox.Location = New System.Drawing.Point(8, 8)
        AddressTextBox.Name = "AddressTextBox"
        AddressTextBox.Size = New System.Drawing.Size(300, 20)
        OkButton.Location = New System.Drawing.Point(118, 36)
        OkButton.Name = "OkButton"
        OkButton.Size = New System.Drawing.Size(90, 26)
        OkButton.Text = "OkButton"
        OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        AbortButton.Location = New System.Drawing.Point(218, 36)
        AbortButton.Name = "AbortButton"
        AbortButton.Size = New System.Drawing.Size(90, 26)
        AbortButton.Text = "AbortButton"
        AbortButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        AcceptButton = OkButton
        CancelButton = AbortButton
        ClientSize = New System.Drawing.Size(316, 70)
        Controls.Add(AddressTextBox)
        Controls.Add(OkButton)
        Controls.Add(AbortButton)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "MailAddressForm"
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = "MailAddressForm"
        ResumeLayout(False)
        AddHandler Load, AddressOf ShowAddress
        AddHandler OkButton.Click, AddressOf TakeAddress
    End Sub

    Private Sub ShowAddress(ByVal sender As Object, ByVal e As EventArgs)
        AddressTextBox.Text = AppState.PathSettings.eMail.Empfänger
    End Sub

    Private Sub TakeAddress(ByVal sender As Object, ByVal e As EventArgs)
        AppState.PathSettings.eMail.Empfänger = AddressTextBox.Text
    End Sub

End Class
End Namespace
