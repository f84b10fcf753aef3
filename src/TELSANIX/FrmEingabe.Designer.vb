Namespace TELSANIX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEingabe
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the input form: the series menu, the point buttons (PanelBP) and design-point options
    ''' (PanelBPs), the vertical caption (PictureBox1, drawn at load from Label23) and one panel per
    ''' group of inputs: medium (Panel1), humidity (Panel2), total or static pressure (Panel3), inlet
    ''' (Panel4), pressure split and results (Panel5), flow and air state with their units (Panel6),
    ''' frequency (Panel7), regulation (Panel8), diffusor (Panel10) and dust (Panel11). Texts are
    ''' the control names until the captions are loaded.
    ''' Tag scheme: an input whose changes the form checks carries its field kind as a number in
    ''' its Tag: text boxes 1 volume flow, 2 pressure, 3 pressure loss, 4 density, 5 temperature,
    ''' 6 absolute pressure, 7 altitude, 8 absolute humidity, 9 relative humidity, 10 dew point,
    ''' 11 gas constant, 12 kappa, 13 suction-side share, 14 dust, 15 pressure addition, 16 loss
    ''' coefficient; combo boxes 21 medium, 22-29 the units of volume flow, pressure, density,
    ''' temperature, absolute pressure, altitude, humidity and power, 30 dust kind; option buttons
    ''' 41-43 humidity given as absolute, relative or dew point, 44-46 suction-side share 0, 100 or
    ''' entered; check boxes 61-64 density, temperature, pressure, altitude given, 65 dust, 66 closed
    ''' cycle. Set_T_Input_Handler gives each tagged control the handlers of its type; the handlers
    ''' read the kind back with CInt(Tag). The point buttons carry their point's number less one
    ''' (0-5), the remove button 49 and the add button 50 (Sub_AnmeldeButtonsEinAus).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        MenuStrip1 = New System.Windows.Forms.MenuStrip()
        M_Baureihen = New System.Windows.Forms.ToolStripMenuItem()
        M1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        M2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        PictureBox1 = New System.Windows.Forms.PictureBox()
        Label23 = New System.Windows.Forms.Label()
        LblBaureihe = New System.Windows.Forms.Label()
        Label24 = New System.Windows.Forms.Label()
        Button3 = New System.Windows.Forms.Button()
        PanelBP = New System.Windows.Forms.Panel()
        CmdBP0 = New System.Windows.Forms.Button()
        CmdBP1 = New System.Windows.Forms.Button()
        CmdBP2 = New System.Windows.Forms.Button()
        CmdBP3 = New System.Windows.Forms.Button()
        CmdBP4 = New System.Windows.Forms.Button()
        CmdBP5 = New System.Windows.Forms.Button()
        CmdBPDel = New System.Windows.Forms.Button()
        CmdBP = New System.Windows.Forms.Button()
        PanelBPs = New System.Windows.Forms.Panel()
        RBtnBP1 = New System.Windows.Forms.RadioButton()
        RBtnBP2 = New System.Windows.Forms.RadioButton()
        RBtnBP3 = New System.Windows.Forms.RadioButton()
        RBtnBP4 = New System.Windows.Forms.RadioButton()
        RBtnBP5 = New System.Windows.Forms.RadioButton()
        RBtnBP6 = New System.Windows.Forms.RadioButton()
        Panel1 = New System.Windows.Forms.Panel()
        Label1 = New System.Windows.Forms.Label()
        CBox1 = New System.Windows.Forms.ComboBox()
        Label2 = New System.Windows.Forms.Label()
        TBox1 = New System.Windows.Forms.TextBox()
        Button2 = New System.Windows.Forms.Button()
        Label3 = New System.Windows.Forms.Label()
        TBox2 = New System.Windows.Forms.TextBox()
        Panel6 = New System.Windows.Forms.Panel()
        Label4 = New System.Windows.Forms.Label()
        TBox6 = New System.Windows.Forms.TextBox()
        CBox2 = New System.Windows.Forms.ComboBox()
        Label7 = New System.Windows.Forms.Label()
        TBox7 = New System.Windows.Forms.TextBox()
        CBox3 = New System.Windows.Forms.ComboBox()
        Label8 = New System.Windows.Forms.Label()
        TBox8 = New System.Windows.Forms.TextBox()
        Label17 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        TBox9 = New System.Windows.Forms.TextBox()
        Label19 = New System.Windows.Forms.Label()
        TBox10 = New System.Windows.Forms.TextBox()
        Label20 = New System.Windows.Forms.Label()
        CBox13 = New System.Windows.Forms.ComboBox()
        Label21 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        ChkBox1 = New System.Windows.Forms.CheckBox()
        TBox11 = New System.Windows.Forms.TextBox()
        CBox8 = New System.Windows.Forms.ComboBox()
        ChkBox2 = New System.Windows.Forms.CheckBox()
        TBox14 = New System.Windows.Forms.TextBox()
        CBox9 = New System.Windows.Forms.ComboBox()
        ChkBox3 = New System.Windows.Forms.CheckBox()
        TBox15 = New System.Windows.Forms.TextBox()
        CBox10 = New System.Windows.Forms.ComboBox()
        ChkBox4 = New System.Windows.Forms.CheckBox()
        TBox16 = New System.Windows.Forms.TextBox()
        CBox11 = New System.Windows.Forms.ComboBox()
        Panel2 = New System.Windows.Forms.Panel()
        OBox1 = New System.Windows.Forms.RadioButton()
        TBox3 = New System.Windows.Forms.TextBox()
        CBox12 = New System.Windows.Forms.ComboBox()
        OBox2 = New System.Windows.Forms.RadioButton()
        TBox4 = New System.Windows.Forms.TextBox()
        Label6 = New System.Windows.Forms.Label()
        OBox3 = New System.Windows.Forms.RadioButton()
        TBox5 = New System.Windows.Forms.TextBox()
        Label5 = New System.Windows.Forms.Label()
        Panel3 = New System.Windows.Forms.Panel()
        OBox4 = New System.Windows.Forms.RadioButton()
        OBox5 = New System.Windows.Forms.RadioButton()
        Panel4 = New System.Windows.Forms.Panel()
        OBox6 = New System.Windows.Forms.RadioButton()
        OBox7 = New System.Windows.Forms.RadioButton()
        Panel5 = New System.Windows.Forms.Panel()
        OBox8 = New System.Windows.Forms.RadioButton()
        OBox9 = New System.Windows.Forms.RadioButton()
        OBox10 = New System.Windows.Forms.RadioButton()
        TBox12 = New System.Windows.Forms.TextBox()
        Label13 = New System.Windows.Forms.Label()
        ChkBox5 = New System.Windows.Forms.CheckBox()
        LblErg1 = New System.Windows.Forms.Label()
        LblErg2 = New System.Windows.Forms.Label()
        LblErg3 = New System.Windows.Forms.Label()
        LblErg4 = New System.Windows.Forms.Label()
        Panel7 = New System.Windows.Forms.Panel()
        OBox11 = New System.Windows.Forms.RadioButton()
        OBox12 = New System.Windows.Forms.RadioButton()
        Panel8 = New System.Windows.Forms.Panel()
        Label15 = New System.Windows.Forms.Label()
        OBox13 = New System.Windows.Forms.RadioButton()
        OBox14 = New System.Windows.Forms.RadioButton()
        OBox15 = New System.Windows.Forms.RadioButton()
        Panel10 = New System.Windows.Forms.Panel()
        ChkBox6 = New System.Windows.Forms.CheckBox()
        Button1 = New System.Windows.Forms.Button()
        Panel11 = New System.Windows.Forms.Panel()
        ChkBox7 = New System.Windows.Forms.CheckBox()
        Label14 = New System.Windows.Forms.Label()
        TBox17 = New System.Windows.Forms.TextBox()
        CBox4 = New System.Windows.Forms.ComboBox()
        ChkBox8 = New System.Windows.Forms.CheckBox()
        Label16 = New System.Windows.Forms.Label()
        TBox13 = New System.Windows.Forms.TextBox()
        Label10 = New System.Windows.Forms.Label()
        ComBoxBauform = New System.Windows.Forms.ComboBox()
        CmdCalc = New System.Windows.Forms.Button()
        Cmd2 = New System.Windows.Forms.Button()
        Cmd1 = New System.Windows.Forms.Button()
        SuspendLayout()
        '
        'MenuStrip1: the series menu, filled by RebuildSeriesMenu. M1 and M2 are the two option
        'items LoadEntries switches; they are not shown.
        '
        M_Baureihen.Name = "M_Baureihen"
        M_Baureihen.Text = "M_Baureihen"
        M1ToolStripMenuItem.Name = "M1ToolStripMenuItem"
        M2ToolStripMenuItem.Name = "M2ToolStripMenuItem"
        MenuStrip1.Items.Add(M_Baureihen)
        MenuStrip1.Name = "MenuStrip1"
        '
        'Vertical caption, series and the reset button
        '
        Place(PictureBox1, Me, "PictureBox1", 4, 30, 22, 170, Nothing)
        Place(Label23, Me, "Label23", 4, 536, 170, 18, Nothing)
        Place(LblBaureihe, Me, "LblBaureihe", 600, 30, 180, 16, Nothing)
        Place(Label24, Me, "Label24", 600, 48, 180, 16, Nothing)
        Place(Button3, Me, "Button3", 600, 64, 180, 24, Nothing)
        '
        'PanelBP: the point buttons
        '
        Place(PanelBP, Me, "PanelBP", 32, 28, 560, 30, Nothing)
        Place(CmdBP0, PanelBP, "CmdBP0", 2, 2, 60, 26, "0")
        Place(CmdBP1, PanelBP, "CmdBP1", 64, 2, 60, 26, "1")
        Place(CmdBP2, PanelBP, "CmdBP2", 126, 2, 60, 26, "2")
        Place(CmdBP3, PanelBP, "CmdBP3", 188, 2, 60, 26, "3")
        Place(CmdBP4, PanelBP, "CmdBP4", 250, 2, 60, 26, "4")
        Place(CmdBP5, PanelBP, "CmdBP5", 312, 2, 60, 26, "5")
        Place(CmdBPDel, PanelBP, "CmdBPDel", 390, 2, 80, 26, "49")
        Place(CmdBP, PanelBP, "CmdBP", 474, 2, 80, 26, "50")
        '
        'PanelBPs: which point is the design point
        '
        Place(PanelBPs, Me, "PanelBPs", 32, 60, 560, 24, Nothing)
        Place(RBtnBP1, PanelBPs, "RBtnBP1", 2, 2, 60, 20, Nothing)
        Place(RBtnBP2, PanelBPs, "RBtnBP2", 64, 2, 60, 20, Nothing)
        Place(RBtnBP3, PanelBPs, "RBtnBP3", 126, 2, 60, 20, Nothing)
        Place(RBtnBP4, PanelBPs, "RBtnBP4", 188, 2, 60, 20, Nothing)
        Place(RBtnBP5, PanelBPs, "RBtnBP5", 250, 2, 60, 20, Nothing)
        Place(RBtnBP6, PanelBPs, "RBtnBP6", 312, 2, 60, 20, Nothing)
        '
        'Panel1: medium, gas constant (with the gas mixture button) and kappa
        '
        Place(Panel1, Me, "Panel1", 32, 90, 370, 80, Nothing)
        Place(Label1, Panel1, "Label1", 4, 5, 84, 18, Nothing)
        Place(CBox1, Panel1, "CBox1", 90, 2, 150, 21, "21")
        Place(Label2, Panel1, "Label2", 4, 31, 84, 18, Nothing)
        Place(TBox1, Panel1, "TBox1", 90, 28, 80, 20, "11")
        Place(Button2, Panel1, "Button2", 176, 27, 110, 23, Nothing)
        Place(Label3, Panel1, "Label3", 4, 57, 84, 18, Nothing)
        Place(TBox2, Panel1, "TBox2", 90, 54, 80, 20, "12")
        '
        'Panel6: volume flow, pressure and losses, air state, with their units
        '
        Place(Panel6, Me, "Panel6", 32, 172, 370, 280, Nothing)
        Place(Label4, Panel6, "Label4", 4, 5, 110, 18, Nothing)
        Place(TBox6, Panel6, "TBox6", 120, 2, 90, 20, "1")
        Place(CBox2, Panel6, "CBox2", 216, 2, 80, 21, "22")
        Place(Label7, Panel6, "Label7", 4, 31, 110, 18, Nothing)
        Place(TBox7, Panel6, "TBox7", 120, 28, 90, 20, "2")
        Place(CBox3, Panel6, "CBox3", 216, 28, 80, 21, "23")
        Place(Label8, Panel6, "Label8", 4, 57, 110, 18, Nothing)
        Place(TBox8, Panel6, "TBox8", 120, 54, 90, 20, "3")
        Place(Label17, Panel6, "Label17", 216, 57, 80, 18, Nothing)
        Place(Label18, Panel6, "Label18", 4, 83, 110, 18, Nothing)
        Place(TBox9, Panel6, "TBox9", 120, 80, 90, 20, "15")
        Place(Label19, Panel6, "Label19", 4, 109, 110, 18, Nothing)
        Place(TBox10, Panel6, "TBox10", 120, 106, 90, 20, "16")
        Place(Label21, Panel6, "Label21", 4, 134, 110, 18, Nothing)
        Place(Label22, Panel6, "Label22", 216, 134, 80, 18, Nothing)
        Place(ChkBox1, Panel6, "ChkBox1", 4, 154, 112, 20, "61")
        Place(TBox11, Panel6, "TBox11", 120, 154, 90, 20, "4")
        Place(CBox8, Panel6, "CBox8", 216, 154, 80, 21, "24")
        Place(ChkBox2, Panel6, "ChkBox2", 4, 180, 112, 20, "62")
        Place(TBox14, Panel6, "TBox14", 120, 180, 90, 20, "5")
        Place(CBox9, Panel6, "CBox9", 216, 180, 80, 21, "25")
        Place(ChkBox3, Panel6, "ChkBox3", 4, 206, 112, 20, "63")
        Place(TBox15, Panel6, "TBox15", 120, 206, 90, 20, "6")
        Place(CBox10, Panel6, "CBox10", 216, 206, 80, 21, "26")
        Place(ChkBox4, Panel6, "ChkBox4", 4, 232, 112, 20, "64")
        Place(TBox16, Panel6, "TBox16", 120, 232, 90, 20, "7")
        Place(CBox11, Panel6, "CBox11", 216, 232, 80, 21, "27")
        Place(Label20, Panel6, "Label20", 4, 259, 110, 18, Nothing)
        Place(CBox13, Panel6, "CBox13", 216, 256, 80, 21, "29")
        '
        'Panel2: humidity given as absolute, relative or dew point
        '
        Place(Panel2, Me, "Panel2", 32, 454, 370, 80, Nothing)
        Place(OBox1, Panel2, "OBox1", 4, 2, 112, 22, "41")
        Place(TBox3, Panel2, "TBox3", 120, 2, 90, 20, "8")
        Place(CBox12, Panel2, "CBox12", 216, 2, 80, 21, "28")
        Place(OBox2, Panel2, "OBox2", 4, 28, 112, 22, "42")
        Place(TBox4, Panel2, "TBox4", 120, 28, 90, 20, "9")
        Place(Label6, Panel2, "Label6", 216, 31, 80, 18, Nothing)
        Place(OBox3, Panel2, "OBox3", 4, 54, 112, 22, "43")
        Place(TBox5, Panel2, "TBox5", 120, 54, 90, 20, "10")
        Place(Label5, Panel2, "Label5", 216, 57, 80, 18, Nothing)
        '
        'Panel3: total or static pressure; Panel4: free inlet or duct
        '
        Place(Panel3, Me, "Panel3", 410, 90, 180, 50, Nothing)
        Place(OBox4, Panel3, "OBox4", 4, 2, 170, 22, Nothing)
        Place(OBox5, Panel3, "OBox5", 4, 26, 170, 22, Nothing)
        Place(Panel4, Me, "Panel4", 596, 90, 180, 50, Nothing)
        Place(OBox6, Panel4, "OBox6", 4, 2, 170, 22, Nothing)
        Place(OBox7, Panel4, "OBox7", 4, 26, 170, 22, Nothing)
        '
        'Panel5: suction-side share of the pressure, closed cycle and the calculated values
        '
        Place(Panel5, Me, "Panel5", 410, 142, 366, 100, Nothing)
        Place(OBox8, Panel5, "OBox8", 4, 2, 120, 22, "44")
        Place(OBox9, Panel5, "OBox9", 4, 26, 120, 22, "45")
        Place(OBox10, Panel5, "OBox10", 4, 50, 120, 22, "46")
        Place(TBox12, Panel5, "TBox12", 126, 50, 60, 20, "13")
        Place(Label13, Panel5, "Label13", 190, 53, 50, 18, Nothing)
        Place(ChkBox5, Panel5, "ChkBox5", 4, 76, 180, 20, "66")
        Place(LblErg1, Panel5, "LblErg1", 250, 4, 110, 18, Nothing)
        Place(LblErg2, Panel5, "LblErg2", 250, 26, 110, 18, Nothing)
        Place(LblErg3, Panel5, "LblErg3", 250, 48, 110, 18, Nothing)
        Place(LblErg4, Panel5, "LblErg4", 250, 70, 110, 18, Nothing)
        '
        'Panel7: frequency; Panel8: regulation
        '
        Place(Panel7, Me, "Panel7", 410, 244, 180, 50, Nothing)
        Place(OBox11, Panel7, "OBox11", 4, 2, 170, 22, Nothing)
        Place(OBox12, Panel7, "OBox12", 4, 26, 170, 22, Nothing)
        Place(Panel8, Me, "Panel8", 596, 244, 180, 96, Nothing)
        Place(Label15, Panel8, "Label15", 4, 2, 170, 18, Nothing)
        Place(OBox13, Panel8, "OBox13", 4, 22, 170, 22, Nothing)
        Place(OBox14, Panel8, "OBox14", 4, 46, 170, 22, Nothing)
        Place(OBox15, Panel8, "OBox15", 4, 70, 170, 22, Nothing)
        '
        'Panel10: diffusor
        '
        Place(Panel10, Me, "Panel10", 410, 296, 180, 50, Nothing)
        Place(ChkBox6, Panel10, "ChkBox6", 4, 2, 172, 20, Nothing)
        Place(Button1, Panel10, "Button1", 4, 24, 120, 23, Nothing)
        '
        'Panel11: dust
        '
        Place(Panel11, Me, "Panel11", 410, 348, 366, 80, Nothing)
        Place(ChkBox7, Panel11, "ChkBox7", 4, 2, 160, 20, "65")
        Place(Label14, Panel11, "Label14", 4, 29, 90, 18, Nothing)
        Place(TBox17, Panel11, "TBox17", 100, 26, 90, 20, "14")
        Place(CBox4, Panel11, "CBox4", 200, 26, 150, 21, "30")
        Place(Label16, Panel11, "Label16", 4, 55, 90, 18, Nothing)
        Place(TBox13, Panel11, "TBox13", 100, 52, 90, 20, Nothing)
        Place(ChkBox8, Panel11, "ChkBox8", 200, 52, 150, 20, Nothing)
        '
        'Design, calculate, OK and cancel
        '
        Place(Label10, Me, "Label10", 410, 437, 90, 18, Nothing)
        Place(ComBoxBauform, Me, "ComBoxBauform", 504, 434, 150, 21, Nothing)
        Place(CmdCalc, Me, "CmdCalc", 410, 470, 110, 28, Nothing)
        Place(Cmd2, Me, "Cmd2", 546, 470, 110, 28, Nothing)
        Place(Cmd1, Me, "Cmd1", 666, 470, 110, 28, Nothing)
        CBox1.DropDownStyle = ComboBoxStyle.DropDownList
        CBox4.DropDownStyle = ComboBoxStyle.DropDownList
        ComBoxBauform.DropDownStyle = ComboBoxStyle.DropDownList
        For Each unitList As ComboBox In New ComboBox() {CBox2, CBox3, CBox8, CBox9, CBox10, CBox11, CBox12, CBox13}
            unitList.DropDownStyle = ComboBoxStyle.DropDownList
        Next
        '
        'FrmEingabe: its Name is the one its Settings.FrmInfo slot stores (see AppState).
        '
        ClientSize = New System.Drawing.Size(784, 560)
        Controls.Add(MenuStrip1)
        MainMenuStrip = MenuStrip1
        Name = Ventilation.TextResources.GetResource(6501)
        StartPosition = FormStartPosition.Manual
        Text = "FrmEingabe"
        AddHandler Load, AddressOf InitializeFormData
        AddHandler FormClosed, AddressOf SaveSettingsOnClose
        AddHandler CmdBP0.Click, AddressOf OnPresetOneClick
        AddHandler CmdBP1.Click, AddressOf OnPresetTwoClick
        AddHandler CmdBP2.Click, AddressOf OnPresetThreeClick
        AddHandler CmdBP3.Click, AddressOf OnPresetFourClick
        AddHandler CmdBP4.Click, AddressOf OnPresetFiveClick
        AddHandler CmdBP5.Click, AddressOf OnPresetSixClick
        AddHandler CmdBPDel.Click, AddressOf OnPresetSevenClick
        AddHandler CmdBP.Click, AddressOf OnPresetEightClick
        AddHandler Button2.Click, AddressOf OnGasSelectionChanged
        AddHandler Button1.Click, AddressOf OnApplyClicked
        AddHandler Button3.Click, AddressOf RefreshEntries
        AddHandler CmdCalc.Click, AddressOf OnSelectionChanged
        AddHandler Cmd2.Click, AddressOf OnSaveClick
        AddHandler Cmd1.Click, AddressOf OnFormLoad
        ResumeLayout(False)
        PerformLayout()
    End Sub

    ' Puts a control into its container with name, bounds and Tag; its text is its name.
    Private Shared Sub Place(ByVal control As Control, ByVal parent As Control, ByVal name As String, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal tag As String)
        control.Name = name
        control.Text = name
        control.Location = New System.Drawing.Point(x, y)
        control.Size = New System.Drawing.Size(width, height)
        control.Tag = tag
        parent.Controls.Add(control)
    End Sub

    Friend WithEvents LblBaureihe As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents M_Baureihen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents RBtnBP1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP5 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP6 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents ChkBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents OBox15 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox13 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox14 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents OBox11 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox12 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Cmd2 As System.Windows.Forms.Button
    Friend WithEvents PanelBPs As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents CBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TBox17 As System.Windows.Forms.TextBox
    Friend WithEvents CBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBox16 As System.Windows.Forms.TextBox
    Friend WithEvents ChkBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TBox15 As System.Windows.Forms.TextBox
    Friend WithEvents ChkBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ChkBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TBox14 As System.Windows.Forms.TextBox
    Friend WithEvents ChkBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ChkBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents LblErg4 As System.Windows.Forms.Label
    Friend WithEvents LblErg3 As System.Windows.Forms.Label
    Friend WithEvents LblErg2 As System.Windows.Forms.Label
    Friend WithEvents LblErg1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TBox12 As System.Windows.Forms.TextBox
    Friend WithEvents OBox10 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox8 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox9 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents OBox4 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox5 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents OBox3 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox2 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox1 As System.Windows.Forms.RadioButton
    Friend WithEvents TBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents OBox6 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox7 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelBP As System.Windows.Forms.Panel
    Friend WithEvents CmdBP3 As System.Windows.Forms.Button
    Friend WithEvents CmdBP4 As System.Windows.Forms.Button
    Friend WithEvents CmdBP2 As System.Windows.Forms.Button
    Friend WithEvents CmdBP5 As System.Windows.Forms.Button
    Friend WithEvents CmdBP0 As System.Windows.Forms.Button
    Friend WithEvents CmdBP1 As System.Windows.Forms.Button
    Friend WithEvents CmdBPDel As System.Windows.Forms.Button
    Friend WithEvents CmdBP As System.Windows.Forms.Button
    Friend WithEvents ComBoxBauform As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CmdCalc As System.Windows.Forms.Button
    Friend WithEvents Cmd1 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TBox13 As System.Windows.Forms.TextBox

    Private _selectedIndex As Integer
    Private _lastIndex As Integer
    Private _currentIndex As Integer
    Private _bpDefaults As RVent2.obj_BPVorgabe()
    Friend _gasList As RVent2.obj_Gasliste()
    Private _flagState1 As Boolean
    Private _flagState2 As Boolean
    Private _flagState3 As Boolean
End Class
End Namespace
