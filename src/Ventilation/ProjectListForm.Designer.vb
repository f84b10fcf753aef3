Imports System.ComponentModel

Namespace Ventilation
Partial Class ProjectListForm
	Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProjectListForm))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.DataGridView1, ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        Me.DataGridView1.AllowUserToAddRows = PayloadReader.ReadInt32(57500) <> 0
        Me.DataGridView1.AllowUserToDeleteRows = PayloadReader.ReadInt32(57504) <> 0
        Me.DataGridView1.AllowUserToResizeRows = PayloadReader.ReadInt32(57508) <> 0
        Me.DataGridView1.Anchor = CType(PayloadReader.ReadInt32(57512), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.ClipboardCopyMode = CType(PayloadReader.ReadInt32(57516), System.Windows.Forms.DataGridViewClipboardCopyMode)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = CType(PayloadReader.ReadInt32(57520), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me.DataGridView1.EditMode = CType(PayloadReader.ReadInt32(57524), System.Windows.Forms.DataGridViewEditMode)
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57528), PayloadReader.ReadInt32(57532))
        Me.DataGridView1.MultiSelect = PayloadReader.ReadInt32(57536) <> 0
        Me.DataGridView1.Name = TextResources.GetResource(25920)
        Me.DataGridView1.ReadOnly = PayloadReader.ReadInt32(57540) <> 0
        Me.DataGridView1.SelectionMode = CType(PayloadReader.ReadInt32(57544), System.Windows.Forms.DataGridViewSelectionMode)
        Me.DataGridView1.ShowCellErrors = PayloadReader.ReadInt32(57548) <> 0
        Me.DataGridView1.ShowCellToolTips = PayloadReader.ReadInt32(57552) <> 0
        Me.DataGridView1.ShowEditingIcon = PayloadReader.ReadInt32(57556) <> 0
        Me.DataGridView1.ShowRowErrors = PayloadReader.ReadInt32(57560) <> 0
        Me.DataGridView1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57564), PayloadReader.ReadInt32(57568))
        Me.DataGridView1.TabIndex = PayloadReader.ReadInt32(57572)
        Me.Button1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57576), PayloadReader.ReadInt32(57580))
        Me.Button1.Name = TextResources.GetResource(25949)
        Me.Button1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57584), PayloadReader.ReadInt32(57588))
        Me.Button1.TabIndex = PayloadReader.ReadInt32(57592)
        Me.Button1.Text = TextResources.GetResource(25964)
        Me.Button1.UseVisualStyleBackColor = PayloadReader.ReadInt32(57596) <> 0
        Me.Button2.Anchor = CType(PayloadReader.ReadInt32(57600), System.Windows.Forms.AnchorStyles)
        Me.Button2.Image = CType(resources.GetObject(TextResources.GetResource(25979)), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57604), PayloadReader.ReadInt32(57608))
        Me.Button2.Name = TextResources.GetResource(26004)
        Me.Button2.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57612), PayloadReader.ReadInt32(57616))
        Me.Button2.TabIndex = PayloadReader.ReadInt32(57620)
        Me.Button2.TextImageRelation = CType(PayloadReader.ReadInt32(57624), System.Windows.Forms.TextImageRelation)
        Me.Button2.UseVisualStyleBackColor = PayloadReader.ReadInt32(57628) <> 0
        Me.Button3.Anchor = CType(PayloadReader.ReadInt32(57632), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57636), PayloadReader.ReadInt32(57640))
        Me.Button3.Name = TextResources.GetResource(26017)
        Me.Button3.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57644), PayloadReader.ReadInt32(57648))
        Me.Button3.TabIndex = PayloadReader.ReadInt32(57652)
        Me.Button3.Text = TextResources.GetResource(26034)
        Me.Button3.UseVisualStyleBackColor = PayloadReader.ReadInt32(57656) <> 0
        Me.TableLayoutPanel1.ColumnCount = PayloadReader.ReadInt32(57660)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(CType(PayloadReader.ReadInt32(57664), System.Windows.Forms.SizeType), PayloadReader.ReadSingle(57668)))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(CType(PayloadReader.ReadInt32(57672), System.Windows.Forms.SizeType), PayloadReader.ReadSingle(57676)))
        Me.TableLayoutPanel1.Controls.Add(Me.DataGridView1, PayloadReader.ReadInt32(57680), PayloadReader.ReadInt32(57684))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, PayloadReader.ReadInt32(57688), PayloadReader.ReadInt32(57692))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, PayloadReader.ReadInt32(57696), PayloadReader.ReadInt32(57700))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, PayloadReader.ReadInt32(57704), PayloadReader.ReadInt32(57708))
        Me.TableLayoutPanel1.Dock = CType(PayloadReader.ReadInt32(57712), System.Windows.Forms.DockStyle)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57716), PayloadReader.ReadInt32(57720))
        Me.TableLayoutPanel1.Name = TextResources.GetResource(26047)
        Me.TableLayoutPanel1.RowCount = PayloadReader.ReadInt32(57724)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(CType(PayloadReader.ReadInt32(57728), System.Windows.Forms.SizeType), PayloadReader.ReadSingle(57732)))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(CType(PayloadReader.ReadInt32(57736), System.Windows.Forms.SizeType), PayloadReader.ReadSingle(57740)))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57744), PayloadReader.ReadInt32(57748))
        Me.TableLayoutPanel1.TabIndex = PayloadReader.ReadInt32(57752)
        Me.Panel1.Anchor = CType(PayloadReader.ReadInt32(57756), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57760), PayloadReader.ReadInt32(57764))
        Me.Panel1.Name = TextResources.GetResource(458)
        Me.Panel1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57768), PayloadReader.ReadInt32(57772))
        Me.Panel1.TabIndex = PayloadReader.ReadInt32(57776)
        Me.Button4.Anchor = CType(PayloadReader.ReadInt32(57780), System.Windows.Forms.AnchorStyles)
        Me.Button4.Image = CType(resources.GetObject(TextResources.GetResource(26082)), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57784), PayloadReader.ReadInt32(57788))
        Me.Button4.Name = TextResources.GetResource(26109)
        Me.Button4.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57792), PayloadReader.ReadInt32(57796))
        Me.Button4.TabIndex = PayloadReader.ReadInt32(57800)
        Me.Button4.TextImageRelation = CType(PayloadReader.ReadInt32(57804), System.Windows.Forms.TextImageRelation)
        Me.Button4.UseVisualStyleBackColor = PayloadReader.ReadInt32(57808) <> 0
        Me.Panel2.Anchor = CType(PayloadReader.ReadInt32(57812), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57816), PayloadReader.ReadInt32(57820))
        Me.Panel2.Name = TextResources.GetResource(1431)
        Me.Panel2.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57824), PayloadReader.ReadInt32(57828))
        Me.Panel2.TabIndex = PayloadReader.ReadInt32(57832)
        Me.Button5.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57836), PayloadReader.ReadInt32(57840))
        Me.Button5.Name = TextResources.GetResource(6722)
        Me.Button5.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57844), PayloadReader.ReadInt32(57848))
        Me.Button5.TabIndex = PayloadReader.ReadInt32(57852)
        Me.Button5.Text = TextResources.GetResource(26124)
        Me.Button5.UseVisualStyleBackColor = PayloadReader.ReadInt32(57856) <> 0
        Me.Panel3.Anchor = CType(PayloadReader.ReadInt32(57860), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.RadioButton1)
        Me.Panel3.Controls.Add(Me.RadioButton2)
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.CheckBox1)
        Me.Panel3.Controls.Add(Me.ComboBox2)
        Me.Panel3.Controls.Add(Me.CheckBox2)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.CheckBox3)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57864), PayloadReader.ReadInt32(57868))
        Me.Panel3.Name = TextResources.GetResource(8652)
        Me.Panel3.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57872), PayloadReader.ReadInt32(57876))
        Me.Panel3.TabIndex = PayloadReader.ReadInt32(57880)
        Me.Label1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57884), PayloadReader.ReadInt32(57888))
        Me.Label1.Name = TextResources.GetResource(2912)
        Me.Label1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57892), PayloadReader.ReadInt32(57896))
        Me.Label1.TabIndex = PayloadReader.ReadInt32(57900)
        Me.Label1.Text = TextResources.GetResource(6562)
        Me.Label1.TextAlign = CType(PayloadReader.ReadInt32(57904), System.Drawing.ContentAlignment)
        Me.Label2.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57908), PayloadReader.ReadInt32(57912))
        Me.Label2.Name = TextResources.GetResource(2899)
        Me.Label2.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57916), PayloadReader.ReadInt32(57920))
        Me.Label2.TabIndex = PayloadReader.ReadInt32(57924)
        Me.Label2.Text = TextResources.GetResource(26145)
        Me.Label2.TextAlign = CType(PayloadReader.ReadInt32(57928), System.Drawing.ContentAlignment)
        Me.TextBox1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57932), PayloadReader.ReadInt32(57936))
        Me.TextBox1.Name = TextResources.GetResource(7490)
        Me.TextBox1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57940), PayloadReader.ReadInt32(57944))
        Me.TextBox1.TabIndex = PayloadReader.ReadInt32(57948)
        Me.TextBox2.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57952), PayloadReader.ReadInt32(57956))
        Me.TextBox2.Name = TextResources.GetResource(7507)
        Me.TextBox2.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57960), PayloadReader.ReadInt32(57964))
        Me.TextBox2.TabIndex = PayloadReader.ReadInt32(57968)
        Me.Label3.Anchor = CType(PayloadReader.ReadInt32(57972), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57976), PayloadReader.ReadInt32(57980))
        Me.Label3.Name = TextResources.GetResource(1444)
        Me.Label3.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57984), PayloadReader.ReadInt32(57988))
        Me.Label3.TabIndex = PayloadReader.ReadInt32(57992)
        Me.Label3.Text = TextResources.GetResource(26170)
        Me.Label3.TextAlign = CType(PayloadReader.ReadInt32(57996), System.Drawing.ContentAlignment)
        Me.Button6.Anchor = CType(PayloadReader.ReadInt32(58000), System.Windows.Forms.AnchorStyles)
        Me.Button6.FlatStyle = CType(PayloadReader.ReadInt32(58004), System.Windows.Forms.FlatStyle)
        Me.Button6.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58008), PayloadReader.ReadInt32(58012))
        Me.Button6.Name = TextResources.GetResource(9475)
        Me.Button6.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58016), PayloadReader.ReadInt32(58020))
        Me.Button6.TabIndex = PayloadReader.ReadInt32(58024)
        Me.Button6.Text = TextResources.GetResource(26173)
        Me.Button6.UseCompatibleTextRendering = PayloadReader.ReadInt32(58028) <> 0
        Me.Button6.UseVisualStyleBackColor = PayloadReader.ReadInt32(58032) <> 0
        Me.RadioButton1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58036), PayloadReader.ReadInt32(58040))
        Me.RadioButton1.Name = TextResources.GetResource(7200)
        Me.RadioButton1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58044), PayloadReader.ReadInt32(58048))
        Me.RadioButton1.TabIndex = PayloadReader.ReadInt32(58052)
        Me.RadioButton1.TabStop = PayloadReader.ReadInt32(58056) <> 0
        Me.RadioButton1.Text = TextResources.GetResource(10684)
        Me.RadioButton1.UseVisualStyleBackColor = PayloadReader.ReadInt32(58060) <> 0
        Me.RadioButton2.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58064), PayloadReader.ReadInt32(58068))
        Me.RadioButton2.Name = TextResources.GetResource(7248)
        Me.RadioButton2.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58072), PayloadReader.ReadInt32(58076))
        Me.RadioButton2.TabIndex = PayloadReader.ReadInt32(58080)
        Me.RadioButton2.TabStop = PayloadReader.ReadInt32(58084) <> 0
        Me.RadioButton2.Text = TextResources.GetResource(26200)
        Me.RadioButton2.UseVisualStyleBackColor = PayloadReader.ReadInt32(58088) <> 0
        Me.ComboBox1.FormattingEnabled = PayloadReader.ReadInt32(58092) <> 0
        Me.ComboBox1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58096), PayloadReader.ReadInt32(58100))
        Me.ComboBox1.Name = TextResources.GetResource(7373)
        Me.ComboBox1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58104), PayloadReader.ReadInt32(58108))
        Me.ComboBox1.Sorted = PayloadReader.ReadInt32(58112) <> 0
        Me.ComboBox1.TabIndex = PayloadReader.ReadInt32(58116)
        Me.ComboBox1.Visible = PayloadReader.ReadInt32(58120) <> 0
        Me.Label4.Anchor = CType(PayloadReader.ReadInt32(58124), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58128), PayloadReader.ReadInt32(58132))
        Me.Label4.Name = TextResources.GetResource(1418)
        Me.Label4.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58136), PayloadReader.ReadInt32(58140))
        Me.Label4.TabIndex = PayloadReader.ReadInt32(58144)
        Me.Label4.Text = TextResources.GetResource(1418)
        Me.Label4.TextAlign = CType(PayloadReader.ReadInt32(58148), System.Drawing.ContentAlignment)
        Me.CheckBox1.CheckAlign = CType(PayloadReader.ReadInt32(58152), System.Drawing.ContentAlignment)
        Me.CheckBox1.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58156), PayloadReader.ReadInt32(58160))
        Me.CheckBox1.Name = TextResources.GetResource(12637)
        Me.CheckBox1.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58164), PayloadReader.ReadInt32(58168))
        Me.CheckBox1.TabIndex = PayloadReader.ReadInt32(58172)
        Me.CheckBox1.Text = TextResources.GetResource(6562)
        Me.CheckBox1.TextAlign = CType(PayloadReader.ReadInt32(58176), System.Drawing.ContentAlignment)
        Me.CheckBox1.UseVisualStyleBackColor = PayloadReader.ReadInt32(58180) <> 0
        Me.CheckBox1.Visible = PayloadReader.ReadInt32(58184) <> 0
        Me.ComboBox2.DropDownStyle = CType(PayloadReader.ReadInt32(58188), System.Windows.Forms.ComboBoxStyle)
        Me.ComboBox2.FormattingEnabled = PayloadReader.ReadInt32(58192) <> 0
        Me.ComboBox2.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58196), PayloadReader.ReadInt32(58200))
        Me.ComboBox2.Name = TextResources.GetResource(7329)
        Me.ComboBox2.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58204), PayloadReader.ReadInt32(58208))
        Me.ComboBox2.Sorted = PayloadReader.ReadInt32(58212) <> 0
        Me.ComboBox2.TabIndex = PayloadReader.ReadInt32(58216)
        Me.CheckBox2.CheckAlign = CType(PayloadReader.ReadInt32(58220), System.Drawing.ContentAlignment)
        Me.CheckBox2.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58224), PayloadReader.ReadInt32(58228))
        Me.CheckBox2.Name = TextResources.GetResource(11857)
        Me.CheckBox2.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58232), PayloadReader.ReadInt32(58236))
        Me.CheckBox2.TabIndex = PayloadReader.ReadInt32(58240)
        Me.CheckBox2.Text = TextResources.GetResource(15499)
        Me.CheckBox2.TextAlign = CType(PayloadReader.ReadInt32(58244), System.Drawing.ContentAlignment)
        Me.CheckBox2.UseVisualStyleBackColor = PayloadReader.ReadInt32(58248) <> 0
        Me.ComboBox3.DropDownStyle = CType(PayloadReader.ReadInt32(58252), System.Windows.Forms.ComboBoxStyle)
        Me.ComboBox3.FormattingEnabled = PayloadReader.ReadInt32(58256) <> 0
        Me.ComboBox3.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58260), PayloadReader.ReadInt32(58264))
        Me.ComboBox3.Name = TextResources.GetResource(7181)
        Me.ComboBox3.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58268), PayloadReader.ReadInt32(58272))
        Me.ComboBox3.Sorted = PayloadReader.ReadInt32(58276) <> 0
        Me.ComboBox3.TabIndex = PayloadReader.ReadInt32(58280)
        Me.CheckBox3.CheckAlign = CType(PayloadReader.ReadInt32(58284), System.Drawing.ContentAlignment)
        Me.CheckBox3.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58288), PayloadReader.ReadInt32(58292))
        Me.CheckBox3.Name = TextResources.GetResource(11759)
        Me.CheckBox3.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58296), PayloadReader.ReadInt32(58300))
        Me.CheckBox3.TabIndex = PayloadReader.ReadInt32(58304)
        Me.CheckBox3.Text = TextResources.GetResource(14393)
        Me.CheckBox3.TextAlign = CType(PayloadReader.ReadInt32(58308), System.Drawing.ContentAlignment)
        Me.CheckBox3.UseVisualStyleBackColor = PayloadReader.ReadInt32(58312) <> 0
        Me.Label5.AutoSize = PayloadReader.ReadInt32(58316) <> 0
        Me.Label5.Font = New System.Drawing.Font(TextResources.GetResource(507), PayloadReader.ReadSingle(58320), CType(PayloadReader.ReadInt32(58324), System.Drawing.FontStyle), CType(PayloadReader.ReadInt32(58328), System.Drawing.GraphicsUnit), CByte(PayloadReader.ReadInt32(58332)))
        Me.Label5.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58336), PayloadReader.ReadInt32(58340))
        Me.Label5.Name = TextResources.GetResource(2344)
        Me.Label5.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58344), PayloadReader.ReadInt32(58348))
        Me.Label5.TabIndex = PayloadReader.ReadInt32(58352)
        Me.Label5.Text = TextResources.GetResource(26215)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(PayloadReader.ReadSingle(58356), PayloadReader.ReadSingle(58360))
        Me.AutoScaleMode = CType(PayloadReader.ReadInt32(58364), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(PayloadReader.ReadInt32(58368), PayloadReader.ReadInt32(58372))
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = PayloadReader.ReadInt32(58376) <> 0
        Me.MinimumSize = New System.Drawing.Size(PayloadReader.ReadInt32(58380), PayloadReader.ReadInt32(58384))
        Me.Name = TextResources.GetResource(6516)
        Me.ShowIcon = PayloadReader.ReadInt32(58388) <> 0
        Me.ShowInTaskbar = PayloadReader.ReadInt32(58392) <> 0
        Me.Text = TextResources.GetResource(6545)
        CType(Me.DataGridView1, ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(PayloadReader.ReadInt32(58396) <> 0)
        Me.Panel1.ResumeLayout(PayloadReader.ReadInt32(58400) <> 0)
        Me.Panel2.ResumeLayout(PayloadReader.ReadInt32(58404) <> 0)
        Me.Panel3.ResumeLayout(PayloadReader.ReadInt32(58408) <> 0)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(PayloadReader.ReadInt32(58412) <> 0)

    End Sub
End Class
End Namespace
