Namespace Ventilation
''' <summary>
''' The small detail window of the design form (ItemListForm.HandleMouseUp): shows a text at a
''' screen position. The program's own window is missing; this is its plainest working form.
''' </summary>
Friend Class DetailForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents DetailLabel As System.Windows.Forms.Label

    Public Sub New()
        DetailLabel = New System.Windows.Forms.Label()
        DetailLabel.Name = "DetailLabel"
        DetailLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Controls.Add(DetailLabel)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.Manual
        ClientSize = New System.Drawing.Size(240, 80)
        Name = "DetailForm"
        Text = "DetailForm"
    End Sub

    ''' <summary>Shows the text with the window's top-left corner at (left, top) on the screen.</summary>
    Friend Sub ShowDetail(ByVal text As String, ByVal top As Integer, ByVal left As Integer)
        DetailLabel.Text = text
        Location = New System.Drawing.Point(left, top)
        Show()
    End Sub
End Class
End Namespace
