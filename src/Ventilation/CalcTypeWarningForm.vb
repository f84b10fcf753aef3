Namespace Ventilation
''' <summary>
''' Warning that FrmAnzeige.ValidateCalculationType shows to admins for a calculation type and design.
''' No class of this name is in the tree, so this is the plainest working form: a notice with an
''' empty text and an OK button. Its texts are unknown and not guessed.
''' </summary>
Friend Class CalcTypeWarningForm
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
        Name = "CalcTypeWarningForm"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub
End Class
End Namespace
