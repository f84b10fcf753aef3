Namespace Ventilation
''' <summary>
''' The notice that the CAD order form (MainForm2.HandleFormLoad, AppServiceHub.Forms.LinkedForm)
''' shows modally on open, unless the fan's design is 3248. No class of it is in the tree, so this
''' is the plainest working form: a notice with an empty text and an OK button. Its texts are
''' unknown and not guessed.
''' </summary>
Friend Class CadNoticeForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblNotice As System.Windows.Forms.Label
    Friend WithEvents BtnOK As System.Windows.Forms.Button

    Public Sub New()
        LblNotice = New System.Windows.Forms.Label()
        BtnOK = New System.Windows.Forms.Button()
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
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "CadNoticeForm"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub
End Class
End Namespace
