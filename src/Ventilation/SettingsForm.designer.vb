Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.DataGridView1 = New System.Windows.Forms.DataGridView()
    Me.SecondListLabel = New System.Windows.Forms.Label()
    Me.LStCombo2 = New System.Windows.Forms.ComboBox()
    Me.FirstListLabel = New System.Windows.Forms.Label()
    Me.LStCombo1 = New System.Windows.Forms.ComboBox()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.CheckBox1 = New System.Windows.Forms.CheckBox()
    Me.TextBox1 = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DataGridView1
    '
    Me.DataGridView1.AllowUserToAddRows = False
    Me.DataGridView1.AllowUserToDeleteRows = False
    Me.DataGridView1.AllowUserToOrderColumns = True
    DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
    Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
        Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Control
    Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
    Me.DataGridView1.Location = New System.Drawing.Point(318, 39)
    Me.DataGridView1.MultiSelect = False
    Me.DataGridView1.Name = "DataGridView1"
    Me.DataGridView1.ReadOnly = True
    Me.DataGridView1.RowHeadersVisible = False
    Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
    Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DataGridView1.ShowEditingIcon = False
    Me.DataGridView1.Size = New System.Drawing.Size(786, 825)
    Me.DataGridView1.TabIndex = 207
    '
    'SecondListLabel
    '
    Me.SecondListLabel.AutoSize = True
    Me.SecondListLabel.Location = New System.Drawing.Point(5, 90)
    Me.SecondListLabel.Name = "SecondListLabel"
    Me.SecondListLabel.Size = New System.Drawing.Size(89, 13)
    Me.SecondListLabel.TabIndex = 205
    Me.SecondListLabel.Text = "Labeltext (Feld 2)"
    '
    'LStCombo2
    '
    Me.LStCombo2.FormattingEnabled = True
    Me.LStCombo2.Location = New System.Drawing.Point(99, 86)
    Me.LStCombo2.Name = "LStCombo2"
    Me.LStCombo2.Size = New System.Drawing.Size(213, 21)
    Me.LStCombo2.TabIndex = 203
    '
    'FirstListLabel
    '
    Me.FirstListLabel.AutoSize = True
    Me.FirstListLabel.Location = New System.Drawing.Point(5, 63)
    Me.FirstListLabel.Name = "FirstListLabel"
    Me.FirstListLabel.Size = New System.Drawing.Size(89, 13)
    Me.FirstListLabel.TabIndex = 204
    Me.FirstListLabel.Text = "Labeltext (Feld 1)"
    '
    'LStCombo1
    '
    Me.LStCombo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.LStCombo1.FormattingEnabled = True
    Me.LStCombo1.Location = New System.Drawing.Point(99, 59)
    Me.LStCombo1.Name = "LStCombo1"
    Me.LStCombo1.Size = New System.Drawing.Size(213, 21)
    Me.LStCombo1.TabIndex = 202
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(105, 150)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(87, 28)
    Me.Button1.TabIndex = 208
    Me.Button1.Text = "Übernehmen"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.Location = New System.Drawing.Point(105, 114)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(82, 17)
    Me.CheckBox1.TabIndex = 210
    Me.CheckBox1.Text = "Anonymer"
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'TextBox1
    '
    Me.TextBox1.Location = New System.Drawing.Point(643, 12)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(278, 20)
    Me.TextBox1.TabIndex = 212
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(315, 16)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(322, 13)
    Me.Label1.TabIndex = 213
    Me.Label1.Text = "Lüfterstuhl suchen Freigabe (enthält Zeichenkombination) verzichtbar"
    '
    'SettingsForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1133, 876)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.TextBox1)
    Me.Controls.Add(Me.CheckBox1)
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.DataGridView1)
    Me.Controls.Add(Me.SecondListLabel)
    Me.Controls.Add(Me.LStCombo2)
    Me.Controls.Add(Me.FirstListLabel)
    Me.Controls.Add(Me.LStCombo1)
    Me.Name = "SettingsForm"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Kopplung LRVO"
    CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
  Friend WithEvents SecondListLabel As System.Windows.Forms.Label
  Friend WithEvents LStCombo2 As System.Windows.Forms.ComboBox
  Friend WithEvents FirstListLabel As System.Windows.Forms.Label
  Friend WithEvents LStCombo1 As System.Windows.Forms.ComboBox
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
  Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
