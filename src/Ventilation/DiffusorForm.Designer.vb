Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class DiffusorForm
  Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

  ' Die Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  ' Wird vom Windows Form-Designer benötigt.
  Private components As System.ComponentModel.IContainer

  ' Hinweis: Die folgende Prozedur wird vom Windows Form-Designer benötigt.
  ' Sie kann mit dem Windows Form-Designer modifiziert werden.  Die Verwendung des Code-Editors
  ' zum Ändern ist nicht möglich.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.OBox2 = New System.Windows.Forms.RadioButton
        Me.OBox1 = New System.Windows.Forms.RadioButton
        Me.CBox1 = New System.Windows.Forms.ComboBox
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.TBox1 = New System.Windows.Forms.TextBox
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.TBox2 = New System.Windows.Forms.TextBox
        Me.TBox3 = New System.Windows.Forms.TextBox
        Me.TBox4 = New System.Windows.Forms.TextBox
        Me.Cmd2 = New System.Windows.Forms.Button
        Me.Cmd1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OBox2
        '
        Me.OBox2.AutoSize = True
        Me.OBox2.Location = New System.Drawing.Point(300, 102)
        Me.OBox2.Name = "OBox2"
        Me.OBox2.Size = New System.Drawing.Size(170, 19)
        Me.OBox2.TabIndex = 27
        Me.OBox2.TabStop = True
        Me.OBox2.Text = "RadioButton2"
        Me.OBox2.UseVisualStyleBackColor = True
        '
        'OBox1
        '
        Me.OBox1.AutoSize = True
        Me.OBox1.Location = New System.Drawing.Point(300, 84)
        Me.OBox1.Name = "OBox1"
        Me.OBox1.Size = New System.Drawing.Size(170, 19)
        Me.OBox1.TabIndex = 26
        Me.OBox1.TabStop = True
        Me.OBox1.Text = "RadioButton1"
        Me.OBox1.UseVisualStyleBackColor = True
        '
        'CBox1
        '
        Me.CBox1.FormattingEnabled = True
        Me.CBox1.Location = New System.Drawing.Point(60, 3)
        Me.CBox1.Name = "CBox1"
        Me.CBox1.Size = New System.Drawing.Size(110, 21)
        Me.CBox1.TabIndex = 6
        '
        'Lbl1
        '
        Me.Lbl1.AutoSize = True
        Me.Lbl1.Location = New System.Drawing.Point(9, 13)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(269, 17)
        Me.Lbl1.TabIndex = 5
        Me.Lbl1.Text = ""
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Location = New System.Drawing.Point(258, 170)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(12, 19)
        Me.Lbl2.TabIndex = 7
        Me.Lbl2.Text = "X"
        '
        'Lbl3
        '
        Me.Lbl3.AutoSize = True
        Me.Lbl3.Location = New System.Drawing.Point(258, 146)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(12, 20)
        Me.Lbl3.TabIndex = 8
        Me.Lbl3.Text = "X"
        '
        'Lbl5
        '
        Me.Lbl5.AutoSize = True
        Me.Lbl5.Location = New System.Drawing.Point(6, 6)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(12, 21)
        Me.Lbl5.TabIndex = 9
        Me.Lbl5.Text = "X"
        '
        'TBox1
        '
        Me.TBox1.Location = New System.Drawing.Point(174, 170)
        Me.TBox1.Name = "TBox1"
        Me.TBox1.Size = New System.Drawing.Size(70, 20)
        Me.TBox1.TabIndex = 25
        '
        'Lbl4
        '
        Me.Lbl4.AutoSize = True
        Me.Lbl4.Location = New System.Drawing.Point(258, 59)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(12, 21)
        Me.Lbl4.TabIndex = 10
        Me.Lbl4.Text = "X"
        '
        'TBox2
        '
        Me.TBox2.Location = New System.Drawing.Point(174, 146)
        Me.TBox2.Name = "TBox2"
        Me.TBox2.Size = New System.Drawing.Size(70, 20)
        Me.TBox2.TabIndex = 14
        '
        'TBox3
        '
        Me.TBox3.Location = New System.Drawing.Point(174, 122)
        Me.TBox3.Name = "TBox3"
        Me.TBox3.Size = New System.Drawing.Size(70, 20)
        Me.TBox3.TabIndex = 15
        '
        'TBox4
        '
        Me.TBox4.Location = New System.Drawing.Point(174, 59)
        Me.TBox4.Name = "TBox4"
        Me.TBox4.Size = New System.Drawing.Size(70, 20)
        Me.TBox4.TabIndex = 16
        '
        'Cmd2
        '
        Me.Cmd2.Location = New System.Drawing.Point(300, 207)
        Me.Cmd2.Name = "Cmd2"
        Me.Cmd2.Size = New System.Drawing.Size(68, 26)
        Me.Cmd2.TabIndex = 17
        Me.Cmd2.Text = "Speichern"
        Me.Cmd2.UseVisualStyleBackColor = True
        '
        'Cmd1
        '
        Me.Cmd1.Location = New System.Drawing.Point(376, 207)
        Me.Cmd1.Name = "Cmd1"
        Me.Cmd1.Size = New System.Drawing.Size(68, 26)
        Me.Cmd1.TabIndex = 18
        Me.Cmd1.Text = "Abbrechen"
        Me.Cmd1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 19)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "obere Diffusorfläche B1i"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 20)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "untere Diffusorfläche B2i"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 21)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Länge/Weite des Diffusors L"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 21)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Diffusorhöhe s"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Lbl1)
        Me.Panel1.Controls.Add(Me.Lbl2)
        Me.Panel1.Controls.Add(Me.TBox4)
        Me.Panel1.Controls.Add(Me.Lbl3)
        Me.Panel1.Controls.Add(Me.TBox3)
        Me.Panel1.Controls.Add(Me.Lbl4)
        Me.Panel1.Controls.Add(Me.TBox2)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(286, 193)
        Me.Panel1.TabIndex = 28
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.CBox1)
        Me.Panel2.Controls.Add(Me.Lbl5)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(297, 124)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(175, 80)
        Me.Panel2.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 28)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Ortgang der Diffusoren"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(300, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(93, 78)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'DiffusorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 239)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Cmd1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Cmd2)
        Me.Controls.Add(Me.OBox2)
        Me.Controls.Add(Me.OBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiffusorForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OBox2 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox1 As System.Windows.Forms.RadioButton
    Friend WithEvents CBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents TBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents TBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Cmd2 As System.Windows.Forms.Button
    Friend WithEvents Cmd1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label

#End Region

End Class
End Namespace
