Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PdfPrintForm
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PdfPrintForm))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.ChkPreview = New System.Windows.Forms.CheckBox
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.DocPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.ChkPdf = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = CType(resources.GetObject("CheckBox1.AutoSize"), Boolean)
        Me.CheckBox1.Location = CType(resources.GetObject("CheckBox1.Location"), System.Drawing.Point)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = CType(resources.GetObject("CheckBox1.Size"), System.Drawing.Size)
        Me.CheckBox1.TabIndex = CType(resources.GetObject("CheckBox1.TabIndex"), Integer)
        Me.CheckBox1.Tag = resources.GetString("CheckBox1.Tag")
        Me.CheckBox1.Text = resources.GetString("CheckBox1.Text")
        Me.CheckBox1.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox1.UseVisualStyleBackColor"), Boolean)
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = CType(resources.GetObject("CheckBox2.AutoSize"), Boolean)
        Me.CheckBox2.Location = CType(resources.GetObject("CheckBox2.Location"), System.Drawing.Point)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = CType(resources.GetObject("CheckBox2.Size"), System.Drawing.Size)
        Me.CheckBox2.TabIndex = CType(resources.GetObject("CheckBox2.TabIndex"), Integer)
        Me.CheckBox2.Tag = resources.GetString("CheckBox2.Tag")
        Me.CheckBox2.Text = resources.GetString("CheckBox2.Text")
        Me.CheckBox2.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox2.UseVisualStyleBackColor"), Boolean)
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = CType(resources.GetObject("CheckBox4.AutoSize"), Boolean)
        Me.CheckBox4.Location = CType(resources.GetObject("CheckBox4.Location"), System.Drawing.Point)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = CType(resources.GetObject("CheckBox4.Size"), System.Drawing.Size)
        Me.CheckBox4.TabIndex = CType(resources.GetObject("CheckBox4.TabIndex"), Integer)
        Me.CheckBox4.Tag = resources.GetString("CheckBox4.Tag")
        Me.CheckBox4.Text = resources.GetString("CheckBox4.Text")
        Me.CheckBox4.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox4.UseVisualStyleBackColor"), Boolean)
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = CType(resources.GetObject("CheckBox5.AutoSize"), Boolean)
        Me.CheckBox5.Location = CType(resources.GetObject("CheckBox5.Location"), System.Drawing.Point)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = CType(resources.GetObject("CheckBox5.Size"), System.Drawing.Size)
        Me.CheckBox5.TabIndex = CType(resources.GetObject("CheckBox5.TabIndex"), Integer)
        Me.CheckBox5.Tag = resources.GetString("CheckBox5.Tag")
        Me.CheckBox5.Text = resources.GetString("CheckBox5.Text")
        Me.CheckBox5.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox5.UseVisualStyleBackColor"), Boolean)
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = CType(resources.GetObject("CheckBox6.AutoSize"), Boolean)
        Me.CheckBox6.Location = CType(resources.GetObject("CheckBox6.Location"), System.Drawing.Point)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = CType(resources.GetObject("CheckBox6.Size"), System.Drawing.Size)
        Me.CheckBox6.TabIndex = CType(resources.GetObject("CheckBox6.TabIndex"), Integer)
        Me.CheckBox6.Tag = resources.GetString("CheckBox6.Tag")
        Me.CheckBox6.Text = resources.GetString("CheckBox6.Text")
        Me.CheckBox6.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox6.UseVisualStyleBackColor"), Boolean)
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = CType(resources.GetObject("CheckBox7.AutoSize"), Boolean)
        Me.CheckBox7.Location = CType(resources.GetObject("CheckBox7.Location"), System.Drawing.Point)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = CType(resources.GetObject("CheckBox7.Size"), System.Drawing.Size)
        Me.CheckBox7.TabIndex = CType(resources.GetObject("CheckBox7.TabIndex"), Integer)
        Me.CheckBox7.Tag = resources.GetString("CheckBox7.Tag")
        Me.CheckBox7.Text = resources.GetString("CheckBox7.Text")
        Me.CheckBox7.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox7.UseVisualStyleBackColor"), Boolean)
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = CType(resources.GetObject("CheckBox8.AutoSize"), Boolean)
        Me.CheckBox8.Location = CType(resources.GetObject("CheckBox8.Location"), System.Drawing.Point)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = CType(resources.GetObject("CheckBox8.Size"), System.Drawing.Size)
        Me.CheckBox8.TabIndex = CType(resources.GetObject("CheckBox8.TabIndex"), Integer)
        Me.CheckBox8.Tag = resources.GetString("CheckBox8.Tag")
        Me.CheckBox8.Text = resources.GetString("CheckBox8.Text")
        Me.CheckBox8.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox8.UseVisualStyleBackColor"), Boolean)
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = CType(resources.GetObject("CheckBox9.AutoSize"), Boolean)
        Me.CheckBox9.Location = CType(resources.GetObject("CheckBox9.Location"), System.Drawing.Point)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = CType(resources.GetObject("CheckBox9.Size"), System.Drawing.Size)
        Me.CheckBox9.TabIndex = CType(resources.GetObject("CheckBox9.TabIndex"), Integer)
        Me.CheckBox9.Tag = resources.GetString("CheckBox9.Tag")
        Me.CheckBox9.Text = resources.GetString("CheckBox9.Text")
        Me.CheckBox9.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox9.UseVisualStyleBackColor"), Boolean)
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = CType(resources.GetObject("CheckBox10.AutoSize"), Boolean)
        Me.CheckBox10.Enabled = CType(resources.GetObject("CheckBox10.Enabled"), Boolean)
        Me.CheckBox10.Location = CType(resources.GetObject("CheckBox10.Location"), System.Drawing.Point)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = CType(resources.GetObject("CheckBox10.Size"), System.Drawing.Size)
        Me.CheckBox10.TabIndex = CType(resources.GetObject("CheckBox10.TabIndex"), Integer)
        Me.CheckBox10.Tag = resources.GetString("CheckBox10.Tag")
        Me.CheckBox10.Text = resources.GetString("CheckBox10.Text")
        Me.CheckBox10.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox10.UseVisualStyleBackColor"), Boolean)
        Me.CheckBox10.Visible = CType(resources.GetObject("CheckBox10.Visible"), Boolean)
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = CType(resources.GetObject("CheckBox3.AutoSize"), Boolean)
        Me.CheckBox3.Location = CType(resources.GetObject("CheckBox3.Location"), System.Drawing.Point)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = CType(resources.GetObject("CheckBox3.Size"), System.Drawing.Size)
        Me.CheckBox3.TabIndex = CType(resources.GetObject("CheckBox3.TabIndex"), Integer)
        Me.CheckBox3.Tag = resources.GetString("CheckBox3.Tag")
        Me.CheckBox3.Text = resources.GetString("CheckBox3.Text")
        Me.CheckBox3.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox3.UseVisualStyleBackColor"), Boolean)
        '
        'Button1
        '
        Me.Button1.Anchor = CType(resources.GetObject("Button1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = CType(resources.GetObject("Button1.Location"), System.Drawing.Point)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = CType(resources.GetObject("Button1.Size"), System.Drawing.Size)
        Me.Button1.TabIndex = CType(resources.GetObject("Button1.TabIndex"), Integer)
        Me.Button1.Text = resources.GetString("Button1.Text")
        Me.Button1.UseVisualStyleBackColor = CType(resources.GetObject("Button1.UseVisualStyleBackColor"), Boolean)
        '
        'Button2
        '
        Me.Button2.Anchor = CType(resources.GetObject("Button2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = CType(resources.GetObject("Button2.Location"), System.Drawing.Point)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = CType(resources.GetObject("Button2.Size"), System.Drawing.Size)
        Me.Button2.TabIndex = CType(resources.GetObject("Button2.TabIndex"), Integer)
        Me.Button2.Text = resources.GetString("Button2.Text")
        Me.Button2.UseVisualStyleBackColor = CType(resources.GetObject("Button2.UseVisualStyleBackColor"), Boolean)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox11)
        Me.Panel1.Controls.Add(Me.CheckBox10)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Location = CType(resources.GetObject("Panel1.Location"), System.Drawing.Point)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = CType(resources.GetObject("Panel1.Size"), System.Drawing.Size)
        Me.Panel1.TabIndex = CType(resources.GetObject("Panel1.TabIndex"), Integer)
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = CType(resources.GetObject("CheckBox11.AutoSize"), Boolean)
        Me.CheckBox11.Enabled = CType(resources.GetObject("CheckBox11.Enabled"), Boolean)
        Me.CheckBox11.Location = CType(resources.GetObject("CheckBox11.Location"), System.Drawing.Point)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = CType(resources.GetObject("CheckBox11.Size"), System.Drawing.Size)
        Me.CheckBox11.TabIndex = CType(resources.GetObject("CheckBox11.TabIndex"), Integer)
        Me.CheckBox11.Tag = resources.GetString("CheckBox11.Tag")
        Me.CheckBox11.Text = resources.GetString("CheckBox11.Text")
        Me.CheckBox11.UseVisualStyleBackColor = CType(resources.GetObject("CheckBox11.UseVisualStyleBackColor"), Boolean)
        Me.CheckBox11.Visible = CType(resources.GetObject("CheckBox11.Visible"), Boolean)
        '
        'Button3
        '
        Me.Button3.Anchor = CType(resources.GetObject("Button3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = CType(resources.GetObject("Button3.Location"), System.Drawing.Point)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = CType(resources.GetObject("Button3.Size"), System.Drawing.Size)
        Me.Button3.TabIndex = CType(resources.GetObject("Button3.TabIndex"), Integer)
        Me.Button3.Text = resources.GetString("Button3.Text")
        Me.Button3.UseVisualStyleBackColor = CType(resources.GetObject("Button3.UseVisualStyleBackColor"), Boolean)
        '
        'ChkPreview
        '
        Me.ChkPreview.Anchor = CType(resources.GetObject("ChkPreview.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChkPreview.AutoSize = CType(resources.GetObject("ChkPreview.AutoSize"), Boolean)
        Me.ChkPreview.Checked = CType(resources.GetObject("ChkPreview.Checked"), Boolean)
        Me.ChkPreview.CheckState = CType(resources.GetObject("ChkPreview.CheckState"), System.Windows.Forms.CheckState)
        Me.ChkPreview.Location = CType(resources.GetObject("ChkPreview.Location"), System.Drawing.Point)
        Me.ChkPreview.Name = "ChkPreview"
        Me.ChkPreview.Size = CType(resources.GetObject("ChkPreview.Size"), System.Drawing.Size)
        Me.ChkPreview.TabIndex = CType(resources.GetObject("ChkPreview.TabIndex"), Integer)
        Me.ChkPreview.Text = resources.GetString("ChkPreview.Text")
        Me.ChkPreview.UseVisualStyleBackColor = CType(resources.GetObject("ChkPreview.UseVisualStyleBackColor"), Boolean)
        '
        'PrintDocument1
        '
        '
        'DocPreview
        '
        Me.DocPreview.AutoScrollMargin = CType(resources.GetObject("DocPreview.AutoScrollMargin"), System.Drawing.Size)
        Me.DocPreview.AutoScrollMinSize = CType(resources.GetObject("DocPreview.AutoScrollMinSize"), System.Drawing.Size)
        Me.DocPreview.ClientSize = CType(resources.GetObject("DocPreview.ClientSize"), System.Drawing.Size)
        Me.DocPreview.Enabled = CType(resources.GetObject("DocPreview.Enabled"), Boolean)
        Me.DocPreview.Icon = CType(resources.GetObject("DocPreview.Icon"), System.Drawing.Icon)
        Me.DocPreview.Name = "DocPreview"
        Me.DocPreview.Visible = CType(resources.GetObject("DocPreview.Visible"), Boolean)
        '
        'ChkPdf
        '
        Me.ChkPdf.Anchor = CType(resources.GetObject("ChkPdf.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ChkPdf.AutoSize = CType(resources.GetObject("ChkPdf.AutoSize"), Boolean)
        Me.ChkPdf.Location = CType(resources.GetObject("ChkPdf.Location"), System.Drawing.Point)
        Me.ChkPdf.Name = "ChkPdf"
        Me.ChkPdf.Size = CType(resources.GetObject("ChkPdf.Size"), System.Drawing.Size)
        Me.ChkPdf.TabIndex = CType(resources.GetObject("ChkPdf.TabIndex"), Integer)
        Me.ChkPdf.Text = resources.GetString("ChkPdf.Text")
        Me.ChkPdf.UseVisualStyleBackColor = CType(resources.GetObject("ChkPdf.UseVisualStyleBackColor"), Boolean)
        Me.ChkPdf.Visible = CType(resources.GetObject("ChkPdf.Visible"), Boolean)
        '
        'PdfPrintForm
        '
        Me.AutoScaleDimensions = CType(resources.GetObject("$this.AutoScaleDimensions"), System.Drawing.SizeF)
        Me.AutoScaleMode = CType(resources.GetObject("$this.AutoScaleMode"), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.ChkPdf)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ChkPreview)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = CType(resources.GetObject("$this.FormBorderStyle"), System.Windows.Forms.FormBorderStyle)
        Me.MaximizeBox = CType(resources.GetObject("$this.MaximizeBox"), Boolean)
        Me.MinimizeBox = CType(resources.GetObject("$this.MinimizeBox"), Boolean)
        Me.Name = "PdfPrintForm"
        Me.ShowInTaskbar = CType(resources.GetObject("$this.ShowInTaskbar"), Boolean)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ChkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents DocPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ChkPdf As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox

End Class
End Namespace
