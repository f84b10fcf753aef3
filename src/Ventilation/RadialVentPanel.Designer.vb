Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RadialVentPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btn3d10 = New System.Windows.Forms.Button()
        Me.btn3d9 = New System.Windows.Forms.Button()
        Me.btn3d2 = New System.Windows.Forms.Button()
        Me.btn3d11 = New System.Windows.Forms.Button()
        Me.btn3d12 = New System.Windows.Forms.Button()
        Me.LabelRot = New System.Windows.Forms.Label()
        Me.Chk3d4 = New System.Windows.Forms.CheckBox()
        Me.Lbl3d2 = New System.Windows.Forms.Label()
        Me.btn3dRefresh = New System.Windows.Forms.Button()
        Me.btn3d1 = New System.Windows.Forms.Button()
        Me.btn3d3 = New System.Windows.Forms.Button()
        Me.btn3d4 = New System.Windows.Forms.Button()
        Me.btn3d5 = New System.Windows.Forms.Button()
        Me.btn3d6 = New System.Windows.Forms.Button()
        Me.btn3d7 = New System.Windows.Forms.Button()
        Me.btn3d8 = New System.Windows.Forms.Button()
        Me.Chk3d3 = New System.Windows.Forms.CheckBox()
        Me.Chk3d1 = New System.Windows.Forms.CheckBox()
        Me.Chk3d2 = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Lbl3d3 = New System.Windows.Forms.Label()
        Me.Lbl3d1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btn3d10)
        Me.Panel4.Controls.Add(Me.btn3d9)
        Me.Panel4.Controls.Add(Me.btn3d2)
        Me.Panel4.Controls.Add(Me.btn3d11)
        Me.Panel4.Controls.Add(Me.btn3d12)
        Me.Panel4.Controls.Add(Me.LabelRot)
        Me.Panel4.Controls.Add(Me.Chk3d4)
        Me.Panel4.Controls.Add(Me.Lbl3d2)
        Me.Panel4.Controls.Add(Me.btn3dRefresh)
        Me.Panel4.Controls.Add(Me.btn3d1)
        Me.Panel4.Controls.Add(Me.btn3d3)
        Me.Panel4.Controls.Add(Me.btn3d4)
        Me.Panel4.Controls.Add(Me.btn3d5)
        Me.Panel4.Controls.Add(Me.btn3d6)
        Me.Panel4.Controls.Add(Me.btn3d7)
        Me.Panel4.Controls.Add(Me.btn3d8)
        Me.Panel4.Controls.Add(Me.Chk3d3)
        Me.Panel4.Controls.Add(Me.Chk3d1)
        Me.Panel4.Controls.Add(Me.Chk3d2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(390, 642)
        Me.Panel4.TabIndex = 139
        '
        'btn3d10
        '
        Me.btn3d10.Location = New System.Drawing.Point(133, 186)
        Me.btn3d10.Name = "btn3d10"
        Me.btn3d10.Size = New System.Drawing.Size(27, 22)
        Me.btn3d10.TabIndex = 165
        Me.btn3d10.Text = "o"
        Me.btn3d10.UseCompatibleTextRendering = True
        Me.btn3d10.UseVisualStyleBackColor = True
        '
        'btn3d9
        '
        Me.btn3d9.Location = New System.Drawing.Point(100, 186)
        Me.btn3d9.Name = "btn3d9"
        Me.btn3d9.Size = New System.Drawing.Size(27, 22)
        Me.btn3d9.TabIndex = 164
        Me.btn3d9.Text = "."
        Me.btn3d9.UseCompatibleTextRendering = True
        Me.btn3d9.UseVisualStyleBackColor = True
        '
        'btn3d2
        '
        Me.btn3d2.Location = New System.Drawing.Point(133, 152)
        Me.btn3d2.Name = "btn3d2"
        Me.btn3d2.Size = New System.Drawing.Size(27, 27)
        Me.btn3d2.TabIndex = 137
        Me.btn3d2.Text = ">"
        Me.btn3d2.UseCompatibleTextRendering = True
        Me.btn3d2.UseVisualStyleBackColor = True
        '
        'btn3d11
        '
        Me.btn3d11.Location = New System.Drawing.Point(100, 117)
        Me.btn3d11.Name = "btn3d11"
        Me.btn3d11.Size = New System.Drawing.Size(27, 27)
        Me.btn3d11.TabIndex = 162
        Me.btn3d11.Text = "v"
        Me.btn3d11.UseCompatibleTextRendering = True
        Me.btn3d11.UseVisualStyleBackColor = True
        '
        'btn3d12
        '
        Me.btn3d12.Location = New System.Drawing.Point(133, 117)
        Me.btn3d12.Name = "btn3d12"
        Me.btn3d12.Size = New System.Drawing.Size(27, 27)
        Me.btn3d12.TabIndex = 163
        Me.btn3d12.Text = "^"
        Me.btn3d12.UseCompatibleTextRendering = True
        Me.btn3d12.UseVisualStyleBackColor = True
        '
        'LabelRot
        '
        Me.LabelRot.AutoSize = True
        Me.LabelRot.Location = New System.Drawing.Point(34, 192)
        Me.LabelRot.Name = "LabelRot"
        Me.LabelRot.Size = New System.Drawing.Size(74, 40)
        Me.LabelRot.TabIndex = 161
        '
        'Chk3d4
        '
        Me.Chk3d4.BackColor = System.Drawing.SystemColors.Control
        Me.Chk3d4.Checked = True
        Me.Chk3d4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk3d4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk3d4.Location = New System.Drawing.Point(249, 143)
        Me.Chk3d4.Name = "Chk3d4"
        Me.Chk3d4.Size = New System.Drawing.Size(27, 46)
        Me.Chk3d4.TabIndex = 154
        Me.Chk3d4.Text = "+"
        Me.Chk3d4.UseVisualStyleBackColor = True
        '
        'Lbl3d2
        '
        Me.Lbl3d2.Location = New System.Drawing.Point(34, 239)
        Me.Lbl3d2.Name = "Lbl3d2"
        Me.Lbl3d2.Size = New System.Drawing.Size(11, 13)
        Me.Lbl3d2.TabIndex = 152
        Me.Lbl3d2.Text = "1"
        '
        'btn3dRefresh
        '
        Me.btn3dRefresh.Location = New System.Drawing.Point(57, 200)
        Me.btn3dRefresh.Name = "btn3dRefresh"
        Me.btn3dRefresh.Size = New System.Drawing.Size(42, 24)
        Me.btn3dRefresh.TabIndex = 148
        Me.btn3dRefresh.Text = "."
        Me.btn3dRefresh.UseVisualStyleBackColor = True
        Me.btn3dRefresh.Visible = False
        '
        'btn3d1
        '
        Me.btn3d1.Location = New System.Drawing.Point(100, 152)
        Me.btn3d1.Name = "btn3d1"
        Me.btn3d1.Size = New System.Drawing.Size(27, 27)
        Me.btn3d1.TabIndex = 138
        Me.btn3d1.Text = "<"
        Me.btn3d1.UseCompatibleTextRendering = True
        Me.btn3d1.UseVisualStyleBackColor = True
        '
        'btn3d3
        '
        Me.btn3d3.Location = New System.Drawing.Point(219, 117)
        Me.btn3d3.Name = "btn3d3"
        Me.btn3d3.Size = New System.Drawing.Size(27, 47)
        Me.btn3d3.TabIndex = 141
        Me.btn3d3.Text = "Z+"
        Me.btn3d3.UseCompatibleTextRendering = True
        Me.btn3d3.UseVisualStyleBackColor = True
        '
        'btn3d4
        '
        Me.btn3d4.Location = New System.Drawing.Point(219, 69)
        Me.btn3d4.Name = "btn3d4"
        Me.btn3d4.Size = New System.Drawing.Size(27, 47)
        Me.btn3d4.TabIndex = 140
        Me.btn3d4.Text = "Z-"
        Me.btn3d4.UseCompatibleTextRendering = True
        Me.btn3d4.UseVisualStyleBackColor = True
        '
        'btn3d5
        '
        Me.btn3d5.Location = New System.Drawing.Point(357, 117)
        Me.btn3d5.Name = "btn3d5"
        Me.btn3d5.Size = New System.Drawing.Size(27, 47)
        Me.btn3d5.TabIndex = 144
        Me.btn3d5.Text = "Y+"
        Me.btn3d5.UseCompatibleTextRendering = True
        Me.btn3d5.UseVisualStyleBackColor = True
        '
        'btn3d6
        '
        Me.btn3d6.Location = New System.Drawing.Point(357, 69)
        Me.btn3d6.Name = "btn3d6"
        Me.btn3d6.Size = New System.Drawing.Size(27, 47)
        Me.btn3d6.TabIndex = 143
        Me.btn3d6.Text = "Y-"
        Me.btn3d6.UseCompatibleTextRendering = True
        Me.btn3d6.UseVisualStyleBackColor = True
        '
        'btn3d7
        '
        Me.btn3d7.Location = New System.Drawing.Point(291, 69)
        Me.btn3d7.Name = "btn3d7"
        Me.btn3d7.Size = New System.Drawing.Size(27, 47)
        Me.btn3d7.TabIndex = 146
        Me.btn3d7.Text = "X+"
        Me.btn3d7.UseCompatibleTextRendering = True
        Me.btn3d7.UseVisualStyleBackColor = True
        '
        'btn3d8
        '
        Me.btn3d8.Location = New System.Drawing.Point(291, 117)
        Me.btn3d8.Name = "btn3d8"
        Me.btn3d8.Size = New System.Drawing.Size(27, 47)
        Me.btn3d8.TabIndex = 147
        Me.btn3d8.Text = "X-"
        Me.btn3d8.UseCompatibleTextRendering = True
        Me.btn3d8.UseVisualStyleBackColor = True
        '
        'Chk3d3
        '
        Me.Chk3d3.BackColor = System.Drawing.SystemColors.Control
        Me.Chk3d3.Checked = True
        Me.Chk3d3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk3d3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk3d3.Location = New System.Drawing.Point(249, 69)
        Me.Chk3d3.Name = "Chk3d3"
        Me.Chk3d3.Size = New System.Drawing.Size(27, 46)
        Me.Chk3d3.TabIndex = 155
        Me.Chk3d3.Text = "-"
        Me.Chk3d3.UseVisualStyleBackColor = True
        '
        'Chk3d1
        '
        Me.Chk3d1.BackColor = System.Drawing.SystemColors.Control
        Me.Chk3d1.Checked = True
        Me.Chk3d1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk3d1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk3d1.Location = New System.Drawing.Point(4, 245)
        Me.Chk3d1.Name = "Chk3d1"
        Me.Chk3d1.Size = New System.Drawing.Size(27, 46)
        Me.Chk3d1.TabIndex = 156
        Me.Chk3d1.Text = "3"
        Me.Chk3d1.UseVisualStyleBackColor = True
        '
        'Chk3d2
        '
        Me.Chk3d2.BackColor = System.Drawing.SystemColors.Control
        Me.Chk3d2.Checked = True
        Me.Chk3d2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk3d2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Chk3d2.Location = New System.Drawing.Point(249, 117)
        Me.Chk3d2.Name = "Chk3d2"
        Me.Chk3d2.Size = New System.Drawing.Size(27, 46)
        Me.Chk3d2.TabIndex = 157
        Me.Chk3d2.Text = "+"
        Me.Chk3d2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(396, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(400, 600)
        Me.PictureBox1.TabIndex = 158
        Me.PictureBox1.TabStop = False
        '
        'Lbl3d3
        '
        Me.Lbl3d3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl3d3.BackColor = System.Drawing.Color.White
        Me.Lbl3d3.Location = New System.Drawing.Point(400, 580)
        Me.Lbl3d3.Name = "Lbl3d3"
        Me.Lbl3d3.Size = New System.Drawing.Size(250, 20)
        Me.Lbl3d3.TabIndex = 159
        Me.Lbl3d3.Text = "0"
        '
        'Lbl3d1
        '
        Me.Lbl3d1.BackColor = System.Drawing.Color.White
        Me.Lbl3d1.Location = New System.Drawing.Point(400, 8)
        Me.Lbl3d1.Name = "Lbl3d1"
        Me.Lbl3d1.Size = New System.Drawing.Size(250, 80)
        Me.Lbl3d1.TabIndex = 160
        '
        'Timer1
        '
        Me.Timer1.Interval = 3
        '
        'RadialVentPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Lbl3d3)
        Me.Controls.Add(Me.Lbl3d1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "ctrl3DFläche"
        Me.Size = New System.Drawing.Size(800, 642)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Chk3d4 As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl3d2 As System.Windows.Forms.Label
    Friend WithEvents btn3dRefresh As System.Windows.Forms.Button
    Private WithEvents btn3d8 As System.Windows.Forms.Button
    Private WithEvents btn3d7 As System.Windows.Forms.Button
    Private WithEvents btn3d5 As System.Windows.Forms.Button
    Private WithEvents btn3d6 As System.Windows.Forms.Button
    Private WithEvents btn3d3 As System.Windows.Forms.Button
    Private WithEvents btn3d4 As System.Windows.Forms.Button
    Private WithEvents btn3d1 As System.Windows.Forms.Button
    Private WithEvents btn3d2 As System.Windows.Forms.Button
    Friend WithEvents Chk3d3 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk3d1 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk3d2 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl3d3 As System.Windows.Forms.Label
    Friend WithEvents Lbl3d1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelRot As System.Windows.Forms.Label
    Private WithEvents btn3d11 As System.Windows.Forms.Button
    Private WithEvents btn3d12 As System.Windows.Forms.Button
    Private WithEvents btn3d9 As System.Windows.Forms.Button
    Private WithEvents btn3d10 As System.Windows.Forms.Button

End Class
End Namespace
