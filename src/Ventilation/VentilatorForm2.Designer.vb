Namespace Ventilation
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Class VentilatorForm2
        Inherits System.Windows.Forms.Form

        <System.Diagnostics.DebuggerNonUserCode()>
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

        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponent()
            Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Me.CheckBox1 = New System.Windows.Forms.CheckBox()
            Me.Button1 = New System.Windows.Forms.Button()
            Me.DataGridView1 = New System.Windows.Forms.DataGridView()
            Me.Panel1 = New System.Windows.Forms.Panel()
            Me.CheckBox2 = New System.Windows.Forms.CheckBox()
            CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.Panel1.SuspendLayout()
            Me.SuspendLayout()
            '
            'CheckBox1
            '
            Me.CheckBox1.Enabled = PayloadReader.ReadInt32(22656) <> 0
            Me.CheckBox1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(22660), PayloadReader.ReadInt32(22664))
            Me.CheckBox1.Name = TextResources.GetResource(11759)
            Me.CheckBox1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(22668), PayloadReader.ReadInt32(22672))
            Me.CheckBox1.TabIndex = PayloadReader.ReadInt32(22676)
            Me.CheckBox1.Text = TextResources.GetResource(12957)
            Me.CheckBox1.UseVisualStyleBackColor = PayloadReader.ReadInt32(22680) <> 0
            '
            'Button1
            '
            Me.Button1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(22684), PayloadReader.ReadInt32(22688))
            Me.Button1.Name = TextResources.GetResource(6722)
            Me.Button1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(22692), PayloadReader.ReadInt32(22696))
            Me.Button1.TabIndex = PayloadReader.ReadInt32(22700)
            Me.Button1.Text = TextResources.GetResource(13002)
            Me.Button1.UseVisualStyleBackColor = PayloadReader.ReadInt32(22704) <> 0
            '
            'DataGridView1
            '
            Me.DataGridView1.AllowUserToAddRows = PayloadReader.ReadInt32(22708) <> 0
            Me.DataGridView1.AllowUserToDeleteRows = PayloadReader.ReadInt32(22712) <> 0
            Me.DataGridView1.AllowUserToResizeRows = PayloadReader.ReadInt32(22716) <> 0
            DataGridViewCellStyle1.WrapMode = CType(PayloadReader.ReadInt32(22720), System.Windows.Forms.DataGridViewTriState)
            Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
            Me.DataGridView1.Anchor = CType(PayloadReader.ReadInt32(22724), System.Windows.Forms.AnchorStyles)
            Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Control
            Me.DataGridView1.ColumnHeadersHeightSizeMode = CType(PayloadReader.ReadInt32(22728), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
            Me.DataGridView1.EditMode = CType(PayloadReader.ReadInt32(22732), System.Windows.Forms.DataGridViewEditMode)
            Me.DataGridView1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(22736), PayloadReader.ReadInt32(22740))
            Me.DataGridView1.MultiSelect = PayloadReader.ReadInt32(22744) <> 0
            Me.DataGridView1.Name = TextResources.GetResource(13039)
            Me.DataGridView1.ReadOnly = PayloadReader.ReadInt32(22748) <> 0
            Me.DataGridView1.RowHeadersVisible = PayloadReader.ReadInt32(22752) <> 0
            Me.DataGridView1.RowHeadersWidthSizeMode = CType(PayloadReader.ReadInt32(22756), System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode)
            Me.DataGridView1.SelectionMode = CType(PayloadReader.ReadInt32(22760), System.Windows.Forms.DataGridViewSelectionMode)
            Me.DataGridView1.ShowEditingIcon = PayloadReader.ReadInt32(22764) <> 0
            Me.DataGridView1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(22768), PayloadReader.ReadInt32(22772))
            Me.DataGridView1.TabIndex = PayloadReader.ReadInt32(22776)
            '
            'Panel1
            '
            Me.Panel1.Anchor = CType(PayloadReader.ReadInt32(22780), System.Windows.Forms.AnchorStyles)
            Me.Panel1.Controls.Add(Me.CheckBox2)
            Me.Panel1.Controls.Add(Me.CheckBox1)
            Me.Panel1.Controls.Add(Me.DataGridView1)
            Me.Panel1.Controls.Add(Me.Button1)
            Me.Panel1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(22784), PayloadReader.ReadInt32(22788))
            Me.Panel1.Name = TextResources.GetResource(458)
            Me.Panel1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(22792), PayloadReader.ReadInt32(22796))
            Me.Panel1.TabIndex = PayloadReader.ReadInt32(22800)
            '
            'CheckBox2
            '
            Me.CheckBox2.Enabled = PayloadReader.ReadInt32(22804) <> 0
            Me.CheckBox2.Location = New System.Drawing.Point(PayloadReader.ReadInt32(22808), PayloadReader.ReadInt32(22812))
            Me.CheckBox2.Name = TextResources.GetResource(11857)
            Me.CheckBox2.Size = New System.Drawing.Size(PayloadReader.ReadInt32(22816), PayloadReader.ReadInt32(22820))
            Me.CheckBox2.TabIndex = PayloadReader.ReadInt32(22824)
            Me.CheckBox2.Text = TextResources.GetResource(13066)
            Me.CheckBox2.UseVisualStyleBackColor = PayloadReader.ReadInt32(22828) <> 0
            '
            'VentilatorForm2
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(PayloadReader.ReadSingle(22832), PayloadReader.ReadSingle(22836))
            Me.AutoScaleMode = CType(PayloadReader.ReadInt32(22840), System.Windows.Forms.AutoScaleMode)
            Me.ClientSize = New System.Drawing.Size(PayloadReader.ReadInt32(22844), PayloadReader.ReadInt32(22848))
            Me.Controls.Add(Me.Panel1)
            Me.Name = TextResources.GetResource(13129)
            Me.StartPosition = CType(PayloadReader.ReadInt32(22852), System.Windows.Forms.FormStartPosition)
            Me.Text = TextResources.GetResource(13156)
            CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.Panel1.ResumeLayout(PayloadReader.ReadInt32(22856) <> 0)
            Me.Panel1.PerformLayout()
            Me.ResumeLayout(PayloadReader.ReadInt32(22860) <> 0)
        End Sub

        Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
        Friend WithEvents Button1 As System.Windows.Forms.Button
        Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
        Friend WithEvents Panel1 As System.Windows.Forms.Panel
        Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    End Class
End Namespace
