Namespace Ventilation
''' <summary>
''' The prompt that the CAD order form's cancel button shows (MainForm2.OnCloseClicked,
''' AppServiceHub.ControlKeys.Prompt); the form takes no action on its answer. No class of it is in
''' the tree, so this is the plainest working form: an empty text with OK and Cancel. Its texts are
''' unknown and not guessed.
''' </summary>
Friend Class CadPromptForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblNotice As System.Windows.Forms.Label
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button

    Public Sub New()
        LblNotice = New System.Windows.Forms.Label()
        BtnOK = New System.Windows.Forms.Button()
        BtnCancel = New System.Windows.Forms.Button()
        BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        BtnCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        BtnCancel.Name = "BtnCancel"
        BtnCancel.Text = "Cancel"
        CancelButton = BtnCancel
        LblNotice.Dock = System.Windows.Forms.DockStyle.Fill
        LblNotice.Name = "LblNotice"
        LblNotice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        BtnOK.Dock = System.Windows.Forms.DockStyle.Bottom
        BtnOK.Name = "BtnOK"
        BtnOK.Text = "OK"
        AcceptButton = BtnOK
        ClientSize = New System.Drawing.Size(320, 140)
        Controls.Add(LblNotice)
        Controls.Add(BtnOK)
        Controls.Add(BtnCancel)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "CadPromptForm"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub
End Class
End Namespace
