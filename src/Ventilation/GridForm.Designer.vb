Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = PayloadReader.ReadInt32(61124) <> 0
        Me.StatusLabel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(61128), PayloadReader.ReadInt32(61132))
        Me.StatusLabel.Name = TextResources.GetResource(27641)
        Me.StatusLabel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(61136), PayloadReader.ReadInt32(61140))
        Me.StatusLabel.TabIndex = PayloadReader.ReadInt32(61144)
        Me.StatusLabel.Text = TextResources.GetResource(2344)
        '
        'Items_List
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.Controls.Add(Me.StatusLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = PayloadReader.ReadInt32(61172) <> 0
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Items_List"
        Me.ShowIcon = PayloadReader.ReadInt32(61184) <> 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = PayloadReader.ReadInt32(61196) <> 0
        Me.ResumeLayout()

    End Sub

    Friend WithEvents StatusLabel As System.Windows.Forms.Label

End Class
End Namespace
