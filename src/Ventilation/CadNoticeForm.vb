Namespace Ventilation
''' <summary>
''' The notice that the CAD order form (MainForm2.HandleFormLoad, My.Forms.CadNoticeForm)
''' shows modally on open, unless the fan's design is 3248. No class of it is in the tree, so this
''' is the plainest working form: the same empty notice with an OK button as FrmDialog. Its texts are
''' unknown and not guessed.
''' </summary>
Friend Class CadNoticeForm
    Inherits FrmDialog

    Public Sub New()
        Name = "CadNoticeForm"
    End Sub
End Class
End Namespace
