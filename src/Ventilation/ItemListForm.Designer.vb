Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Friend WithEvents _list As New TELSANIX.exMListe()
    Friend WithEvents _calculator As New RadialVentPanel()

#Region "Fermeture"
    Friend IsAdminMode As Boolean = PayloadReader.ReadInt32(43708) <> 0
#End Region

#Region "constructeur dispose"
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not _components Is Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

    ' The search list shown beside a position's info label (OnSearchClick); nothing fills it.
    Friend WithEvents lstSearch As System.Windows.Forms.ListBox

    ' Names that the row, report and foreign pieces use for controls declared under other names.
    ' The per-position rows are added to the form itself (pnlRows), which OnSearchClick and
    ' OnWeightTextChanged search as grpInput and TransferDefaults as Me.
    Friend pnlRows As System.Windows.Forms.Control
    Friend grpInput As System.Windows.Forms.Control
    Friend lblCheckHeader As System.Windows.Forms.Label
    Friend lblWeightHeader As System.Windows.Forms.Label
    Friend lblResultHeader As System.Windows.Forms.Label
    Friend Panel_Vorgaben As System.Windows.Forms.Panel
    Friend cboBauform As System.Windows.Forms.ComboBox
    Friend cboMaterialGroup As System.Windows.Forms.ComboBox
    Friend cboEVar As System.Windows.Forms.ComboBox
    Friend cboSFVar As System.Windows.Forms.ComboBox
    Friend cboDifNr As System.Windows.Forms.ComboBox
    Friend cboGehNr As System.Windows.Forms.ComboBox
    Friend cboNumberList1 As System.Windows.Forms.ComboBox
    Friend cboNumberList2 As System.Windows.Forms.ComboBox
    Friend cboTextList As System.Windows.Forms.ComboBox
    Friend optDefault As System.Windows.Forms.RadioButton
    Friend chkPrint As System.Windows.Forms.CheckBox
    Friend chkOption As System.Windows.Forms.CheckBox
    Friend tabMain As System.Windows.Forms.TabControl
    Friend btnMotor As System.Windows.Forms.Control
    Friend btnDrive As System.Windows.Forms.Control
    Friend btnFan As System.Windows.Forms.Control
    Friend btnSilencer As System.Windows.Forms.Control
    Friend btnAccessories As System.Windows.Forms.Control
    Friend btnSound As System.Windows.Forms.Control
    Friend btnPrint As System.Windows.Forms.Control
    Friend DataGridView1 As System.Windows.Forms.DataGridView
    Friend LabelResultat As System.Windows.Forms.Label
    Friend PanelCmbB4 As System.Windows.Forms.Panel
    Friend PanelCmbB4sui As System.Windows.Forms.Control
    Friend ButtonScreenPr As System.Windows.Forms.Button

    ''' <summary>
    ''' Creates the form's controls in a plain layout: menu, tool bar and status bar; the tab
    ''' control with the design tab (operating data and design options on two panels, the 3-D view
    ''' to their right), the motor tab (the motor list and the motor data), the three report tabs
    ''' (the report grid is moved to the chosen tab by InitializeGrid) and a sixth tab; the data
    ''' panel at the right; under the tabs, the headers of the per-position rows that
    ''' BuildRowControls adds at run time. The load handler sizes the tab control, the data panel
    ''' and the 3-D view, so the sizes here are only starting sizes. Texts are the control names
    ''' until ApplyResources sets the captions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchListeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BerechnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchaufelgeometrieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me._components)
        Me.TabCtl = New System.Windows.Forms.TabControl()
        Me.PanelDaten = New System.Windows.Forms.Panel()
        Me.GridDaten = New System.Windows.Forms.DataGridView()
        Me.BtnDatenHide = New System.Windows.Forms.Button()
        Me.BtnDatenShow = New System.Windows.Forms.Button()
        Me.BatchFile1Label = New System.Windows.Forms.Label()
        Me.BatchFile2Label = New System.Windows.Forms.Label()
        Me.BatchFile3Label = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnNP1 = New System.Windows.Forms.Button()
        Me.BtnNP2 = New System.Windows.Forms.Button()
        Me.BtnNP3 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnNP4 = New System.Windows.Forms.Button()
        Me.BtnNP5 = New System.Windows.Forms.Button()
        Me.BtnNP6 = New System.Windows.Forms.Button()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TmpBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TmpBox2 = New System.Windows.Forms.CheckBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.RadBut1 = New System.Windows.Forms.RadioButton()
        Me.RadBut2 = New System.Windows.Forms.RadioButton()
        Me.RadBut3 = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtInput1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtInput2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtInput3 = New System.Windows.Forms.TextBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxATEX = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFEPA = New System.Windows.Forms.CheckBox()
        Me.ChkBlocklager = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtMot01 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtMot02 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtMot03 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtMot04 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtMot05 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtMot06 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtMot07 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtMot08 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtMot09 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtMot10 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtMot11 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtMot12 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TxtMot13 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TxtMot14 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TxtMot15 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TxtMot16 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TxtMot17 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TxtMot18 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TxtMot19 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TxtMot20 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TxtLrd1s = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.BtnLrd1s = New System.Windows.Forms.RadioButton()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TxtLrd2s = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.BtnLrd2s = New System.Windows.Forms.RadioButton()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBoxB1 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBoxB2 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.GridLrFest = New System.Windows.Forms.DataGridView()
        Me.GridLr = New System.Windows.Forms.DataGridView()
        Me.CBox1 = New System.Windows.Forms.ComboBox()
        Me.CTxt1 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtBFInfo = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.lstSearch = New System.Windows.Forms.ListBox()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolBar1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabCtl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelDaten.SuspendLayout()
        CType(Me.GridLr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLrFest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1: Datei (Beenden, Batch-Liste), Bearbeiten (Berechnen), Ansicht (Liste,
        'Schaufelgeometrie)
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BatchListeToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BerechnenToolStripMenuItem})
        Me.AnsichtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListeToolStripMenuItem, Me.SchaufelgeometrieToolStripMenuItem})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.AnsichtToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1200, 24)
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Text = "DateiToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Text = "BeendenToolStripMenuItem"
        Me.BatchListeToolStripMenuItem.Name = "BatchListeToolStripMenuItem"
        Me.BatchListeToolStripMenuItem.Text = "BatchListeToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Text = "BearbeitenToolStripMenuItem"
        Me.BerechnenToolStripMenuItem.Name = "BerechnenToolStripMenuItem"
        Me.BerechnenToolStripMenuItem.Text = "BerechnenToolStripMenuItem"
        Me.AnsichtToolStripMenuItem.Name = "AnsichtToolStripMenuItem"
        Me.AnsichtToolStripMenuItem.Text = "AnsichtToolStripMenuItem"
        Me.ListeToolStripMenuItem.Name = "ListeToolStripMenuItem"
        Me.ListeToolStripMenuItem.Text = "ListeToolStripMenuItem"
        Me.SchaufelgeometrieToolStripMenuItem.Name = "SchaufelgeometrieToolStripMenuItem"
        Me.SchaufelgeometrieToolStripMenuItem.Text = "SchaufelgeometrieToolStripMenuItem"
        '
        'ImageList1: blank placeholder images for the three tool bar buttons (BuildToolbar gives
        'them their image index); the program's own images are missing.
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.ImageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        '
        'ToolBar1: OnToolStripItemClicked acts on the Tag (2 opens the 3-D view window, 3 is
        'reserved, other tags do nothing)
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton3})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 24)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1200, 25)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.Tag = "1"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.Tag = "2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.Tag = "3"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'StatusBar1
        '
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 768)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(1200, 22)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ContextMenuStrip1: the copy menu of the report grid
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Text = "CopyToolStripMenuItem"
        '
        'TabCtl: the tab number is the digit after "TabPage" in the page name (OnFormLoad2)
        '
        Me.TabCtl.Controls.Add(Me.TabPage1)
        Me.TabCtl.Controls.Add(Me.TabPage2)
        Me.TabCtl.Controls.Add(Me.TabPage3)
        Me.TabCtl.Controls.Add(Me.TabPage4)
        Me.TabCtl.Controls.Add(Me.TabPage5)
        Me.TabCtl.Controls.Add(Me.TabPage6)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'The grids: read-only (the cell editors CBox1 and CTxt1 write the report grid), no row for
        'new entries, so that the report code can clear them down to a fixed row count.
        '
        Me.GridLr.AllowUserToAddRows = False
        Me.GridLr.AllowUserToDeleteRows = False
        Me.GridLr.ReadOnly = True
        Me.GridLr.RowHeadersVisible = False
        Me.GridLrFest.AllowUserToAddRows = False
        Me.GridLrFest.AllowUserToDeleteRows = False
        Me.GridLrFest.ReadOnly = True
        Me.GridDaten.AllowUserToAddRows = False
        Me.GridDaten.AllowUserToDeleteRows = False
        Me.GridDaten.ReadOnly = True
        Me.GridLr.ContextMenuStrip = Me.ContextMenuStrip1
        For column As Integer = 1 To 7
            Me.GridLr.Columns.Add("GridLrColumn" & column.ToString(), "")
        Next
        'The report grid's header row, which the report code keeps (its parts start at row 1).
        Me.GridLr.Rows.Add()
        Me.GridLrFest.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.Column1.Name = "Column1"
        Me.Column2.Name = "Column2"
        Me.Column3.Name = "Column3"
        Me.Column4.Name = "Column4"
        Me.Column5.Name = "Column5"
        Me.Column6.Name = "Column6"
        Me.Column7.Name = "Column7"
        For column As Integer = 1 To 3
            Me.GridDaten.Columns.Add("GridDatenColumn" & column.ToString(), "")
        Next
        '
        'TabCtl
        '
        Me.TabCtl.Name = "TabCtl"
        Me.TabCtl.SetBounds(4, 52, 920, 560)
        '
        'PanelDaten
        '
        Me.PanelDaten.Name = "PanelDaten"
        Me.PanelDaten.SetBounds(928, 52, 268, 300)
        Me.PanelDaten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'GridDaten
        '
        Me.GridDaten.Name = "GridDaten"
        Me.GridDaten.SetBounds(0, 0, 266, 298)
        '
        'BtnDatenHide
        '
        Me.BtnDatenHide.Name = "BtnDatenHide"
        Me.BtnDatenHide.SetBounds(0, 0, 20, 20)
        Me.BtnDatenHide.Text = "BtnDatenHide"
        '
        'BtnDatenShow
        '
        Me.BtnDatenShow.Name = "BtnDatenShow"
        Me.BtnDatenShow.SetBounds(928, 356, 100, 23)
        Me.BtnDatenShow.Text = "BtnDatenShow"
        '
        'BatchFile1Label
        '
        Me.BatchFile1Label.Name = "BatchFile1Label"
        Me.BatchFile1Label.SetBounds(4, 620, 100, 22)
        Me.BatchFile1Label.Text = "BatchFile1Label"
        '
        'BatchFile2Label
        '
        Me.BatchFile2Label.Name = "BatchFile2Label"
        Me.BatchFile2Label.SetBounds(4, 648, 100, 22)
        Me.BatchFile2Label.Text = "BatchFile2Label"
        '
        'BatchFile3Label
        '
        Me.BatchFile3Label.Name = "BatchFile3Label"
        Me.BatchFile3Label.SetBounds(4, 676, 100, 22)
        Me.BatchFile3Label.Text = "BatchFile3Label"
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.SetBounds(4, 4, 300, 526)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.SetBounds(308, 4, 300, 526)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'CheckBox16
        '
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.SetBounds(612, 480, 180, 22)
        Me.CheckBox16.Text = "CheckBox16"
        '
        'Button2
        '
        Me.Button2.Name = "Button2"
        Me.Button2.SetBounds(612, 506, 100, 23)
        Me.Button2.Text = "Button2"
        '
        'Button3
        '
        Me.Button3.Name = "Button3"
        Me.Button3.SetBounds(716, 506, 100, 23)
        Me.Button3.Text = "Button3"
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.SetBounds(4, 6, 100, 21)
        Me.Label10.Text = "Label10"
        '
        'ComboBox1
        '
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.SetBounds(106, 6, 186, 21)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.SetBounds(4, 34, 100, 21)
        Me.Label1.Text = "Label1"
        '
        'TextBox1
        '
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.SetBounds(106, 34, 80, 20)
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.SetBounds(188, 34, 36, 21)
        Me.Label6.Text = "Label6"
        '
        'BtnNP1
        '
        Me.BtnNP1.Name = "BtnNP1"
        Me.BtnNP1.SetBounds(226, 34, 22, 22)
        Me.BtnNP1.Text = "BtnNP1"
        '
        'BtnNP2
        '
        Me.BtnNP2.Name = "BtnNP2"
        Me.BtnNP2.SetBounds(248, 34, 22, 22)
        Me.BtnNP2.Text = "BtnNP2"
        '
        'BtnNP3
        '
        Me.BtnNP3.Name = "BtnNP3"
        Me.BtnNP3.SetBounds(270, 34, 22, 22)
        Me.BtnNP3.Text = "BtnNP3"
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.SetBounds(4, 62, 100, 21)
        Me.Label2.Text = "Label2"
        '
        'TextBox2
        '
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.SetBounds(106, 62, 80, 20)
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.SetBounds(188, 62, 36, 21)
        Me.Label7.Text = "Label7"
        '
        'BtnNP4
        '
        Me.BtnNP4.Name = "BtnNP4"
        Me.BtnNP4.SetBounds(226, 62, 22, 22)
        Me.BtnNP4.Text = "BtnNP4"
        '
        'BtnNP5
        '
        Me.BtnNP5.Name = "BtnNP5"
        Me.BtnNP5.SetBounds(248, 62, 22, 22)
        Me.BtnNP5.Text = "BtnNP5"
        '
        'BtnNP6
        '
        Me.BtnNP6.Name = "BtnNP6"
        Me.BtnNP6.SetBounds(270, 62, 22, 22)
        Me.BtnNP6.Text = "BtnNP6"
        '
        'CheckBox13
        '
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.SetBounds(4, 90, 140, 22)
        Me.CheckBox13.Text = "CheckBox13"
        '
        'BtnReset
        '
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.SetBounds(146, 90, 70, 22)
        Me.BtnReset.Text = "BtnReset"
        '
        'CheckBox17
        '
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.SetBounds(218, 90, 76, 22)
        Me.CheckBox17.Text = "CheckBox17"
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.SetBounds(4, 118, 100, 21)
        Me.Label3.Text = "Label3"
        '
        'TextBox3
        '
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.SetBounds(106, 118, 80, 20)
        '
        'Label8
        '
        Me.Label8.Name = "Label8"
        Me.Label8.SetBounds(188, 118, 36, 21)
        Me.Label8.Text = "Label8"
        '
        'TmpBox1
        '
        Me.TmpBox1.Name = "TmpBox1"
        Me.TmpBox1.SetBounds(226, 118, 68, 22)
        Me.TmpBox1.Text = "TmpBox1"
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.SetBounds(4, 146, 100, 21)
        Me.Label4.Text = "Label4"
        '
        'TextBox4
        '
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.SetBounds(106, 146, 80, 20)
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.SetBounds(188, 146, 36, 21)
        Me.Label9.Text = "Label9"
        '
        'TmpBox2
        '
        Me.TmpBox2.Name = "TmpBox2"
        Me.TmpBox2.SetBounds(226, 146, 68, 22)
        Me.TmpBox2.Text = "TmpBox2"
        '
        'Label70
        '
        Me.Label70.Name = "Label70"
        Me.Label70.SetBounds(4, 174, 100, 21)
        Me.Label70.Text = "Label70"
        '
        'TextBox5
        '
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.SetBounds(106, 174, 80, 20)
        '
        'Label71
        '
        Me.Label71.Name = "Label71"
        Me.Label71.SetBounds(188, 174, 36, 21)
        Me.Label71.Text = "Label71"
        '
        'Label85
        '
        Me.Label85.Name = "Label85"
        Me.Label85.SetBounds(4, 202, 100, 21)
        Me.Label85.Text = "Label85"
        '
        'TextBox6
        '
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.SetBounds(106, 202, 80, 20)
        '
        'CheckBox19
        '
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.SetBounds(188, 202, 106, 22)
        Me.CheckBox19.Text = "CheckBox19"
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.SetBounds(4, 230, 100, 21)
        Me.Label5.Text = "Label5"
        '
        'ComboBox8
        '
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.SetBounds(106, 230, 80, 21)
        '
        'Label20
        '
        Me.Label20.Name = "Label20"
        Me.Label20.SetBounds(4, 258, 96, 21)
        Me.Label20.Text = "Label20"
        '
        'Label21
        '
        Me.Label21.Name = "Label21"
        Me.Label21.SetBounds(102, 258, 96, 21)
        Me.Label21.Text = "Label21"
        '
        'Label22
        '
        Me.Label22.Name = "Label22"
        Me.Label22.SetBounds(200, 258, 94, 21)
        Me.Label22.Text = "Label22"
        '
        'RadBut1
        '
        Me.RadBut1.Name = "RadBut1"
        Me.RadBut1.SetBounds(4, 286, 96, 22)
        Me.RadBut1.Text = "RadBut1"
        '
        'RadBut2
        '
        Me.RadBut2.Name = "RadBut2"
        Me.RadBut2.SetBounds(102, 286, 96, 22)
        Me.RadBut2.Text = "RadBut2"
        '
        'RadBut3
        '
        Me.RadBut3.Name = "RadBut3"
        Me.RadBut3.SetBounds(200, 286, 94, 22)
        Me.RadBut3.Text = "RadBut3"
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.SetBounds(4, 314, 100, 21)
        Me.Label11.Text = "Label11"
        '
        'ComboBox2
        '
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.SetBounds(106, 314, 186, 21)
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        Me.Label12.SetBounds(4, 342, 100, 21)
        Me.Label12.Text = "Label12"
        '
        'ComboBox3
        '
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.SetBounds(106, 342, 186, 21)
        '
        'Label75
        '
        Me.Label75.Name = "Label75"
        Me.Label75.SetBounds(4, 370, 100, 21)
        Me.Label75.Text = "Label75"
        '
        'ComboBox16
        '
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.SetBounds(106, 370, 186, 21)
        '
        'Label13
        '
        Me.Label13.Name = "Label13"
        Me.Label13.SetBounds(4, 398, 100, 21)
        Me.Label13.Text = "Label13"
        '
        'ComboBox5
        '
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.SetBounds(106, 398, 186, 21)
        '
        'Label14
        '
        Me.Label14.Name = "Label14"
        Me.Label14.SetBounds(4, 426, 100, 21)
        Me.Label14.Text = "Label14"
        '
        'ComboBox6
        '
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.SetBounds(106, 426, 186, 21)
        '
        'CheckBox1
        '
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.SetBounds(4, 454, 96, 22)
        Me.CheckBox1.Text = "CheckBox1"
        '
        'CheckBox2
        '
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.SetBounds(102, 454, 96, 22)
        Me.CheckBox2.Text = "CheckBox2"
        '
        'CheckBox3
        '
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.SetBounds(200, 454, 94, 22)
        Me.CheckBox3.Text = "CheckBox3"
        '
        'CheckBox4
        '
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.SetBounds(4, 482, 96, 22)
        Me.CheckBox4.Text = "CheckBox4"
        '
        'CheckBox5
        '
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.SetBounds(102, 482, 96, 22)
        Me.CheckBox5.Text = "CheckBox5"
        '
        'Label18
        '
        Me.Label18.Name = "Label18"
        Me.Label18.SetBounds(4, 6, 100, 21)
        Me.Label18.Text = "Label18"
        '
        'ComboBox7
        '
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.SetBounds(106, 6, 186, 21)
        '
        'Label19
        '
        Me.Label19.Name = "Label19"
        Me.Label19.SetBounds(4, 34, 100, 21)
        Me.Label19.Text = "Label19"
        '
        'ComboBox9
        '
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.SetBounds(106, 34, 186, 21)
        '
        'Label15
        '
        Me.Label15.Name = "Label15"
        Me.Label15.SetBounds(4, 62, 100, 21)
        Me.Label15.Text = "Label15"
        '
        'TxtInput1
        '
        Me.TxtInput1.Name = "TxtInput1"
        Me.TxtInput1.SetBounds(106, 62, 80, 20)
        '
        'Label16
        '
        Me.Label16.Name = "Label16"
        Me.Label16.SetBounds(4, 90, 100, 21)
        Me.Label16.Text = "Label16"
        '
        'TxtInput2
        '
        Me.TxtInput2.Name = "TxtInput2"
        Me.TxtInput2.SetBounds(106, 90, 80, 20)
        '
        'Label17
        '
        Me.Label17.Name = "Label17"
        Me.Label17.SetBounds(4, 118, 100, 21)
        Me.Label17.Text = "Label17"
        '
        'TxtInput3
        '
        Me.TxtInput3.Name = "TxtInput3"
        Me.TxtInput3.SetBounds(106, 118, 80, 20)
        '
        'CheckBox8
        '
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.SetBounds(188, 118, 106, 22)
        Me.CheckBox8.Text = "CheckBox8"
        '
        'CheckBox9
        '
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.SetBounds(4, 146, 140, 22)
        Me.CheckBox9.Text = "CheckBox9"
        '
        'CheckBox10
        '
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.SetBounds(146, 146, 146, 22)
        Me.CheckBox10.Text = "CheckBox10"
        '
        'Label26
        '
        Me.Label26.Name = "Label26"
        Me.Label26.SetBounds(4, 174, 100, 21)
        Me.Label26.Text = "Label26"
        '
        'ComboBox4
        '
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.SetBounds(106, 174, 186, 21)
        '
        'Label27
        '
        Me.Label27.Name = "Label27"
        Me.Label27.SetBounds(4, 202, 100, 21)
        Me.Label27.Text = "Label27"
        '
        'ComboBox10
        '
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.SetBounds(106, 202, 186, 21)
        '
        'CheckBox11
        '
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.SetBounds(4, 230, 140, 22)
        Me.CheckBox11.Text = "CheckBox11"
        '
        'Label29
        '
        Me.Label29.Name = "Label29"
        Me.Label29.SetBounds(146, 230, 146, 21)
        Me.Label29.Text = "Label29"
        '
        'Label23
        '
        Me.Label23.Name = "Label23"
        Me.Label23.SetBounds(4, 258, 100, 21)
        Me.Label23.Text = "Label23"
        '
        'ComboBox12
        '
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.SetBounds(106, 258, 186, 21)
        '
        'Label24
        '
        Me.Label24.Name = "Label24"
        Me.Label24.SetBounds(4, 286, 100, 21)
        Me.Label24.Text = "Label24"
        '
        'ComboBox13
        '
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.SetBounds(106, 286, 186, 21)
        '
        'Label25
        '
        Me.Label25.Name = "Label25"
        Me.Label25.SetBounds(4, 314, 100, 21)
        Me.Label25.Text = "Label25"
        '
        'ComboBox14
        '
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.SetBounds(106, 314, 186, 21)
        '
        'CheckBox12
        '
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.SetBounds(4, 342, 140, 22)
        Me.CheckBox12.Text = "CheckBox12"
        '
        'CheckBox14
        '
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.SetBounds(146, 342, 146, 22)
        Me.CheckBox14.Text = "CheckBox14"
        '
        'Label72
        '
        Me.Label72.Name = "Label72"
        Me.Label72.SetBounds(4, 370, 100, 21)
        Me.Label72.Text = "Label72"
        '
        'ComboBox11
        '
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.SetBounds(106, 370, 186, 21)
        '
        'Label73
        '
        Me.Label73.Name = "Label73"
        Me.Label73.SetBounds(4, 398, 100, 21)
        Me.Label73.Text = "Label73"
        '
        'ComboBox15
        '
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.SetBounds(106, 398, 150, 21)
        '
        'Label74
        '
        Me.Label74.Name = "Label74"
        Me.Label74.SetBounds(258, 398, 36, 21)
        Me.Label74.Text = "Label74"
        '
        'CheckBox6
        '
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.SetBounds(4, 426, 96, 22)
        Me.CheckBox6.Text = "CheckBox6"
        '
        'CheckBox7
        '
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.SetBounds(102, 426, 96, 22)
        Me.CheckBox7.Text = "CheckBox7"
        '
        'CheckBox15
        '
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.SetBounds(200, 426, 94, 22)
        Me.CheckBox15.Text = "CheckBox15"
        '
        'CheckBoxATEX
        '
        Me.CheckBoxATEX.Name = "CheckBoxATEX"
        Me.CheckBoxATEX.SetBounds(4, 454, 96, 22)
        Me.CheckBoxATEX.Text = "CheckBoxATEX"
        '
        'CheckBoxFEPA
        '
        Me.CheckBoxFEPA.Name = "CheckBoxFEPA"
        Me.CheckBoxFEPA.SetBounds(102, 454, 96, 22)
        Me.CheckBoxFEPA.Text = "CheckBoxFEPA"
        '
        'ChkBlocklager
        '
        Me.ChkBlocklager.Name = "ChkBlocklager"
        Me.ChkBlocklager.SetBounds(200, 454, 94, 22)
        Me.ChkBlocklager.Text = "ChkBlocklager"
        '
        'Panel3
        '
        Me.Panel3.Name = "Panel3"
        Me.Panel3.SetBounds(440, 4, 464, 252)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label30
        '
        Me.Label30.Name = "Label30"
        Me.Label30.SetBounds(4, 4, 110, 21)
        Me.Label30.Text = "Label30"
        '
        'TxtMot01
        '
        Me.TxtMot01.Name = "TxtMot01"
        Me.TxtMot01.SetBounds(116, 4, 70, 20)
        '
        'Label31
        '
        Me.Label31.Name = "Label31"
        Me.Label31.SetBounds(188, 4, 40, 21)
        Me.Label31.Text = "Label31"
        '
        'Label32
        '
        Me.Label32.Name = "Label32"
        Me.Label32.SetBounds(4, 28, 110, 21)
        Me.Label32.Text = "Label32"
        '
        'TxtMot02
        '
        Me.TxtMot02.Name = "TxtMot02"
        Me.TxtMot02.SetBounds(116, 28, 70, 20)
        '
        'Label33
        '
        Me.Label33.Name = "Label33"
        Me.Label33.SetBounds(188, 28, 40, 21)
        Me.Label33.Text = "Label33"
        '
        'Label34
        '
        Me.Label34.Name = "Label34"
        Me.Label34.SetBounds(4, 52, 110, 21)
        Me.Label34.Text = "Label34"
        '
        'TxtMot03
        '
        Me.TxtMot03.Name = "TxtMot03"
        Me.TxtMot03.SetBounds(116, 52, 70, 20)
        '
        'Label35
        '
        Me.Label35.Name = "Label35"
        Me.Label35.SetBounds(188, 52, 40, 21)
        Me.Label35.Text = "Label35"
        '
        'Label36
        '
        Me.Label36.Name = "Label36"
        Me.Label36.SetBounds(4, 76, 110, 21)
        Me.Label36.Text = "Label36"
        '
        'TxtMot04
        '
        Me.TxtMot04.Name = "TxtMot04"
        Me.TxtMot04.SetBounds(116, 76, 70, 20)
        '
        'Label37
        '
        Me.Label37.Name = "Label37"
        Me.Label37.SetBounds(188, 76, 40, 21)
        Me.Label37.Text = "Label37"
        '
        'Label38
        '
        Me.Label38.Name = "Label38"
        Me.Label38.SetBounds(4, 100, 110, 21)
        Me.Label38.Text = "Label38"
        '
        'TxtMot05
        '
        Me.TxtMot05.Name = "TxtMot05"
        Me.TxtMot05.SetBounds(116, 100, 70, 20)
        '
        'Label39
        '
        Me.Label39.Name = "Label39"
        Me.Label39.SetBounds(188, 100, 40, 21)
        Me.Label39.Text = "Label39"
        '
        'Label40
        '
        Me.Label40.Name = "Label40"
        Me.Label40.SetBounds(4, 124, 110, 21)
        Me.Label40.Text = "Label40"
        '
        'TxtMot06
        '
        Me.TxtMot06.Name = "TxtMot06"
        Me.TxtMot06.SetBounds(116, 124, 70, 20)
        '
        'Label41
        '
        Me.Label41.Name = "Label41"
        Me.Label41.SetBounds(188, 124, 40, 21)
        Me.Label41.Text = "Label41"
        '
        'Label42
        '
        Me.Label42.Name = "Label42"
        Me.Label42.SetBounds(4, 148, 110, 21)
        Me.Label42.Text = "Label42"
        '
        'TxtMot07
        '
        Me.TxtMot07.Name = "TxtMot07"
        Me.TxtMot07.SetBounds(116, 148, 70, 20)
        '
        'Label43
        '
        Me.Label43.Name = "Label43"
        Me.Label43.SetBounds(188, 148, 40, 21)
        Me.Label43.Text = "Label43"
        '
        'Label44
        '
        Me.Label44.Name = "Label44"
        Me.Label44.SetBounds(4, 172, 110, 21)
        Me.Label44.Text = "Label44"
        '
        'TxtMot08
        '
        Me.TxtMot08.Name = "TxtMot08"
        Me.TxtMot08.SetBounds(116, 172, 70, 20)
        '
        'Label45
        '
        Me.Label45.Name = "Label45"
        Me.Label45.SetBounds(188, 172, 40, 21)
        Me.Label45.Text = "Label45"
        '
        'Label46
        '
        Me.Label46.Name = "Label46"
        Me.Label46.SetBounds(4, 196, 110, 21)
        Me.Label46.Text = "Label46"
        '
        'TxtMot09
        '
        Me.TxtMot09.Name = "TxtMot09"
        Me.TxtMot09.SetBounds(116, 196, 70, 20)
        '
        'Label47
        '
        Me.Label47.Name = "Label47"
        Me.Label47.SetBounds(188, 196, 40, 21)
        Me.Label47.Text = "Label47"
        '
        'Label48
        '
        Me.Label48.Name = "Label48"
        Me.Label48.SetBounds(4, 220, 110, 21)
        Me.Label48.Text = "Label48"
        '
        'TxtMot10
        '
        Me.TxtMot10.Name = "TxtMot10"
        Me.TxtMot10.SetBounds(116, 220, 70, 20)
        '
        'Label49
        '
        Me.Label49.Name = "Label49"
        Me.Label49.SetBounds(188, 220, 40, 21)
        Me.Label49.Text = "Label49"
        '
        'Label50
        '
        Me.Label50.Name = "Label50"
        Me.Label50.SetBounds(234, 4, 110, 21)
        Me.Label50.Text = "Label50"
        '
        'TxtMot11
        '
        Me.TxtMot11.Name = "TxtMot11"
        Me.TxtMot11.SetBounds(346, 4, 70, 20)
        '
        'Label51
        '
        Me.Label51.Name = "Label51"
        Me.Label51.SetBounds(418, 4, 40, 21)
        Me.Label51.Text = "Label51"
        '
        'Label52
        '
        Me.Label52.Name = "Label52"
        Me.Label52.SetBounds(234, 28, 110, 21)
        Me.Label52.Text = "Label52"
        '
        'TxtMot12
        '
        Me.TxtMot12.Name = "TxtMot12"
        Me.TxtMot12.SetBounds(346, 28, 70, 20)
        '
        'Label53
        '
        Me.Label53.Name = "Label53"
        Me.Label53.SetBounds(418, 28, 40, 21)
        Me.Label53.Text = "Label53"
        '
        'Label54
        '
        Me.Label54.Name = "Label54"
        Me.Label54.SetBounds(234, 52, 110, 21)
        Me.Label54.Text = "Label54"
        '
        'TxtMot13
        '
        Me.TxtMot13.Name = "TxtMot13"
        Me.TxtMot13.SetBounds(346, 52, 70, 20)
        '
        'Label55
        '
        Me.Label55.Name = "Label55"
        Me.Label55.SetBounds(418, 52, 40, 21)
        Me.Label55.Text = "Label55"
        '
        'Label56
        '
        Me.Label56.Name = "Label56"
        Me.Label56.SetBounds(234, 76, 110, 21)
        Me.Label56.Text = "Label56"
        '
        'TxtMot14
        '
        Me.TxtMot14.Name = "TxtMot14"
        Me.TxtMot14.SetBounds(346, 76, 70, 20)
        '
        'Label57
        '
        Me.Label57.Name = "Label57"
        Me.Label57.SetBounds(418, 76, 40, 21)
        Me.Label57.Text = "Label57"
        '
        'Label58
        '
        Me.Label58.Name = "Label58"
        Me.Label58.SetBounds(234, 100, 110, 21)
        Me.Label58.Text = "Label58"
        '
        'TxtMot15
        '
        Me.TxtMot15.Name = "TxtMot15"
        Me.TxtMot15.SetBounds(346, 100, 70, 20)
        '
        'Label59
        '
        Me.Label59.Name = "Label59"
        Me.Label59.SetBounds(418, 100, 40, 21)
        Me.Label59.Text = "Label59"
        '
        'Label60
        '
        Me.Label60.Name = "Label60"
        Me.Label60.SetBounds(234, 124, 110, 21)
        Me.Label60.Text = "Label60"
        '
        'TxtMot16
        '
        Me.TxtMot16.Name = "TxtMot16"
        Me.TxtMot16.SetBounds(346, 124, 70, 20)
        '
        'Label61
        '
        Me.Label61.Name = "Label61"
        Me.Label61.SetBounds(418, 124, 40, 21)
        Me.Label61.Text = "Label61"
        '
        'Label62
        '
        Me.Label62.Name = "Label62"
        Me.Label62.SetBounds(234, 148, 110, 21)
        Me.Label62.Text = "Label62"
        '
        'TxtMot17
        '
        Me.TxtMot17.Name = "TxtMot17"
        Me.TxtMot17.SetBounds(346, 148, 70, 20)
        '
        'Label63
        '
        Me.Label63.Name = "Label63"
        Me.Label63.SetBounds(418, 148, 40, 21)
        Me.Label63.Text = "Label63"
        '
        'Label64
        '
        Me.Label64.Name = "Label64"
        Me.Label64.SetBounds(234, 172, 110, 21)
        Me.Label64.Text = "Label64"
        '
        'TxtMot18
        '
        Me.TxtMot18.Name = "TxtMot18"
        Me.TxtMot18.SetBounds(346, 172, 70, 20)
        '
        'Label65
        '
        Me.Label65.Name = "Label65"
        Me.Label65.SetBounds(418, 172, 40, 21)
        Me.Label65.Text = "Label65"
        '
        'Label66
        '
        Me.Label66.Name = "Label66"
        Me.Label66.SetBounds(234, 196, 110, 21)
        Me.Label66.Text = "Label66"
        '
        'TxtMot19
        '
        Me.TxtMot19.Name = "TxtMot19"
        Me.TxtMot19.SetBounds(346, 196, 70, 20)
        '
        'Label67
        '
        Me.Label67.Name = "Label67"
        Me.Label67.SetBounds(418, 196, 40, 21)
        Me.Label67.Text = "Label67"
        '
        'Label68
        '
        Me.Label68.Name = "Label68"
        Me.Label68.SetBounds(234, 220, 110, 21)
        Me.Label68.Text = "Label68"
        '
        'TxtMot20
        '
        Me.TxtMot20.Name = "TxtMot20"
        Me.TxtMot20.SetBounds(346, 220, 70, 20)
        '
        'Label69
        '
        Me.Label69.Name = "Label69"
        Me.Label69.SetBounds(418, 220, 40, 21)
        Me.Label69.Text = "Label69"
        '
        'Button1
        '
        Me.Button1.Name = "Button1"
        Me.Button1.SetBounds(832, 506, 75, 23)
        Me.Button1.Text = "Button1"
        '
        'PictureBox2
        '
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.SetBounds(440, 200, 90, 90)
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Panel4
        '
        Me.Panel4.Name = "Panel4"
        Me.Panel4.SetBounds(560, 200, 340, 120)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label76
        '
        Me.Label76.Name = "Label76"
        Me.Label76.SetBounds(4, 4, 60, 21)
        Me.Label76.Text = "Label76"
        '
        'TxtLrd1s
        '
        Me.TxtLrd1s.Name = "TxtLrd1s"
        Me.TxtLrd1s.SetBounds(66, 4, 70, 20)
        '
        'Label80
        '
        Me.Label80.Name = "Label80"
        Me.Label80.SetBounds(138, 4, 30, 21)
        Me.Label80.Text = "Label80"
        '
        'BtnLrd1s
        '
        Me.BtnLrd1s.Name = "BtnLrd1s"
        Me.BtnLrd1s.SetBounds(170, 4, 80, 22)
        Me.BtnLrd1s.Text = "BtnLrd1s"
        '
        'Label77
        '
        Me.Label77.Name = "Label77"
        Me.Label77.SetBounds(4, 30, 60, 21)
        Me.Label77.Text = "Label77"
        '
        'TxtLrd2s
        '
        Me.TxtLrd2s.Name = "TxtLrd2s"
        Me.TxtLrd2s.SetBounds(66, 30, 70, 20)
        '
        'Label81
        '
        Me.Label81.Name = "Label81"
        Me.Label81.SetBounds(138, 30, 30, 21)
        Me.Label81.Text = "Label81"
        '
        'BtnLrd2s
        '
        Me.BtnLrd2s.Name = "BtnLrd2s"
        Me.BtnLrd2s.SetBounds(170, 30, 80, 22)
        Me.BtnLrd2s.Text = "BtnLrd2s"
        '
        'Label78
        '
        Me.Label78.Name = "Label78"
        Me.Label78.SetBounds(4, 56, 60, 21)
        Me.Label78.Text = "Label78"
        '
        'TextBoxB1
        '
        Me.TextBoxB1.Name = "TextBoxB1"
        Me.TextBoxB1.SetBounds(66, 56, 70, 20)
        '
        'Label82
        '
        Me.Label82.Name = "Label82"
        Me.Label82.SetBounds(138, 56, 30, 21)
        Me.Label82.Text = "Label82"
        '
        'Label79
        '
        Me.Label79.Name = "Label79"
        Me.Label79.SetBounds(4, 82, 60, 21)
        Me.Label79.Text = "Label79"
        '
        'TextBoxB2
        '
        Me.TextBoxB2.Name = "TextBoxB2"
        Me.TextBoxB2.SetBounds(66, 82, 70, 20)
        '
        'Label83
        '
        Me.Label83.Name = "Label83"
        Me.Label83.SetBounds(138, 82, 30, 21)
        Me.Label83.Text = "Label83"
        '
        'CheckBox18
        '
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.SetBounds(170, 82, 160, 22)
        Me.CheckBox18.Text = "CheckBox18"
        '
        'GridLrFest
        '
        Me.GridLrFest.Name = "GridLrFest"
        Me.GridLrFest.SetBounds(560, 330, 340, 180)
        '
        'GridLr
        '
        Me.GridLr.Name = "GridLr"
        Me.GridLr.SetBounds(4, 4, 430, 400)
        '
        'CBox1
        '
        Me.CBox1.Name = "CBox1"
        Me.CBox1.SetBounds(4, 410, 120, 21)
        Me.CBox1.Visible = False
        '
        'CTxt1
        '
        Me.CTxt1.Name = "CTxt1"
        Me.CTxt1.SetBounds(130, 410, 80, 20)
        Me.CTxt1.Visible = False
        '
        'Label84
        '
        Me.Label84.Name = "Label84"
        Me.Label84.SetBounds(4, 410, 100, 21)
        Me.Label84.Text = "Label84"
        '
        'ComboBox17
        '
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.SetBounds(106, 410, 186, 21)
        '
        'Label28
        '
        Me.Label28.Name = "Label28"
        Me.Label28.SetBounds(4, 4, 100, 21)
        Me.Label28.Text = "Label28"
        '
        'TxtBFInfo
        '
        Me.TxtBFInfo.Name = "TxtBFInfo"
        Me.TxtBFInfo.SetBounds(4, 28, 440, 200)
        Me.TxtBFInfo.Multiline = True
        Me.TxtBFInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Button5
        '
        Me.Button5.Name = "Button5"
        Me.Button5.SetBounds(4, 234, 100, 23)
        Me.Button5.Text = "Button5"
        '
        'BtnNP1 .. BtnNP6: SearchButtonClick tells the six step buttons apart by their Tag (flow
        'down, reset, up; pressure down, reset, up)
        '
        Me.BtnNP1.Tag = "1"
        Me.BtnNP2.Tag = "2"
        Me.BtnNP3.Tag = "3"
        Me.BtnNP4.Tag = "4"
        Me.BtnNP5.Tag = "5"
        Me.BtnNP6.Tag = "6"
        '
        'The step buttons and the step-mode box start off: BuildRowControls offers the box when no
        'fan was found, and the box switches the buttons (OnFormLoad).
        '
        For Each stepButton As System.Windows.Forms.Button In New System.Windows.Forms.Button() {Me.BtnNP1, Me.BtnNP2, Me.BtnNP3, Me.BtnNP4, Me.BtnNP5, Me.BtnNP6}
            stepButton.Enabled = False
        Next
        Me.CheckBox13.Enabled = False
        '
        'ComboBox8: the pole-pair numbers; SaveFrequencyValue writes the class it finds as text
        '
        Me.ComboBox8.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        '
        'lstSearch
        '
        Me.lstSearch.Name = "lstSearch"
        Me.lstSearch.SetBounds(0, 0, 120, 96)
        Me.lstSearch.Visible = False
        '
        'The motor list control and the 3-D view are placed by the load handler; the motor list
        'gets a frame and a starting size so that its place shows while the control is empty.
        '
        Me._list.Name = "_list"
        Me._list.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._list.Size = New System.Drawing.Size(430, 500)
        Me._calculator.Name = "_calculator"
        '
        'Containers
        '
        Me.PanelDaten.Controls.AddRange(New System.Windows.Forms.Control() {Me.GridDaten, Me.BtnDatenHide})
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.ComboBox1, Me.Label1, Me.TextBox1, Me.Label6, Me.BtnNP1, Me.BtnNP2, Me.BtnNP3, Me.Label2, Me.TextBox2, Me.Label7, Me.BtnNP4, Me.BtnNP5, Me.BtnNP6, Me.CheckBox13, Me.BtnReset, Me.CheckBox17, Me.Label3, Me.TextBox3, Me.Label8, Me.TmpBox1, Me.Label4, Me.TextBox4, Me.Label9, Me.TmpBox2, Me.Label70, Me.TextBox5, Me.Label71, Me.Label85, Me.TextBox6, Me.CheckBox19, Me.Label5, Me.ComboBox8, Me.Label20, Me.Label21, Me.Label22, Me.RadBut1, Me.RadBut2, Me.RadBut3, Me.Label11, Me.ComboBox2, Me.Label12, Me.ComboBox3, Me.Label75, Me.ComboBox16, Me.Label13, Me.ComboBox5, Me.Label14, Me.ComboBox6, Me.CheckBox1, Me.CheckBox2, Me.CheckBox3, Me.CheckBox4, Me.CheckBox5})
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label18, Me.ComboBox7, Me.Label19, Me.ComboBox9, Me.Label15, Me.TxtInput1, Me.Label16, Me.TxtInput2, Me.Label17, Me.TxtInput3, Me.CheckBox8, Me.CheckBox9, Me.CheckBox10, Me.Label26, Me.ComboBox4, Me.Label27, Me.ComboBox10, Me.CheckBox11, Me.Label29, Me.Label23, Me.ComboBox12, Me.Label24, Me.ComboBox13, Me.Label25, Me.ComboBox14, Me.CheckBox12, Me.CheckBox14, Me.Label72, Me.ComboBox11, Me.Label73, Me.ComboBox15, Me.Label74, Me.CheckBox6, Me.CheckBox7, Me.CheckBox15, Me.CheckBoxATEX, Me.CheckBoxFEPA, Me.ChkBlocklager})
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label30, Me.TxtMot01, Me.Label31, Me.Label32, Me.TxtMot02, Me.Label33, Me.Label34, Me.TxtMot03, Me.Label35, Me.Label36, Me.TxtMot04, Me.Label37, Me.Label38, Me.TxtMot05, Me.Label39, Me.Label40, Me.TxtMot06, Me.Label41, Me.Label42, Me.TxtMot07, Me.Label43, Me.Label44, Me.TxtMot08, Me.Label45, Me.Label46, Me.TxtMot09, Me.Label47, Me.Label48, Me.TxtMot10, Me.Label49, Me.Label50, Me.TxtMot11, Me.Label51, Me.Label52, Me.TxtMot12, Me.Label53, Me.Label54, Me.TxtMot13, Me.Label55, Me.Label56, Me.TxtMot14, Me.Label57, Me.Label58, Me.TxtMot15, Me.Label59, Me.Label60, Me.TxtMot16, Me.Label61, Me.Label62, Me.TxtMot17, Me.Label63, Me.Label64, Me.TxtMot18, Me.Label65, Me.Label66, Me.TxtMot19, Me.Label67, Me.Label68, Me.TxtMot20, Me.Label69})
        Me.Panel4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label76, Me.TxtLrd1s, Me.Label80, Me.BtnLrd1s, Me.Label77, Me.TxtLrd2s, Me.Label81, Me.BtnLrd2s, Me.Label78, Me.TextBoxB1, Me.Label82, Me.Label79, Me.TextBoxB2, Me.Label83, Me.CheckBox18})
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel1, Me.Panel2, Me.CheckBox16, Me.Button2, Me.Button3, Me.Button1})
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel3})
        Me.TabPage3.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBox2, Me.Panel4, Me.GridLrFest, Me.GridLr, Me.CBox1, Me.CTxt1})
        Me.TabPage5.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label84, Me.ComboBox17})
        Me.TabPage6.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label28, Me.TxtBFInfo, Me.Button5})
        '
        'ItemListForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1200, 790)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstSearch, Me.TabCtl, Me.PanelDaten, Me.BtnDatenShow, Me.BatchFile1Label, Me.BatchFile2Label, Me.BatchFile3Label, Me.ToolBar1, Me.MenuStrip1, Me.StatusBar1})
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ItemListForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ItemListForm"
        '
        'The other names of declared controls (see the declarations above)
        '
        Me.pnlRows = Me
        Me.grpInput = Me
        Me.lblCheckHeader = Me.BatchFile1Label
        Me.lblWeightHeader = Me.BatchFile2Label
        Me.lblResultHeader = Me.BatchFile3Label
        Me.Panel_Vorgaben = Me.Panel1
        Me.cboBauform = Me.ComboBox1
        Me.cboMaterialGroup = Me.ComboBox4
        Me.cboEVar = Me.ComboBox7
        Me.cboSFVar = Me.ComboBox9
        Me.cboDifNr = Me.ComboBox11
        Me.cboGehNr = Me.ComboBox14
        Me.cboNumberList1 = Me.ComboBox13
        Me.cboNumberList2 = Me.ComboBox15
        Me.cboTextList = Me.ComboBox10
        Me.optDefault = Me.RadBut1
        Me.chkPrint = Me.CheckBox13
        Me.chkOption = Me.CheckBox17
        Me.tabMain = Me.TabCtl
        Me.btnMotor = Me.TabPage2
        Me.btnFan = Me.TabPage3
        Me.btnSilencer = Me.TabPage4
        Me.btnDrive = Me.TabPage5
        Me.btnAccessories = Me.TabPage6
        Me.btnSound = Me.Button5
        Me.btnPrint = Me.Button2
        Me.DataGridView1 = Me.GridLr
        Me.LabelResultat = Me.Label28
        Me.PanelCmbB4 = Me.PanelDaten
        Me.PanelCmbB4sui = Me.GridDaten
        Me.ButtonScreenPr = Me.Button5
        '
        'Handlers
        '
        AddHandler Me.Load, AddressOf HandleFormLoad2
        AddHandler Me.Shown, AddressOf HandleFormShown
        AddHandler Me.Resize, AddressOf HandleLayoutChanged
        AddHandler Me.FormClosing, AddressOf HandleFormClosing
        AddHandler Me.FormClosed, AddressOf HandleFormClosed
        AddHandler Me.HelpRequested, AddressOf OpenHelp
        ' Mono sends no WM_HELP for F1, so the key itself opens the help there.
        Me.KeyPreview = True
        AddHandler Me.KeyDown, Sub(sender, e) If e.KeyCode = Keys.F1 Then OpenHelp(sender, e)
        AddHandler Me.TabCtl.SelectedIndexChanged, AddressOf OnFormLoad2
        AddHandler Me.ToolBar1.ItemClicked, AddressOf OnToolStripItemClicked
        AddHandler Me.BeendenToolStripMenuItem.Click, AddressOf OnShowStatusClicked
        AddHandler Me.BatchListeToolStripMenuItem.Click, Sub() My.Forms.VentilatorForm2.Show()
        AddHandler Me.BerechnenToolStripMenuItem.Click, AddressOf OnFormLoad3
        AddHandler Me.SchaufelgeometrieToolStripMenuItem.Click, AddressOf OnSaveClick
        AddHandler Me.CopyToolStripMenuItem.Click, AddressOf CopySelectionToClipboard
        AddHandler Me.ComboBox1.SelectedIndexChanged, AddressOf HandleRefresh
        AddHandler Me.ComboBox5.SelectedIndexChanged, AddressOf RefreshSelection
        AddHandler Me.ComboBox7.SelectedIndexChanged, AddressOf RefreshSelection
        AddHandler Me.ComboBox6.SelectedIndexChanged, AddressOf ApplyAccessState
        AddHandler Me.ComboBox9.SelectedIndexChanged, AddressOf RefreshActionButtons
        AddHandler Me.ComboBox16.SelectedIndexChanged, AddressOf SyncFieldAFromB
        AddHandler Me.ComboBox17.SelectedIndexChanged, AddressOf SyncFieldBFromA
        AddHandler Me.ComboBox8.SelectedIndexChanged, AddressOf CalculateRatio
        AddHandler Me.TextBox5.Leave, AddressOf CalculateRatio
        AddHandler Me.CheckBox19.CheckedChanged, AddressOf SaveFrequencyValue
        AddHandler Me.CheckBox19.CheckedChanged, AddressOf CalculateRatio
        AddHandler Me.CheckBox1.CheckedChanged, AddressOf SyncFirstOptionState
        AddHandler Me.CheckBox2.CheckedChanged, AddressOf SyncSecondOptionState
        AddHandler Me.CheckBox9.CheckedChanged, AddressOf UpdateRightsCheckboxes
        AddHandler Me.CheckBox11.CheckedChanged, AddressOf ApplyDefaultValues
        AddHandler Me.CheckBox13.CheckedChanged, AddressOf OnFormLoad
        AddHandler Me.BtnLrd1s.CheckedChanged, AddressOf OnFirstCheckChanged
        AddHandler Me.BtnLrd2s.CheckedChanged, AddressOf OnSecondCheckChanged
        AddHandler Me.TextBox6.Validated, AddressOf ValidateSubtotalText
        AddHandler Me.TextBox4.Validated, AddressOf ValidateDiscountText
        AddHandler Me.TxtInput1.Validated, AddressOf ValidateTaxText
        AddHandler Me.TxtInput2.Validated, AddressOf ValidateTotalText
        AddHandler Me.TxtInput3.Validated, AddressOf ValidateShippingText
        AddHandler Me.GridLr.CellClick, AddressOf HandleCellValueChanged
        AddHandler Me.GridLr.MouseDown, AddressOf HandleMouseDown
        AddHandler Me.CBox1.SelectedIndexChanged, AddressOf HandleComboSelectionChanged
        AddHandler Me.CBox1.Validated, AddressOf HandleComboValidated
        AddHandler Me.CTxt1.Leave, AddressOf HandleTextBoxLeave
        AddHandler Me.Button1.Click, AddressOf ConfirmButtonClick
        AddHandler Me.Button2.Click, AddressOf BuildReportText
        AddHandler Me.Button3.Click, AddressOf OnCloseClick
        AddHandler Me.BtnReset.Click, AddressOf OnSeriesChanged
        For Each stepButton As System.Windows.Forms.Button In New System.Windows.Forms.Button() {Me.BtnNP1, Me.BtnNP2, Me.BtnNP3, Me.BtnNP4, Me.BtnNP5, Me.BtnNP6}
            AddHandler stepButton.Click, AddressOf SearchButtonClick
        Next
        Me.PanelDaten.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabCtl.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GridLr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLrFest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDaten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
