Namespace Ventilation
''' <summary>
''' The help window that the design form opens on F1 (ItemListForm.OpenHelp). The program's own
''' help window is missing; this is its plainest working form, an empty window.
''' </summary>
Friend Class HelpForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ClientSize = New System.Drawing.Size(400, 300)
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Name = "HelpForm"
        Text = "HelpForm"
    End Sub
End Class
End Namespace
