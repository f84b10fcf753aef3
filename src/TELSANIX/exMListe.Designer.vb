Namespace TELSANIX
Partial Class exMListe
    Inherits System.Windows.Forms.UserControl

    'NOTE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.CbM11 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CbM12 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CbM21 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CbM22 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.BttSavePanel = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.CbM05 = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CbM06 = New System.Windows.Forms.ComboBox()
        Me.CbM04 = New System.Windows.Forms.ComboBox()
        Me.CbM01 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CmBIntervention = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.TextBox11)
        Me.Panel1.Controls.Add(Me.TextBox12)
        Me.Panel1.Controls.Add(Me.TextBox13)
        Me.Panel1.Controls.Add(Me.TextBox14)
        Me.Panel1.Controls.Add(Me.TextBox15)
        Me.Panel1.Controls.Add(Me.TextBox17)
        Me.Panel1.Controls.Add(Me.TextBox18)
        Me.Panel1.Controls.Add(Me.TextBox19)
        Me.Panel1.Controls.Add(Me.TextBox20)
        Me.Panel1.Controls.Add(Me.CbM11)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.CbM12)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.CbM21)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.CbM22)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.TextBox21)
        Me.Panel1.Controls.Add(Me.TextBox23)
        Me.Panel1.Controls.Add(Me.TextBox22)
        Me.Panel1.Controls.Add(Me.TextBox24)
        Me.Panel1.Controls.Add(Me.BttSavePanel)
        Me.Panel1.Location = New System.Drawing.Point(152, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 150)
        Me.Panel1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(101, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Tag = "1518"
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Tag = "1345"
        Me.Label7.Text = "Label7"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Tag = "1344"
        Me.Label6.Text = "Label6"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Tag = "1346"
        Me.Label10.Text = "Label8"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Tag = "1347"
        Me.Label11.Text = "Label9"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Tag = "1348"
        Me.Label12.Text = "Label10"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Tag = "1349"
        Me.Label13.Text = "Label11"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Tag = "1350"
        Me.Label14.Text = "Label12"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Tag = "1351"
        Me.Label15.Text = "Label13"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 111)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Tag = "1352"
        Me.Label16.Text = "Label14"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 123)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Tag = "1353"
        Me.Label17.Text = "Label15"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 135)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Tag = "1354"
        Me.Label18.Text = "Label16"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(66, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Tag = "1387"
        Me.Label19.Text = "M04"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(66, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 13)
        Me.Label20.TabIndex = 7
        Me.Label20.Tag = "1387"
        Me.Label20.Text = "M04"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(66, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(23, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Tag = "1387"
        Me.Label21.Text = "M04"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(66, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Tag = "1387"
        Me.Label22.Text = "M04"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(59, 11)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(36, 22)
        Me.TextBox3.TabIndex = 46
        Me.TextBox3.Text = "0"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(59, 24)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(36, 22)
        Me.TextBox4.TabIndex = 46
        Me.TextBox4.Text = "0"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(59, 36)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(36, 22)
        Me.TextBox5.TabIndex = 46
        Me.TextBox5.Text = "0"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(59, 48)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(36, 22)
        Me.TextBox6.TabIndex = 46
        Me.TextBox6.Text = "0"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(59, 60)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(36, 22)
        Me.TextBox7.TabIndex = 46
        Me.TextBox7.Text = "0"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(59, 72)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(36, 22)
        Me.TextBox8.TabIndex = 46
        Me.TextBox8.Text = "0"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(59, 84)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(36, 22)
        Me.TextBox9.TabIndex = 46
        Me.TextBox9.Text = "0"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(59, 96)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(36, 22)
        Me.TextBox10.TabIndex = 46
        Me.TextBox10.Text = "0"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(59, 108)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(36, 22)
        Me.TextBox11.TabIndex = 46
        Me.TextBox11.Text = "0"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(59, 120)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(36, 22)
        Me.TextBox12.TabIndex = 46
        Me.TextBox12.Text = "0"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(59, 132)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(36, 22)
        Me.TextBox13.TabIndex = 46
        Me.TextBox13.Text = "0"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(101, 11)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(36, 22)
        Me.TextBox14.TabIndex = 46
        Me.TextBox14.Text = "0"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(101, 24)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(36, 22)
        Me.TextBox15.TabIndex = 46
        Me.TextBox15.Text = "0"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(101, 36)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(36, 22)
        Me.TextBox17.TabIndex = 46
        Me.TextBox17.Text = "0"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(101, 48)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(36, 22)
        Me.TextBox18.TabIndex = 46
        Me.TextBox18.Text = "0"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(101, 60)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(36, 22)
        Me.TextBox19.TabIndex = 46
        Me.TextBox19.Text = "0"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(101, 72)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(36, 22)
        Me.TextBox20.TabIndex = 46
        Me.TextBox20.Text = "0"
        '
        'CbM11
        '
        Me.CbM11.FormattingEnabled = True
        Me.CbM11.Location = New System.Drawing.Point(129, 11)
        Me.CbM11.Name = "CbM11"
        Me.CbM11.Size = New System.Drawing.Size(75, 21)
        Me.CbM11.TabIndex = 52
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(32, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Tag = "1387"
        Me.Label23.Text = "M04"
        '
        'CbM12
        '
        Me.CbM12.FormattingEnabled = True
        Me.CbM12.Location = New System.Drawing.Point(129, 24)
        Me.CbM12.Name = "CbM12"
        Me.CbM12.Size = New System.Drawing.Size(75, 21)
        Me.CbM12.TabIndex = 52
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(32, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Tag = "1387"
        Me.Label24.Text = "M04"
        '
        'CbM21
        '
        Me.CbM21.FormattingEnabled = True
        Me.CbM21.Location = New System.Drawing.Point(129, 36)
        Me.CbM21.Name = "CbM21"
        Me.CbM21.Size = New System.Drawing.Size(75, 21)
        Me.CbM21.TabIndex = 52
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(32, 27)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(27, 13)
        Me.Label25.TabIndex = 0
        Me.Label25.Tag = "1387"
        Me.Label25.Text = "M04"
        '
        'CbM22
        '
        Me.CbM22.FormattingEnabled = True
        Me.CbM22.Location = New System.Drawing.Point(129, 48)
        Me.CbM22.Name = "CbM22"
        Me.CbM22.Size = New System.Drawing.Size(75, 21)
        Me.CbM22.TabIndex = 52
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(32, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Tag = "1387"
        Me.Label26.Text = "M04"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(32, 51)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Tag = "1387"
        Me.Label27.Text = "M04"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(101, 84)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(36, 22)
        Me.TextBox21.TabIndex = 46
        Me.TextBox21.Text = "0"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(129, 84)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(75, 22)
        Me.TextBox23.TabIndex = 46
        Me.TextBox23.Text = "0"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(101, 96)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(36, 22)
        Me.TextBox22.TabIndex = 46
        Me.TextBox22.Text = "0"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(129, 96)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(75, 22)
        Me.TextBox24.TabIndex = 46
        Me.TextBox24.Text = "0"
        '
        'BttSavePanel
        '
        Me.BttSavePanel.Location = New System.Drawing.Point(174, 123)
        Me.BttSavePanel.Name = "BttSavePanel"
        Me.BttSavePanel.Size = New System.Drawing.Size(61, 23)
        Me.BttSavePanel.TabIndex = 54
        Me.BttSavePanel.Tag = "1370"
        Me.BttSavePanel.Text = "Button3"
        Me.BttSavePanel.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.Label51)
        Me.Panel2.Controls.Add(Me.Label52)
        Me.Panel2.Controls.Add(Me.Label53)
        Me.Panel2.Controls.Add(Me.Label54)
        Me.Panel2.Controls.Add(Me.Label55)
        Me.Panel2.Controls.Add(Me.Label56)
        Me.Panel2.Controls.Add(Me.Label57)
        Me.Panel2.Controls.Add(Me.Label58)
        Me.Panel2.Controls.Add(Me.Label59)
        Me.Panel2.Controls.Add(Me.Label60)
        Me.Panel2.Controls.Add(Me.Label61)
        Me.Panel2.Controls.Add(Me.Label62)
        Me.Panel2.Controls.Add(Me.Label63)
        Me.Panel2.Controls.Add(Me.Label64)
        Me.Panel2.Controls.Add(Me.Label65)
        Me.Panel2.Controls.Add(Me.Label66)
        Me.Panel2.Controls.Add(Me.Label67)
        Me.Panel2.Controls.Add(Me.Label68)
        Me.Panel2.Controls.Add(Me.Label69)
        Me.Panel2.Controls.Add(Me.Label70)
        Me.Panel2.Controls.Add(Me.Label71)
        Me.Panel2.Controls.Add(Me.TextBox25)
        Me.Panel2.Controls.Add(Me.Label72)
        Me.Panel2.Controls.Add(Me.TextBox35)
        Me.Panel2.Controls.Add(Me.Label73)
        Me.Panel2.Controls.Add(Me.TextBox36)
        Me.Panel2.Controls.Add(Me.TextBox52)
        Me.Panel2.Controls.Add(Me.TextBox37)
        Me.Panel2.Controls.Add(Me.Label74)
        Me.Panel2.Controls.Add(Me.Label75)
        Me.Panel2.Controls.Add(Me.Label76)
        Me.Panel2.Controls.Add(Me.TextBox38)
        Me.Panel2.Controls.Add(Me.TextBox39)
        Me.Panel2.Controls.Add(Me.TextBox40)
        Me.Panel2.Controls.Add(Me.TextBox41)
        Me.Panel2.Controls.Add(Me.TextBox42)
        Me.Panel2.Controls.Add(Me.TextBox43)
        Me.Panel2.Controls.Add(Me.TextBox44)
        Me.Panel2.Controls.Add(Me.TextBox45)
        Me.Panel2.Controls.Add(Me.TextBox46)
        Me.Panel2.Controls.Add(Me.TextBox47)
        Me.Panel2.Controls.Add(Me.TextBox48)
        Me.Panel2.Controls.Add(Me.TextBox49)
        Me.Panel2.Controls.Add(Me.TextBox50)
        Me.Panel2.Controls.Add(Me.TextBox51)
        Me.Panel2.Controls.Add(Me.TextBox53)
        Me.Panel2.Controls.Add(Me.TextBox54)
        Me.Panel2.Controls.Add(Me.TextBox55)
        Me.Panel2.Controls.Add(Me.TextBox56)
        Me.Panel2.Controls.Add(Me.TextBox57)
        Me.Panel2.Controls.Add(Me.TextBox58)
        Me.Panel2.Controls.Add(Me.TextBox59)
        Me.Panel2.Controls.Add(Me.TextBox60)
        Me.Panel2.Controls.Add(Me.TextBox61)
        Me.Panel2.Controls.Add(Me.TextBox62)
        Me.Panel2.Controls.Add(Me.TextBox63)
        Me.Panel2.Controls.Add(Me.TextBox33)
        Me.Panel2.Controls.Add(Me.TextBox64)
        Me.Panel2.Controls.Add(Me.TextBox65)
        Me.Panel2.Controls.Add(Me.TextBox66)
        Me.Panel2.Controls.Add(Me.TextBox67)
        Me.Panel2.Controls.Add(Me.TextBox68)
        Me.Panel2.Controls.Add(Me.TextBox69)
        Me.Panel2.Controls.Add(Me.TextBox70)
        Me.Panel2.Controls.Add(Me.TextBox26)
        Me.Panel2.Controls.Add(Me.TextBox27)
        Me.Panel2.Controls.Add(Me.TextBox71)
        Me.Panel2.Controls.Add(Me.TextBox28)
        Me.Panel2.Controls.Add(Me.TextBox29)
        Me.Panel2.Controls.Add(Me.TextBox34)
        Me.Panel2.Controls.Add(Me.TextBox72)
        Me.Panel2.Controls.Add(Me.TextBox73)
        Me.Panel2.Controls.Add(Me.TextBox74)
        Me.Panel2.Controls.Add(Me.TextBox75)
        Me.Panel2.Controls.Add(Me.TextBox76)
        Me.Panel2.Controls.Add(Me.TextBox77)
        Me.Panel2.Controls.Add(Me.TextBox78)
        Me.Panel2.Controls.Add(Me.TextBox79)
        Me.Panel2.Controls.Add(Me.TextBox80)
        Me.Panel2.Controls.Add(Me.CbM05)
        Me.Panel2.Controls.Add(Me.Label77)
        Me.Panel2.Controls.Add(Me.TextBox82)
        Me.Panel2.Controls.Add(Me.TextBox83)
        Me.Panel2.Controls.Add(Me.TextBox84)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(408, 9)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(444, 150)
        Me.Panel2.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(150, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Tag = "1518"
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(88, 27)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(41, 13)
        Me.Label28.TabIndex = 34
        Me.Label28.Tag = "1345"
        Me.Label28.Text = "Label7"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(88, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 13)
        Me.Label29.TabIndex = 33
        Me.Label29.Tag = "1344"
        Me.Label29.Text = "Label6"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(88, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 13)
        Me.Label30.TabIndex = 31
        Me.Label30.Tag = "1346"
        Me.Label30.Text = "Label8"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(88, 51)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 13)
        Me.Label31.TabIndex = 30
        Me.Label31.Tag = "1347"
        Me.Label31.Text = "Label9"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(88, 63)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(47, 13)
        Me.Label32.TabIndex = 29
        Me.Label32.Tag = "1348"
        Me.Label32.Text = "Label10"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(88, 75)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(47, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Tag = "1349"
        Me.Label33.Text = "Label11"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(88, 87)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 13)
        Me.Label34.TabIndex = 27
        Me.Label34.Tag = "1350"
        Me.Label34.Text = "Label12"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(88, 99)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(47, 13)
        Me.Label35.TabIndex = 26
        Me.Label35.Tag = "1351"
        Me.Label35.Text = "Label13"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(88, 111)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(47, 13)
        Me.Label36.TabIndex = 25
        Me.Label36.Tag = "1352"
        Me.Label36.Text = "Label14"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(88, 123)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 13)
        Me.Label37.TabIndex = 24
        Me.Label37.Tag = "1353"
        Me.Label37.Text = "Label15"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(88, 135)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(47, 13)
        Me.Label39.TabIndex = 23
        Me.Label39.Tag = "1354"
        Me.Label39.Text = "Label16"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(150, 15)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 13)
        Me.Label40.TabIndex = 22
        Me.Label40.Tag = "1387"
        Me.Label40.Text = "M04"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(150, 28)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(23, 13)
        Me.Label41.TabIndex = 21
        Me.Label41.Tag = "1387"
        Me.Label41.Text = "M04"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(150, 40)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(23, 13)
        Me.Label42.TabIndex = 20
        Me.Label42.Tag = "1387"
        Me.Label42.Text = "M04"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(150, 52)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(23, 13)
        Me.Label43.TabIndex = 19
        Me.Label43.Tag = "1387"
        Me.Label43.Text = "M04"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(143, 11)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(36, 22)
        Me.TextBox25.TabIndex = 46
        Me.TextBox25.Text = "0"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(116, 2)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(27, 13)
        Me.Label72.TabIndex = 16
        Me.Label72.Tag = "1387"
        Me.Label72.Text = "M04"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(143, 24)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(36, 22)
        Me.TextBox35.TabIndex = 46
        Me.TextBox35.Text = "0"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(116, 15)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(27, 13)
        Me.Label73.TabIndex = 17
        Me.Label73.Tag = "1387"
        Me.Label73.Text = "M04"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(143, 36)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(36, 22)
        Me.TextBox36.TabIndex = 46
        Me.TextBox36.Text = "0"
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(185, 11)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(36, 22)
        Me.TextBox52.TabIndex = 46
        Me.TextBox52.Text = "0"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(185, 24)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(36, 22)
        Me.TextBox37.TabIndex = 46
        Me.TextBox37.Text = "0"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(116, 27)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(27, 13)
        Me.Label74.TabIndex = 16
        Me.Label74.Tag = "1387"
        Me.Label74.Text = "M04"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(116, 39)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(27, 13)
        Me.Label75.TabIndex = 17
        Me.Label75.Tag = "1387"
        Me.Label75.Text = "M04"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(116, 51)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(27, 13)
        Me.Label76.TabIndex = 17
        Me.Label76.Tag = "1387"
        Me.Label76.Text = "M04"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(143, 48)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(36, 22)
        Me.TextBox38.TabIndex = 46
        Me.TextBox38.Text = "0"
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(185, 48)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(36, 22)
        Me.TextBox39.TabIndex = 46
        Me.TextBox39.Text = "0"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(143, 60)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(36, 22)
        Me.TextBox40.TabIndex = 46
        Me.TextBox40.Text = "0"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(185, 60)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(36, 22)
        Me.TextBox41.TabIndex = 46
        Me.TextBox41.Text = "0"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(143, 72)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(36, 22)
        Me.TextBox42.TabIndex = 46
        Me.TextBox42.Text = "0"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(185, 72)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(36, 22)
        Me.TextBox43.TabIndex = 46
        Me.TextBox43.Text = "0"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(143, 84)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(36, 22)
        Me.TextBox44.TabIndex = 46
        Me.TextBox44.Text = "0"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(185, 84)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(36, 22)
        Me.TextBox45.TabIndex = 46
        Me.TextBox45.Text = "0"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(143, 96)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(36, 22)
        Me.TextBox46.TabIndex = 46
        Me.TextBox46.Text = "0"
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(185, 96)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(36, 22)
        Me.TextBox47.TabIndex = 46
        Me.TextBox47.Text = "0"
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(143, 108)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(36, 22)
        Me.TextBox48.TabIndex = 46
        Me.TextBox48.Text = "0"
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(185, 108)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(36, 22)
        Me.TextBox49.TabIndex = 46
        Me.TextBox49.Text = "0"
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(143, 120)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(36, 22)
        Me.TextBox50.TabIndex = 46
        Me.TextBox50.Text = "0"
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(185, 120)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(36, 22)
        Me.TextBox51.TabIndex = 46
        Me.TextBox51.Text = "0"
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(143, 132)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(36, 22)
        Me.TextBox53.TabIndex = 46
        Me.TextBox53.Text = "0"
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(185, 132)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(36, 22)
        Me.TextBox54.TabIndex = 46
        Me.TextBox54.Text = "0"
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(227, 11)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(36, 22)
        Me.TextBox55.TabIndex = 46
        Me.TextBox55.Text = "0"
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(227, 24)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(36, 22)
        Me.TextBox56.TabIndex = 46
        Me.TextBox56.Text = "0"
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(227, 36)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(36, 22)
        Me.TextBox57.TabIndex = 46
        Me.TextBox57.Text = "0"
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(227, 48)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(36, 22)
        Me.TextBox58.TabIndex = 46
        Me.TextBox58.Text = "0"
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(227, 60)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(36, 22)
        Me.TextBox59.TabIndex = 46
        Me.TextBox59.Text = "0"
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(227, 72)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(36, 22)
        Me.TextBox60.TabIndex = 46
        Me.TextBox60.Text = "0"
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(227, 84)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(36, 22)
        Me.TextBox61.TabIndex = 46
        Me.TextBox61.Text = "0"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(227, 96)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(36, 22)
        Me.TextBox62.TabIndex = 46
        Me.TextBox62.Text = "0"
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(227, 108)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(36, 22)
        Me.TextBox63.TabIndex = 46
        Me.TextBox63.Text = "0"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(227, 120)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(36, 22)
        Me.TextBox33.TabIndex = 46
        Me.TextBox33.Text = "0"
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(227, 132)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(36, 22)
        Me.TextBox64.TabIndex = 46
        Me.TextBox64.Text = "0"
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(269, 11)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(36, 22)
        Me.TextBox65.TabIndex = 46
        Me.TextBox65.Text = "0"
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(269, 24)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(36, 22)
        Me.TextBox66.TabIndex = 46
        Me.TextBox66.Text = "0"
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(269, 36)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(36, 22)
        Me.TextBox67.TabIndex = 46
        Me.TextBox67.Text = "0"
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(269, 48)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(36, 22)
        Me.TextBox68.TabIndex = 46
        Me.TextBox68.Text = "0"
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(269, 60)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(36, 22)
        Me.TextBox69.TabIndex = 46
        Me.TextBox69.Text = "0"
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(269, 72)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(36, 22)
        Me.TextBox70.TabIndex = 46
        Me.TextBox70.Text = "0"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(269, 84)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(36, 22)
        Me.TextBox26.TabIndex = 46
        Me.TextBox26.Text = "0"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(269, 96)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(36, 22)
        Me.TextBox27.TabIndex = 46
        Me.TextBox27.Text = "0"
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(269, 108)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(36, 22)
        Me.TextBox71.TabIndex = 46
        Me.TextBox71.Text = "0"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(269, 120)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(36, 22)
        Me.TextBox28.TabIndex = 46
        Me.TextBox28.Text = "0"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(269, 132)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(36, 22)
        Me.TextBox29.TabIndex = 46
        Me.TextBox29.Text = "0"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(311, 11)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(36, 22)
        Me.TextBox34.TabIndex = 46
        Me.TextBox34.Text = "0"
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(311, 24)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(36, 22)
        Me.TextBox72.TabIndex = 46
        Me.TextBox72.Text = "0"
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(311, 36)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(36, 22)
        Me.TextBox73.TabIndex = 46
        Me.TextBox73.Text = "0"
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(311, 48)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(36, 22)
        Me.TextBox74.TabIndex = 46
        Me.TextBox74.Text = "0"
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(311, 60)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(36, 22)
        Me.TextBox75.TabIndex = 46
        Me.TextBox75.Text = "0"
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(311, 72)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(36, 22)
        Me.TextBox76.TabIndex = 46
        Me.TextBox76.Text = "0"
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(311, 84)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(36, 22)
        Me.TextBox77.TabIndex = 46
        Me.TextBox77.Text = "0"
        '
        'TextBox78
        '
        Me.TextBox78.Location = New System.Drawing.Point(311, 96)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(36, 22)
        Me.TextBox78.TabIndex = 46
        Me.TextBox78.Text = "0"
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(311, 108)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(36, 22)
        Me.TextBox79.TabIndex = 46
        Me.TextBox79.Text = "0"
        '
        'TextBox80
        '
        Me.TextBox80.Location = New System.Drawing.Point(311, 120)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(36, 22)
        Me.TextBox80.TabIndex = 46
        Me.TextBox80.Text = "0"
        '
        'CbM05
        '
        Me.CbM05.FormattingEnabled = True
        Me.CbM05.Location = New System.Drawing.Point(353, 11)
        Me.CbM05.Name = "CbM05"
        Me.CbM05.Size = New System.Drawing.Size(60, 21)
        Me.CbM05.TabIndex = 52
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(116, 63)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(27, 13)
        Me.Label77.TabIndex = 17
        Me.Label77.Tag = "1387"
        Me.Label77.Text = "M04"
        '
        'TextBox82
        '
        Me.TextBox82.Location = New System.Drawing.Point(311, 132)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(36, 22)
        Me.TextBox82.TabIndex = 46
        Me.TextBox82.Text = "0"
        '
        'TextBox83
        '
        Me.TextBox83.Location = New System.Drawing.Point(353, 60)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(84, 22)
        Me.TextBox83.TabIndex = 46
        Me.TextBox83.Text = "0"
        '
        'TextBox84
        '
        Me.TextBox84.Location = New System.Drawing.Point(353, 84)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(84, 22)
        Me.TextBox84.TabIndex = 46
        Me.TextBox84.Text = "0"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(353, 112)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 22)
        Me.Button1.TabIndex = 54
        Me.Button1.Tag = "1382"
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CbM06)
        Me.Panel3.Controls.Add(Me.CbM04)
        Me.Panel3.Controls.Add(Me.CbM01)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Location = New System.Drawing.Point(9, 9)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(141, 150)
        Me.Panel3.TabIndex = 56
        '
        'CbM06
        '
        Me.CbM06.FormattingEnabled = True
        Me.CbM06.Location = New System.Drawing.Point(63, 62)
        Me.CbM06.Name = "CbM06"
        Me.CbM06.Size = New System.Drawing.Size(75, 21)
        Me.CbM06.TabIndex = 55
        '
        'CbM04
        '
        Me.CbM04.FormattingEnabled = True
        Me.CbM04.Location = New System.Drawing.Point(63, 37)
        Me.CbM04.Name = "CbM04"
        Me.CbM04.Size = New System.Drawing.Size(75, 21)
        Me.CbM04.TabIndex = 55
        '
        'CbM01
        '
        Me.CbM01.FormattingEnabled = True
        Me.CbM01.Location = New System.Drawing.Point(63, 12)
        Me.CbM01.Name = "CbM01"
        Me.CbM01.Size = New System.Drawing.Size(75, 21)
        Me.CbM01.TabIndex = 55
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Tag = "1384"
        Me.Label3.Text = "Label14"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Tag = "1385"
        Me.Label4.Text = "Label13"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Tag = "1383"
        Me.Label5.Text = "Label12"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Tag = "1381"
        Me.Label8.Text = "Label9"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(31, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Tag = "1387"
        Me.Label9.Text = "M04"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(63, 87)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(75, 22)
        Me.TextBox1.TabIndex = 46
        Me.TextBox1.Text = "0"
        '
        'CmBIntervention
        '
        Me.CmBIntervention.FormattingEnabled = True
        Me.CmBIntervention.Location = New System.Drawing.Point(73, 114)
        Me.CmBIntervention.Name = "CmBIntervention"
        Me.CmBIntervention.Size = New System.Drawing.Size(75, 21)
        Me.CmBIntervention.TabIndex = 52
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(73, 87)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(24, 22)
        Me.TextBox2.TabIndex = 46
        Me.TextBox2.Text = "0"
        '
        'MListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "MListe"
        Me.Size = New System.Drawing.Size(875, 166)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
