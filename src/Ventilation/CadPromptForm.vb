Namespace Ventilation
''' <summary>
''' The prompt that the CAD order form's cancel button shows (MainForm2.OnCloseClicked,
''' My.Forms.CadPromptForm); the form takes no action on its answer. No class of it is in
''' the tree, so this is the plainest working form: FrmDialog's empty notice with a Cancel button
''' beside OK. Its texts are unknown and not guessed.
''' </summary>
Friend Class CadPromptForm
    Inherits FrmDialog

    Friend WithEvents BtnCancel As System.Windows.Forms.Button

    Public Sub New()
        BtnCancel = New System.Windows.Forms.Button()
        BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        BtnCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        BtnCancel.Name = "BtnCancel"
        BtnCancel.Text = "Cancel"
        CancelButton = BtnCancel
        Controls.Add(BtnCancel)
        Name = "CadPromptForm"
    End Sub
End Class
End Namespace
