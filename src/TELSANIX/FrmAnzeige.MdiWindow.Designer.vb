Namespace TELSANIX
Partial Class FrmAnzeige
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnzeige))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TslAdresseAktuelleSeite = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TslDropdownBox = New System.Windows.Forms.ToolStripComboBox()
        Me.TslBtnZurück = New System.Windows.Forms.ToolStripButton()
        Me.TslBtnVorwärts = New System.Windows.Forms.ToolStripButton()
        Me.DsAnsichtenverlauf = New System.Windows.Forms.ToolStripSplitButton()
        Me.TslLblSeitenzahl = New System.Windows.Forms.ToolStripLabel()
        Me.TslTxtSeitenzahl = New System.Windows.Forms.ToolStripTextBox()
        Me.TslLblProzent = New System.Windows.Forms.ToolStripLabel()
        Me.TslCmbZoom = New System.Windows.Forms.ToolStripComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Anlagen = New System.Windows.Forms.TabPage()
        Me.LblProbeDa = New System.Windows.Forms.Label()
        Me.LblAnmerkungL = New System.Windows.Forms.Label()
        Me.TxtAnmerkungLLB = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtKowapreisPreisKowapreis = New System.Windows.Forms.TextBox()
        Me.LblMontage = New System.Windows.Forms.Label()
        Me.CmbMontageLuefter = New System.Windows.Forms.ComboBox()
        Me.LblVerschaltung = New System.Windows.Forms.Label()
        Me.TxtVerschaltung = New System.Windows.Forms.TextBox()
        Me.LblEntstoerung = New System.Windows.Forms.Label()
        Me.TxtEntstoerung = New System.Windows.Forms.TextBox()
        Me.ChkKontrolle = New System.Windows.Forms.CheckBox()
        Me.PanelAbzweig = New System.Windows.Forms.Panel()
        Me.lblRoot = New System.Windows.Forms.Label()
        Me.lblNAV = New System.Windows.Forms.Label()
        Me.lblEingabe = New System.Windows.Forms.Label()
        Me.lblFarb = New System.Windows.Forms.Label()
        Me.PanRoot = New System.Windows.Forms.Panel()
        Me.TxtEinspeisung = New System.Windows.Forms.TextBox()
        Me.lblEinspeisung = New System.Windows.Forms.Label()
        Me.TxtPlatzfamilie = New System.Windows.Forms.TextBox()
        Me.lblPlatzfamilie = New System.Windows.Forms.Label()
        Me.btnAnmerkung = New System.Windows.Forms.Button()
        Me.TxtAnmerkungsfeldLLB = New System.Windows.Forms.RichTextBox()
        Me.lblAnmerkung = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.BtnAbfrageEntlueftungsart = New System.Windows.Forms.Button()
        Me.BtnTXTAttribute = New System.Windows.Forms.Button()
        Me.BtnLL = New System.Windows.Forms.Button()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Menüleiste = New System.Windows.Forms.MenuStrip()
        Me.Datei = New System.Windows.Forms.ToolStripMenuItem()
        Me.Neu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Offnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Speichern = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernAls = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRückgängig = New System.Windows.Forms.ToolStripMenuItem()
        Me.MWiederholen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Extras = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Hilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.RövditxtBearbeitungshilfeAufrufen = New System.Windows.Forms.ToolStripMenuItem()
        Me.Info = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.Baustein = New System.Windows.Forms.ToolStripDropDownButton()
        Me.BtnBausteinKanal = New System.Windows.Forms.ToolStripSplitButton()
        Me.BtnBausteinContainer = New System.Windows.Forms.ToolStripSplitButton()
        Me.BtnBausteinSchacht = New System.Windows.Forms.ToolStripSplitButton()
        Me.EndMarker = New System.Windows.Forms.ToolStripSplitButton()
        Me.BtnRohrEnde = New System.Windows.Forms.ToolStripButton()
        Me.TslBtnInspektionsAnschluss = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.TslLblGesprengt = New System.Windows.Forms.ToolStripLabel()
        Me.TslBtnVoll = New System.Windows.Forms.ToolStripButton()
        Me.TslBtnPrinzip = New System.Windows.Forms.ToolStripButton()
        Me.TslBtnVerschlauft = New System.Windows.Forms.ToolStripButton()
        Me.TslBtnMit_Naf = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.CkGesprengtesRoot = New System.Windows.Forms.CheckBox()
        Me.LblNaVwahlLLB = New System.Windows.Forms.Label()
        Me.ChkKontrollhaken = New System.Windows.Forms.CheckBox()
        Me.CbFarbigedarstellung = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblRootLegende = New System.Windows.Forms.Label()
        Me.TslBtnInputValue = New System.Windows.Forms.ToolStripButton()
        Me.TslBtnInputAccount = New System.Windows.Forms.ToolStripButton()
        Me.TslBtnInputManually = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TslTxtEmpfohlenerVolumenstrom = New System.Windows.Forms.ToolStripTextBox()
        Me.Anschlussbereich = New System.Windows.Forms.TabPage()
        Me.NodeBothJoint = New System.Windows.Forms.Label()
        Me.Standproduktumgebung = New System.Windows.Forms.TabPage()
        Me.ComboBoxAbluftgeraete = New System.Windows.Forms.ComboBox()
        Me.CkbAufzugstuer = New System.Windows.Forms.CheckBox()
        Me.CkbLuftleitung = New System.Windows.Forms.CheckBox()
        Me.LblVolumenstromabluft = New System.Windows.Forms.Label()
        Me.CmbNachstromfenster = New System.Windows.Forms.ComboBox()
        Me.LblLuftleitungAUL = New System.Windows.Forms.Label()
        Me.LblNachstromfensterLLB = New System.Windows.Forms.Label()
        Me.TxtLuftleitungAULLLB = New System.Windows.Forms.TextBox()
        Me.LblMittelfeinstaub = New System.Windows.Forms.Label()
        Me.CmbReinigungspflicht = New System.Windows.Forms.ComboBox()
        Me.LblReinigungspflicht = New System.Windows.Forms.Label()
        Me.CmbMittelfeinstaub = New System.Windows.Forms.ComboBox()
        Me.LblFettfang = New System.Windows.Forms.Label()
        Me.CmbFettfang = New System.Windows.Forms.ComboBox()
        Me.CmbGrobfeinstaub = New System.Windows.Forms.ComboBox()
        Me.TxtStandproduktumgebungLLB = New System.Windows.Forms.TextBox()
        Me.lblGrobfeinstaub = New System.Windows.Forms.Label()
        Me.CmbRauchabsaugung = New System.Windows.Forms.ComboBox()
        Me.LblStandproduktumgebungLLB = New System.Windows.Forms.Label()
        Me.LblRauchabsaugung = New System.Windows.Forms.Label()
        Me.LblMehrfachbelegungLLB = New System.Windows.Forms.Label()
        Me.CmbMehrfachbelegung = New System.Windows.Forms.ComboBox()
        Me.Raumbezeichnung = New System.Windows.Forms.TabPage()
        Me.cmbEntlleut = New System.Windows.Forms.ComboBox()
        Me.LbEntlf = New System.Windows.Forms.Label()
        Me.CmbBoxRaumbez = New System.Windows.Forms.ComboBox()
        Me.RaumbezeichnungLLB = New System.Windows.Forms.Label()
        Me.Volumenstrom = New System.Windows.Forms.TabPage()
        Me.NumVolstrom = New System.Windows.Forms.NumericUpDown()
        Me.lbEntl_Volume_monom = New System.Windows.Forms.Label()
        Me.grpEntl_Volume_action = New System.Windows.Forms.GroupBox()
        Me.lbl_manuell_5 = New System.Windows.Forms.Label()
        Me.txt_manuell_5 = New System.Windows.Forms.TextBox()
        Me.lbl_manuell_4 = New System.Windows.Forms.Label()
        Me.txt_manuell_4 = New System.Windows.Forms.TextBox()
        Me.lbl_manuell_3 = New System.Windows.Forms.Label()
        Me.txt_manuell_3 = New System.Windows.Forms.TextBox()
        Me.lbl_manuell_2 = New System.Windows.Forms.Label()
        Me.txt_manuell_2 = New System.Windows.Forms.TextBox()
        Me.tvManuell = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me._components)
        Me.lbl_manuell_1 = New System.Windows.Forms.Label()
        Me.txt_manuell_1 = New System.Windows.Forms.TextBox()
        Me.LblVentilatorreihenfolge = New System.Windows.Forms.Label()
        Me.LblVolumenstrom = New System.Windows.Forms.Label()
        Me.grpEntl_Volume_input = New System.Windows.Forms.GroupBox()
        Me.CmbVentilatorReihenfolge = New System.Windows.Forms.ComboBox()
        Me.CmbEntlVolumeInputValue = New System.Windows.Forms.ComboBox()
        Me.grpEntl_Volume_account = New System.Windows.Forms.GroupBox()
        Me.NumEntl_warmwasserbereitung = New System.Windows.Forms.NumericUpDown()
        Me.NumEntl_aufzuege = New System.Windows.Forms.NumericUpDown()
        Me.NumEntl_abstellraueme = New System.Windows.Forms.NumericUpDown()
        Me.NumEntl_betreuungsbereich = New System.Windows.Forms.NumericUpDown()
        Me.NumEntl_wohnungsbereich = New System.Windows.Forms.NumericUpDown()
        Me.NumEntl_bewegungsflur = New System.Windows.Forms.NumericUpDown()
        Me.NumEntl_kochnische = New System.Windows.Forms.NumericUpDown()
        Me.NumEntl_badezimmer = New System.Windows.Forms.NumericUpDown()
        Me.NumEntl_dusche = New System.Windows.Forms.NumericUpDown()
        Me.lblEntlWarmwasserBereitung = New System.Windows.Forms.Label()
        Me.NumEntl_ankleide = New System.Windows.Forms.NumericUpDown()
        Me.lblEntlTBereich = New System.Windows.Forms.Label()
        Me.lblEntlShower = New System.Windows.Forms.Label()
        Me.lblEntlLiving = New System.Windows.Forms.Label()
        Me.lblEntlMFlur = New System.Windows.Forms.Label()
        Me.lblEntlKitchen = New System.Windows.Forms.Label()
        Me.lblEntlBath = New System.Windows.Forms.Label()
        Me.lblEntlLGReihenfolge = New System.Windows.Forms.Label()
        Me.lblEntlAbstellraum = New System.Windows.Forms.Label()
        Me.CmbVentilatorGroesse = New System.Windows.Forms.ComboBox()
        Me.lblEntlAufzug = New System.Windows.Forms.Label()
        Me.LblEntlWohnungsbereich = New System.Windows.Forms.Label()
        Me.CmbLueftergroesse = New System.Windows.Forms.ComboBox()
        Me.LblVentilatorGroesse = New System.Windows.Forms.Label()
        Me.lblEntlAnkleide = New System.Windows.Forms.Label()
        Me.TxtLueftergroesseLLB = New System.Windows.Forms.TextBox()
        Me.lblEntlAufzugsbereich = New System.Windows.Forms.Label()
        Me.CkbZentraleVOV = New System.Windows.Forms.CheckBox()
        Me.CkbVolumenstromManuelllll = New System.Windows.Forms.CheckBox()
        Me.RTXT_report = New System.Windows.Forms.RichTextBox()
        Me.grpEntl_Volume_root = New System.Windows.Forms.GroupBox()
        Me.txtEntl_nodeID = New System.Windows.Forms.TextBox()
        Me.ChkBxEntlProbeDa = New System.Windows.Forms.CheckBox()
        Me.CmbBox4_Volumenstroms = New System.Windows.Forms.ComboBox()
        Me.txt_branch_entl_volume_input_value = New System.Windows.Forms.TextBox()
        Me.lblVolumenstrom2 = New System.Windows.Forms.Label()
        Me.lblAnzahlLuefter = New System.Windows.Forms.Label()
        Me.CmbVentilatorenanzahl = New System.Windows.Forms.ComboBox()
        Me.TabPageTest = New System.Windows.Forms.TabPage()
        Me.CmbEntlAbluftTest = New System.Windows.Forms.ComboBox()
        Me.lblEntlAbluftTest = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.EigSpaPlanmehr = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ZeichenflächeSC = New System.Windows.Forms.SplitContainer()
        Me.Zeichenfläche = New System.Windows.Forms.Panel()
        Me.CmSPropertiesPanel = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelProperties = New System.Windows.Forms.Panel()
        Me.LBLPropertiesTitle = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PanelXML = New System.Windows.Forms.Panel()
        Me.XMLFenster = New System.Windows.Forms.TextBox()
        Me.LBLXMLTitel = New System.Windows.Forms.Label()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnOpenPdf = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LblAttributesA = New System.Windows.Forms.Label()
        Me.CmbzuAttributsValue2A = New System.Windows.Forms.ComboBox()
        Me.RadioButtonKreuzVolumenstromhaken = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVolumenstromhaken = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVolumenstromKreuz = New System.Windows.Forms.RadioButton()
        Me.lblRiGegeben = New System.Windows.Forms.Label()
        Me.lbl_Rauchmelder = New System.Windows.Forms.Label()
        Me.CmbRauchmelder = New System.Windows.Forms.ComboBox()
        Me.TxtEnteLuftungPasstNichtLLB = New System.Windows.Forms.TextBox()
        Me.LblAttributE = New System.Windows.Forms.Label()
        Me.CmbzuAttributeValueE = New System.Windows.Forms.ComboBox()
        Me.LblEnteLuftungPasstNicht = New System.Windows.Forms.Label()
        Me.OFDLogoZeichnung = New System.Windows.Forms.OpenFileDialog()
        Me.TicketA1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EigenesXMLAufzeichnungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Anlagen.SuspendLayout()
        Me.PanelAbzweig.SuspendLayout()
        Me.PanRoot.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Menüleiste.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Anschlussbereich.SuspendLayout()
        Me.Standproduktumgebung.SuspendLayout()
        Me.Raumbezeichnung.SuspendLayout()
        Me.Volumenstrom.SuspendLayout()
        CType(Me.NumVolstrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEntl_Volume_action.SuspendLayout()
        Me.grpEntl_Volume_input.SuspendLayout()
        Me.grpEntl_Volume_account.SuspendLayout()
        CType(Me.NumEntl_warmwasserbereitung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumEntl_aufzuege, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumEntl_abstellraueme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumEntl_betreuungsbereich, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumEntl_wohnungsbereich, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumEntl_bewegungsflur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumEntl_kochnische, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumEntl_badezimmer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumEntl_dusche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumEntl_ankleide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEntl_Volume_root.SuspendLayout()
        Me.TabPageTest.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.ZeichenflächeSC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ZeichenflächeSC.Panel1.SuspendLayout()
        Me.ZeichenflächeSC.Panel2.SuspendLayout()
        Me.ZeichenflächeSC.SuspendLayout()
        Me.Zeichenfläche.SuspendLayout()
        Me.CmSPropertiesPanel.SuspendLayout()
        Me.PanelProperties.SuspendLayout()
        Me.PanelXML.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.StatusStrip1, 2)
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TslAdresseAktuelleSeite, Me.TslDropdownBox, Me.TslBtnZurück, Me.TslBtnVorwärts, Me.DsAnsichtenverlauf, Me.TslLblSeitenzahl, Me.TslTxtSeitenzahl, Me.TslLblProzent, Me.TslCmbZoom})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 775)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1365, 25)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TslAdresseAktuelleSeite
        '
        Me.TslAdresseAktuelleSeite.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TslAdresseAktuelleSeite.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.TslAdresseAktuelleSeite.Image = CType(resources.GetObject("TslAdresseAktuelleSeite.Image"), System.Drawing.Image)
        Me.TslAdresseAktuelleSeite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TslAdresseAktuelleSeite.Name = "TslAdresseAktuelleSeite"
        Me.TslAdresseAktuelleSeite.Size = New System.Drawing.Size(93, 23)
        Me.TslAdresseAktuelleSeite.Text = "ToolStripDropDownButton1"
        '
        'TslDropdownBox
        '
        Me.TslDropdownBox.Name = "TslDropdownBox"
        Me.TslDropdownBox.Size = New System.Drawing.Size(200, 23)
        '
        'TslBtnZurück
        '
        Me.TslBtnZurück.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.TslBtnZurück.Enabled = False
        Me.TslBtnZurück.Image = CType(resources.GetObject("TslBtnZurück.Image"), System.Drawing.Image)
        Me.TslBtnZurück.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TslBtnZurück.Name = "TslBtnZurück"
        Me.TslBtnZurück.Size = New System.Drawing.Size(36, 23)
        Me.TslBtnZurück.Text = "Zurück"
        '
        'TslBtnVorwärts
        '
        Me.TslBtnVorwärts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.TslBtnVorwärts.Enabled = False
        Me.TslBtnVorwärts.Image = CType(resources.GetObject("TslBtnVorwärts.Image"), System.Drawing.Image)
        Me.TslBtnVorwärts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TslBtnVorwärts.Name = "TslBtnVorwärts"
        Me.TslBtnVorwärts.Size = New System.Drawing.Size(46, 23)
        Me.TslBtnVorwärts.Text = "Weiter"
        '
        'DsAnsichtenverlauf
        '
        Me.DsAnsichtenverlauf.Image = CType(resources.GetObject("DsAnsichtenverlauf.Image"), System.Drawing.Image)
        Me.DsAnsichtenverlauf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DsAnsichtenverlauf.Name = "DsAnsichtenverlauf"
        Me.DsAnsichtenverlauf.Size = New System.Drawing.Size(32, 23)
        Me.DsAnsichtenverlauf.Text = "Ansichtenverlauf anzeigen"
        '
        'TslLblSeitenzahl
        '
        Me.TslLblSeitenzahl.Name = "TslLblSeitenzahl"
        Me.TslLblSeitenzahl.Size = New System.Drawing.Size(79, 20)
        Me.TslLblSeitenzahl.Text = "ToolStripLabel1"
        '
        'TslTxtSeitenzahl
        '
        Me.TslTxtSeitenzahl.Name = "TslTxtSeitenzahl"
        Me.TslTxtSeitenzahl.Size = New System.Drawing.Size(100, 23)
        '
        'TslLblProzent
        '
        Me.TslLblProzent.Name = "TslLblProzent"
        Me.TslLblProzent.Size = New System.Drawing.Size(16, 20)
        Me.TslLblProzent.Text = "%"
        '
        'TslCmbZoom
        '
        Me.TslCmbZoom.Name = "TslCmbZoom"
        Me.TslCmbZoom.Size = New System.Drawing.Size(121, 23)
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Right
        Me.TabControl1.Controls.Add(Me.Anlagen)
        Me.TabControl1.Controls.Add(Me.Anschlussbereich)
        Me.TabControl1.Controls.Add(Me.Standproduktumgebung)
        Me.TabControl1.Controls.Add(Me.Raumbezeichnung)
        Me.TabControl1.Controls.Add(Me.Volumenstrom)
        Me.TabControl1.Controls.Add(Me.TabPageTest)
        Me.TabControl1.Location = New System.Drawing.Point(1244, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(121, 745)
        Me.TabControl1.TabIndex = 6
        Me.TabControl1.Visible = False
        '
        'Anlagen
        '
        Me.Anlagen.Controls.Add(Me.LblProbeDa)
        Me.Anlagen.Controls.Add(Me.LblAnmerkungL)
        Me.Anlagen.Controls.Add(Me.TxtAnmerkungLLB)
        Me.Anlagen.Controls.Add(Me.Label27)
        Me.Anlagen.Controls.Add(Me.TxtKowapreisPreisKowapreis)
        Me.Anlagen.Controls.Add(Me.LblMontage)
        Me.Anlagen.Controls.Add(Me.CmbMontageLuefter)
        Me.Anlagen.Controls.Add(Me.LblVerschaltung)
        Me.Anlagen.Controls.Add(Me.TxtVerschaltung)
        Me.Anlagen.Controls.Add(Me.LblEntstoerung)
        Me.Anlagen.Controls.Add(Me.TxtEntstoerung)
        Me.Anlagen.Controls.Add(Me.ChkKontrolle)
        Me.Anlagen.Controls.Add(Me.PanelAbzweig)
        Me.Anlagen.Controls.Add(Me.PanRoot)
        Me.Anlagen.Controls.Add(Me.btnAnmerkung)
        Me.Anlagen.Controls.Add(Me.TxtAnmerkungsfeldLLB)
        Me.Anlagen.Controls.Add(Me.lblAnmerkung)
        Me.Anlagen.Controls.Add(Me.TabControl2)
        Me.Anlagen.Controls.Add(Me.BtnAbfrageEntlueftungsart)
        Me.Anlagen.Controls.Add(Me.BtnTXTAttribute)
        Me.Anlagen.Controls.Add(Me.BtnLL)
        Me.Anlagen.Controls.Add(Me.TabControl3)
        Me.Anlagen.Controls.Add(Me.RTXT_report)
        Me.Anlagen.Controls.Add(Me.grpEntl_Volume_root)
        Me.Anlagen.Location = New System.Drawing.Point(4, 4)
        Me.Anlagen.Name = "Anlagen"
        Me.Anlagen.Padding = New System.Windows.Forms.Padding(3)
        Me.Anlagen.Size = New System.Drawing.Size(113, 719)
        Me.Anlagen.TabIndex = 0
        Me.Anlagen.Text = "Anlagenart"
        Me.Anlagen.UseVisualStyleBackColor = True
        '
        'LblProbeDa
        '
        Me.LblProbeDa.Location = New System.Drawing.Point(743, 12)
        Me.LblProbeDa.Name = "LblProbeDa"
        Me.LblProbeDa.Size = New System.Drawing.Size(72, 21)
        Me.LblProbeDa.TabIndex = 121
        Me.LblProbeDa.Text = "Überprüfung"
        '
        'LblAnmerkungL
        '
        Me.LblAnmerkungL.AutoSize = True
        Me.LblAnmerkungL.Location = New System.Drawing.Point(815, 132)
        Me.LblAnmerkungL.Name = "LblAnmerkungL"
        Me.LblAnmerkungL.Size = New System.Drawing.Size(18, 13)
        Me.LblAnmerkungL.TabIndex = 120
        Me.LblAnmerkungL.Text = "LL"
        Me.LblAnmerkungL.Visible = False
        '
        'TxtAnmerkungLLB
        '
        Me.TxtAnmerkungLLB.Location = New System.Drawing.Point(819, 148)
        Me.TxtAnmerkungLLB.Name = "TxtAnmerkungLLB"
        Me.TxtAnmerkungLLB.Size = New System.Drawing.Size(14, 20)
        Me.TxtAnmerkungLLB.TabIndex = 119
        Me.TxtAnmerkungLLB.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(858, 163)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 13)
        Me.Label27.TabIndex = 118
        Me.Label27.Text = "Price/Z"
        Me.Label27.Visible = False
        '
        'TxtKowapreisPreisKowapreis
        '
        Me.TxtKowapreisPreisKowapreis.Location = New System.Drawing.Point(936, 116)
        Me.TxtKowapreisPreisKowapreis.Multiline = True
        Me.TxtKowapreisPreisKowapreis.Name = "TxtKowapreisPreisKowapreis"
        Me.TxtKowapreisPreisKowapreis.Size = New System.Drawing.Size(4, 13)
        Me.TxtKowapreisPreisKowapreis.TabIndex = 117
        Me.TxtKowapreisPreisKowapreis.Visible = False
        '
        'LblMontage
        '
        Me.LblMontage.AutoSize = True
        Me.LblMontage.Location = New System.Drawing.Point(84, 184)
        Me.LblMontage.Name = "LblMontage"
        Me.LblMontage.Size = New System.Drawing.Size(57, 13)
        Me.LblMontage.TabIndex = 114
        Me.LblMontage.Text = "Montage: "
        '
        'CmbMontageLuefter
        '
        Me.CmbMontageLuefter.FormattingEnabled = True
        Me.CmbMontageLuefter.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.CmbMontageLuefter.Location = New System.Drawing.Point(84, 200)
        Me.CmbMontageLuefter.Name = "CmbMontageLuefter"
        Me.CmbMontageLuefter.Size = New System.Drawing.Size(76, 21)
        Me.CmbMontageLuefter.TabIndex = 113
        Me.CmbMontageLuefter.Visible = False
        '
        'LblVerschaltung
        '
        Me.LblVerschaltung.AutoSize = True
        Me.LblVerschaltung.Location = New System.Drawing.Point(888, 36)
        Me.LblVerschaltung.Name = "LblVerschaltung"
        Me.LblVerschaltung.Size = New System.Drawing.Size(62, 13)
        Me.LblVerschaltung.TabIndex = 112
        Me.LblVerschaltung.Text = "Verschaltung"
        '
        'TxtVerschaltung
        '
        Me.TxtVerschaltung.Location = New System.Drawing.Point(875, 17)
        Me.TxtVerschaltung.Multiline = True
        Me.TxtVerschaltung.Name = "TxtVerschaltung"
        Me.TxtVerschaltung.Size = New System.Drawing.Size(76, 13)
        Me.TxtVerschaltung.TabIndex = 111
        Me.TxtVerschaltung.Visible = False
        '
        'LblEntstoerung
        '
        Me.LblEntstoerung.AutoSize = True
        Me.LblEntstoerung.Location = New System.Drawing.Point(883, 87)
        Me.LblEntstoerung.Name = "LblEntstoerung"
        Me.LblEntstoerung.Size = New System.Drawing.Size(67, 13)
        Me.LblEntstoerung.TabIndex = 110
        Me.LblEntstoerung.Text = "Entstörung: "
        '
        'TxtEntstoerung
        '
        Me.TxtEntstoerung.Location = New System.Drawing.Point(875, 60)
        Me.TxtEntstoerung.Multiline = True
        Me.TxtEntstoerung.Name = "TxtEntstoerung"
        Me.TxtEntstoerung.Size = New System.Drawing.Size(76, 26)
        Me.TxtEntstoerung.TabIndex = 109
        Me.TxtEntstoerung.Visible = False
        '
        'ChkKontrolle
        '
        Me.ChkKontrolle.AutoSize = True
        Me.ChkKontrolle.Location = New System.Drawing.Point(901, 243)
        Me.ChkKontrolle.Name = "ChkKontrolle"
        Me.ChkKontrolle.Size = New System.Drawing.Size(17, 16)
        Me.ChkKontrolle.TabIndex = 108
        Me.ChkKontrolle.Visible = False
        '
        'PanelAbzweig
        '
        Me.PanelAbzweig.Controls.Add(Me.lblRoot)
        Me.PanelAbzweig.Controls.Add(Me.lblNAV)
        Me.PanelAbzweig.Controls.Add(Me.lblEingabe)
        Me.PanelAbzweig.Controls.Add(Me.lblFarb)
        Me.PanelAbzweig.Location = New System.Drawing.Point(864, 340)
        Me.PanelAbzweig.Name = "PanelAbzweig"
        Me.PanelAbzweig.Size = New System.Drawing.Size(239, 44)
        Me.PanelAbzweig.TabIndex = 107
        '
        'lblRoot
        '
        Me.lblRoot.AutoSize = True
        Me.lblRoot.Location = New System.Drawing.Point(104, 0)
        Me.lblRoot.Name = "lblRoot"
        Me.lblRoot.Size = New System.Drawing.Size(35, 13)
        Me.lblRoot.TabIndex = 1
        Me.lblRoot.Text = "Label1"
        Me.lblRoot.Visible = False
        '
        'lblNAV
        '
        Me.lblNAV.AutoSize = True
        Me.lblNAV.Location = New System.Drawing.Point(67, 28)
        Me.lblNAV.Name = "lblNAV"
        Me.lblNAV.Size = New System.Drawing.Size(35, 13)
        Me.lblNAV.TabIndex = 2
        Me.lblNAV.Text = "NAV"
        Me.lblNAV.Visible = False
        '
        'lblEingabe
        '
        Me.lblEingabe.AutoSize = True
        Me.lblEingabe.Location = New System.Drawing.Point(0, 17)
        Me.lblEingabe.Name = "lblEingabe"
        Me.lblEingabe.Size = New System.Drawing.Size(169, 13)
        Me.lblEingabe.TabIndex = 1
        Me.lblEingabe.Text = "Eingabe: Luftleitungsabzweige"
        Me.lblEingabe.Visible = False
        '
        'lblFarb
        '
        Me.lblFarb.AutoSize = True
        Me.lblFarb.Location = New System.Drawing.Point(0, 0)
        Me.lblFarb.Name = "lblFarb"
        Me.lblFarb.Size = New System.Drawing.Size(98, 13)
        Me.lblFarb.TabIndex = 0
        Me.lblFarb.Text = "Nummerierung: ID "
        Me.lblFarb.Visible = False
        '
        'PanRoot
        '
        Me.PanRoot.Controls.Add(Me.TxtEinspeisung)
        Me.PanRoot.Controls.Add(Me.lblEinspeisung)
        Me.PanRoot.Controls.Add(Me.TxtPlatzfamilie)
        Me.PanRoot.Controls.Add(Me.lblPlatzfamilie)
        Me.PanRoot.Location = New System.Drawing.Point(877, 415)
        Me.PanRoot.Name = "PanRoot"
        Me.PanRoot.Size = New System.Drawing.Size(229, 100)
        Me.PanRoot.TabIndex = 106
        Me.PanRoot.Visible = False
        '
        'TxtEinspeisung
        '
        Me.TxtEinspeisung.Location = New System.Drawing.Point(5, 70)
        Me.TxtEinspeisung.Name = "TxtEinspeisung"
        Me.TxtEinspeisung.Size = New System.Drawing.Size(218, 20)
        Me.TxtEinspeisung.TabIndex = 119
        '
        'lblEinspeisung
        '
        Me.lblEinspeisung.AutoSize = True
        Me.lblEinspeisung.Location = New System.Drawing.Point(3, 54)
        Me.lblEinspeisung.Name = "lblEinspeisung"
        Me.lblEinspeisung.Size = New System.Drawing.Size(204, 13)
        Me.lblEinspeisung.TabIndex = 118
        Me.lblEinspeisung.Text = "Eingabe: Name Branch für die Einspeisung"
        '
        'TxtPlatzfamilie
        '
        Me.TxtPlatzfamilie.Location = New System.Drawing.Point(5, 25)
        Me.TxtPlatzfamilie.Name = "TxtPlatzfamilie"
        Me.TxtPlatzfamilie.Size = New System.Drawing.Size(218, 20)
        Me.TxtPlatzfamilie.TabIndex = 117
        '
        'lblPlatzfamilie
        '
        Me.lblPlatzfamilie.AutoSize = True
        Me.lblPlatzfamilie.Location = New System.Drawing.Point(4, 9)
        Me.lblPlatzfamilie.Name = "lblPlatzfamilie"
        Me.lblPlatzfamilie.Size = New System.Drawing.Size(164, 13)
        Me.lblPlatzfamilie.TabIndex = 116
        Me.lblPlatzfamilie.Text = "Eingabe: Id Familie für liegende Luft"
        '
        'btnAnmerkung
        '
        Me.btnAnmerkung.Location = New System.Drawing.Point(851, 626)
        Me.btnAnmerkung.Name = "btnAnmerkung"
        Me.btnAnmerkung.Size = New System.Drawing.Size(105, 25)
        Me.btnAnmerkung.TabIndex = 103
        Me.btnAnmerkung.Text = "Anmerkung Abtei"
        Me.btnAnmerkung.UseVisualStyleBackColor = True
        '
        'TxtAnmerkungsfeldLLB
        '
        Me.TxtAnmerkungsfeldLLB.Location = New System.Drawing.Point(837, 363)
        Me.TxtAnmerkungsfeldLLB.Name = "TxtAnmerkungsfeldLLB"
        Me.TxtAnmerkungsfeldLLB.Size = New System.Drawing.Size(90, 96)
        Me.TxtAnmerkungsfeldLLB.TabIndex = 101
        Me.TxtAnmerkungsfeldLLB.Text = ""
        Me.TxtAnmerkungsfeldLLB.Visible = False
        '
        'lblAnmerkung
        '
        Me.lblAnmerkung.AutoSize = True
        Me.lblAnmerkung.Location = New System.Drawing.Point(848, 347)
        Me.lblAnmerkung.Name = "lblAnmerkung"
        Me.lblAnmerkung.Size = New System.Drawing.Size(64, 13)
        Me.lblAnmerkung.TabIndex = 100
        Me.lblAnmerkung.Text = "Anmerkung "
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Location = New System.Drawing.Point(11, 199)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(429, 272)
        Me.TabControl2.TabIndex = 98
        Me.TabControl2.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(421, 246)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Eingabe"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.BtnAbfrageEntlueftungsart)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(421, 246)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Heiz- und Wasserkessellüftung"
        '
        'BtnAbfrageEntlueftungsart
        '
        Me.BtnAbfrageEntlueftungsart.Image = CType(resources.GetObject("BtnAbfrageEntlueftungsart.Image"), System.Drawing.Image)
        Me.BtnAbfrageEntlueftungsart.Location = New System.Drawing.Point(21, 6)
        Me.BtnAbfrageEntlueftungsart.Name = "BtnAbfrageEntlueftungsart"
        Me.BtnAbfrageEntlueftungsart.Size = New System.Drawing.Size(294, 145)
        Me.BtnAbfrageEntlueftungsart.TabIndex = 0
        Me.BtnAbfrageEntlueftungsart.Text = "1. Abfrage der Entlueftungsart"
        Me.BtnAbfrageEntlueftungsart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAbfrageEntlueftungsart.UseVisualStyleBackColor = True
        '
        'BtnTXTAttribute
        '
        Me.BtnTXTAttribute.Location = New System.Drawing.Point(860, 475)
        Me.BtnTXTAttribute.Name = "BtnTXTAttribute"
        Me.BtnTXTAttribute.Size = New System.Drawing.Size(106, 24)
        Me.BtnTXTAttribute.TabIndex = 96
        Me.BtnTXTAttribute.Text = "TXT-Attribute"
        Me.BtnTXTAttribute.UseVisualStyleBackColor = True
        '
        'BtnLL
        '
        Me.BtnLL.Location = New System.Drawing.Point(860, 427)
        Me.BtnLL.Name = "BtnLL"
        Me.BtnLL.Size = New System.Drawing.Size(106, 23)
        Me.BtnLL.TabIndex = 95
        Me.BtnLL.Text = "TXT-LL"
        Me.BtnLL.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage2)
        Me.TabControl3.Controls.Add(Me.TabPage3)
        Me.TabControl3.Location = New System.Drawing.Point(163, 163)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(222, 165)
        Me.TabControl3.TabIndex = 91
        Me.TabControl3.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(214, 139)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(214, 139)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(24, 32)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(157, 73)
        Me.TextBox1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(24, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(146, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Menüleiste
        '
        Me.Menüleiste.BackColor = System.Drawing.Color.LemonChiffon
        Me.Menüleiste.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menüleiste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Datei, Me.Bearbeiten, Me.Extras, Me.Hilfe})
        Me.Menüleiste.Location = New System.Drawing.Point(0, 0)
        Me.Menüleiste.Name = "Menüleiste"
        Me.TableLayoutPanel1.SetRowSpan(Me.Menüleiste, 2)
        Me.Menüleiste.Size = New System.Drawing.Size(1365, 24)
        Me.Menüleiste.TabIndex = 7
        Me.Menüleiste.Text = "MenuStrip1"
        '
        'Datei
        '
        Me.Datei.BackColor = System.Drawing.Color.LemonChiffon
        Me.Datei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Neu, Me.Offnen, Me.Speichern, Me.SpeichernAls})
        Me.Datei.Name = "Datei"
        Me.Datei.Size = New System.Drawing.Size(46, 20)
        Me.Datei.Text = "Datei"
        '
        'Neu
        '
        Me.Neu.Name = "Neu"
        Me.Neu.Size = New System.Drawing.Size(160, 22)
        Me.Neu.Text = "Neue Seite"
        '
        'Offnen
        '
        Me.Offnen.Name = "Offnen"
        Me.Offnen.Size = New System.Drawing.Size(160, 22)
        Me.Offnen.Text = "Öffnen"
        '
        'Speichern
        '
        Me.Speichern.Name = "Speichern"
        Me.Speichern.Size = New System.Drawing.Size(160, 22)
        Me.Speichern.Text = "Speichern"
        '
        'SpeichernAls
        '
        Me.SpeichernAls.Name = "SpeichernAls"
        Me.SpeichernAls.Size = New System.Drawing.Size(160, 22)
        Me.SpeichernAls.Text = "Speichern als"
        '
        'Bearbeiten
        '
        Me.Bearbeiten.BackColor = System.Drawing.Color.LemonChiffon
        Me.Bearbeiten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MRückgängig, Me.MWiederholen})
        Me.Bearbeiten.Name = "Bearbeiten"
        Me.Bearbeiten.Size = New System.Drawing.Size(72, 20)
        Me.Bearbeiten.Text = "Bearbeiten"
        '
        'MRückgängig
        '
        Me.MRückgängig.Name = "MRückgängig"
        Me.MRückgängig.Size = New System.Drawing.Size(157, 22)
        Me.MRückgängig.Text = "Rückgängig "
        '
        'MWiederholen
        '
        Me.MWiederholen.Name = "MWiederholen"
        Me.MWiederholen.Size = New System.Drawing.Size(157, 22)
        Me.MWiederholen.Text = "Wiederholen"
        Me.MWiederholen.Visible = False
        '
        'Extras
        '
        Me.Extras.BackColor = System.Drawing.Color.LemonChiffon
        Me.Extras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EigenesXMLAufzeichnungToolStripMenuItem, Me.EigSpaPlanmehr, Me.MenuItem12, Me.MenuItem13})
        Me.Extras.Name = "Extras"
        Me.Extras.Size = New System.Drawing.Size(53, 20)
        Me.Extras.Text = "Extras"
        '
        'MenuItem12
        '
        Me.MenuItem12.Name = "MenuItem12"
        Me.MenuItem12.Size = New System.Drawing.Size(255, 22)
        Me.MenuItem12.Text = "Eigene Lüftungsausleg. erstellen"
        '
        'MenuItem13
        '
        Me.MenuItem13.Name = "MenuItem13"
        Me.MenuItem13.Size = New System.Drawing.Size(255, 22)
        Me.MenuItem13.Text = "Eigene Schablone erstellen"
        '
        'Hilfe
        '
        Me.Hilfe.BackColor = System.Drawing.Color.LemonChiffon
        Me.Hilfe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RövditxtBearbeitungshilfeAufrufen, Me.Info, Me.TicketA1ToolStripMenuItem})
        Me.Hilfe.Name = "Hilfe"
        Me.Hilfe.Size = New System.Drawing.Size(43, 20)
        Me.Hilfe.Text = "Hilfe"
        '
        'RövditxtBearbeitungshilfeAufrufen
        '
        Me.RövditxtBearbeitungshilfeAufrufen.Name = "RövditxtBearbeitungshilfeAufrufen"
        Me.RövditxtBearbeitungshilfeAufrufen.Size = New System.Drawing.Size(274, 22)
        Me.RövditxtBearbeitungshilfeAufrufen.Text = "RövditxtBearbeitungshilfe.pdf aufrufen"
        '
        'Info
        '
        Me.Info.Name = "Info"
        Me.Info.Size = New System.Drawing.Size(274, 22)
        Me.Info.Text = "Info"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Baustein, Me.TslBtnInspektionsAnschluss})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 747)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(323, 28)
        Me.StatusStrip2.TabIndex = 0
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'Baustein
        '
        Me.Baustein.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnBausteinKanal, Me.BtnBausteinContainer, Me.BtnBausteinSchacht, Me.EndMarker, Me.BtnRohrEnde})
        Me.Baustein.Image = CType(resources.GetObject("Baustein.Image"), System.Drawing.Image)
        Me.Baustein.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Baustein.Name = "Baustein"
        Me.Baustein.Size = New System.Drawing.Size(60, 22)
        Me.Baustein.Text = "Bauteil"
        '
        'BtnBausteinKanal
        '
        Me.BtnBausteinKanal.Image = CType(resources.GetObject("BtnBausteinKanal.Image"), System.Drawing.Image)
        Me.BtnBausteinKanal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnBausteinKanal.Name = "BtnBausteinKanal"
        Me.BtnBausteinKanal.Size = New System.Drawing.Size(32, 23)
        Me.BtnBausteinKanal.Text = "Baustein Kanal"
        '
        'BtnBausteinContainer
        '
        Me.BtnBausteinContainer.Image = CType(resources.GetObject("BtnBausteinContainer.Image"), System.Drawing.Image)
        Me.BtnBausteinContainer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnBausteinContainer.Name = "BtnBausteinContainer"
        Me.BtnBausteinContainer.Size = New System.Drawing.Size(32, 23)
        Me.BtnBausteinContainer.Text = "Baustein Container"
        '
        'BtnBausteinSchacht
        '
        Me.BtnBausteinSchacht.Image = CType(resources.GetObject("BtnBausteinSchacht.Image"), System.Drawing.Image)
        Me.BtnBausteinSchacht.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnBausteinSchacht.Name = "BtnBausteinSchacht"
        Me.BtnBausteinSchacht.Size = New System.Drawing.Size(32, 23)
        Me.BtnBausteinSchacht.Text = "Baustein Schacht"
        '
        'EndMarker
        '
        Me.EndMarker.AccessibleName = ""
        Me.EndMarker.Image = CType(resources.GetObject("EndMarker.Image"), System.Drawing.Image)
        Me.EndMarker.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EndMarker.Name = "EndMarker"
        Me.EndMarker.Size = New System.Drawing.Size(32, 23)
        Me.EndMarker.Text = "Baustein EndMarker"
        '
        'BtnRohrEnde
        '
        Me.BtnRohrEnde.Image = CType(resources.GetObject("BtnRohrEnde.Image"), System.Drawing.Image)
        Me.BtnRohrEnde.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnRohrEnde.Name = "BtnRohrEnde"
        Me.BtnRohrEnde.Size = New System.Drawing.Size(70, 23)
        Me.BtnRohrEnde.Text = "Baustein Ende"
        '
        'TslBtnInspektionsAnschluss
        '
        Me.TslBtnInspektionsAnschluss.Image = CType(resources.GetObject("TslBtnInspektionsAnschluss.Image"), System.Drawing.Image)
        Me.TslBtnInspektionsAnschluss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TslBtnInspektionsAnschluss.Name = "TslBtnInspektionsAnschluss"
        Me.TslBtnInspektionsAnschluss.Size = New System.Drawing.Size(181, 25)
        Me.TslBtnInspektionsAnschluss.Text = "Reinigungsbereich / Wartung"
        '
        'StatusStrip3
        '
        Me.StatusStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TslLblGesprengt, Me.TslBtnVoll, Me.TslBtnPrinzip, Me.TslBtnVerschlauft, Me.TslBtnMit_Naf, Me.TslTxtEmpfohlenerVolumenstrom})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(1041, 25)
        Me.StatusStrip3.TabIndex = 1
        Me.StatusStrip3.Text = "StatusStrip3"
        '
        'TslLblGesprengt
        '
        Me.TslLblGesprengt.Name = "TslLblGesprengt"
        Me.TslLblGesprengt.Size = New System.Drawing.Size(0, 20)
        '
        'TslBtnVoll
        '
        Me.TslBtnVoll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TslBtnVoll.Image = CType(resources.GetObject("TslBtnVoll.Image"), System.Drawing.Image)
        Me.TslBtnVoll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TslBtnVoll.Name = "TslBtnVoll"
        Me.TslBtnVoll.Size = New System.Drawing.Size(89, 22)
        Me.TslBtnVoll.Text = "Volumenstrom"
        '
        'TslBtnPrinzip
        '
        Me.TslBtnPrinzip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TslBtnPrinzip.Image = CType(resources.GetObject("TslBtnPrinzip.Image"), System.Drawing.Image)
        Me.TslBtnPrinzip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TslBtnPrinzip.Name = "TslBtnPrinzip"
        Me.TslBtnPrinzip.Size = New System.Drawing.Size(62, 22)
        Me.TslBtnPrinzip.Text = "Prinzip"
        '
        'TslBtnVerschlauft
        '
        Me.TslBtnVerschlauft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TslBtnVerschlauft.Image = CType(resources.GetObject("TslBtnVerschlauft.Image"), System.Drawing.Image)
        Me.TslBtnVerschlauft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TslBtnVerschlauft.Name = "TslBtnVerschlauft"
        Me.TslBtnVerschlauft.Size = New System.Drawing.Size(52, 22)
        Me.TslBtnVerschlauft.Text = "Netz"
        '
        'TslBtnMit_Naf
        '
        Me.TslBtnMit_Naf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TslBtnMit_Naf.Image = CType(resources.GetObject("TslBtnMit_Naf.Image"), System.Drawing.Image)
        Me.TslBtnMit_Naf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TslBtnMit_Naf.Name = "TslBtnMit_Naf"
        Me.TslBtnMit_Naf.Size = New System.Drawing.Size(97, 22)
        Me.TslBtnMit_Naf.Text = "mit Netzaufbau"
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.IsSplitterFixed = True
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer4.Panel1.Controls.Add(Me.CkGesprengtesRoot)
        Me.SplitContainer4.Panel1.Controls.Add(Me.LblNaVwahlLLB)
        Me.SplitContainer4.Panel1.Controls.Add(Me.ChkKontrollhaken)
        Me.SplitContainer4.Panel1.Controls.Add(Me.CbFarbigedarstellung)
        Me.SplitContainer4.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer4.Size = New System.Drawing.Size(298, 78)
        Me.SplitContainer4.SplitterDistance = 154
        Me.SplitContainer4.TabIndex = 1
        '
        'CkGesprengtesRoot
        '
        Me.CkGesprengtesRoot.Location = New System.Drawing.Point(7, 3)
        Me.CkGesprengtesRoot.Name = "CkGesprengtesRoot"
        Me.CkGesprengtesRoot.Size = New System.Drawing.Size(144, 17)
        Me.CkGesprengtesRoot.TabIndex = 47
        Me.CkGesprengtesRoot.Text = "gesprengte Box"
        Me.CkGesprengtesRoot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblNaVwahlLLB
        '
        Me.LblNaVwahlLLB.Location = New System.Drawing.Point(6, 3)
        Me.LblNaVwahlLLB.Name = "LblNaVwahlLLB"
        Me.LblNaVwahlLLB.Size = New System.Drawing.Size(144, 17)
        Me.LblNaVwahlLLB.TabIndex = 46
        Me.LblNaVwahlLLB.Text = "NAV in Auswahl"
        Me.LblNaVwahlLLB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblNaVwahlLLB.Visible = False
        '
        'ChkKontrollhaken
        '
        Me.ChkKontrollhaken.Location = New System.Drawing.Point(6, 4)
        Me.ChkKontrollhaken.Name = "ChkKontrollhaken"
        Me.ChkKontrollhaken.Size = New System.Drawing.Size(144, 16)
        Me.ChkKontrollhaken.TabIndex = 45
        Me.ChkKontrollhaken.Text = "Kontrolle"
        Me.ChkKontrollhaken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CbFarbigedarstellung
        '
        Me.CbFarbigedarstellung.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CbFarbigedarstellung.Location = New System.Drawing.Point(6, 3)
        Me.CbFarbigedarstellung.Name = "CbFarbigedarstellung"
        Me.CbFarbigedarstellung.Size = New System.Drawing.Size(144, 17)
        Me.CbFarbigedarstellung.TabIndex = 44
        Me.CbFarbigedarstellung.Text = "Farbige Darstellung"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblRootLegende)
        Me.Panel1.Location = New System.Drawing.Point(16, 69)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(46, 42)
        Me.Panel1.TabIndex = 9
        '
        'lblRootLegende
        '
        Me.lblRootLegende.AutoSize = True
        Me.lblRootLegende.Location = New System.Drawing.Point(-1, 0)
        Me.lblRootLegende.Name = "lblRootLegende"
        Me.lblRootLegende.Size = New System.Drawing.Size(35, 13)
        Me.lblRootLegende.TabIndex = 0
        Me.lblRootLegende.Text = "Label1"
        '
        'TslBtnInputValue
        '
        Me.TslBtnInputValue.Checked = True
        Me.TslBtnInputValue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TslBtnInputValue.Image = CType(resources.GetObject("TslBtnInputValue.Image"), System.Drawing.Image)
        Me.TslBtnInputValue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TslBtnInputValue.Name = "TslBtnInputValue"
        Me.TslBtnInputValue.Size = New System.Drawing.Size(134, 23)
        Me.TslBtnInputValue.Text = "Eingabe Zahlenwert"
        '
        'TslBtnInputAccount
        '
        Me.TslBtnInputAccount.AutoToolTip = True
        Me.TslBtnInputAccount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TslBtnInputAccount.Name = "TslBtnInputAccount"
        Me.TslBtnInputAccount.Size = New System.Drawing.Size(131, 23)
        Me.TslBtnInputAccount.Text = "Automatische Berechnung"
        '
        'TslBtnInputManually
        '
        Me.TslBtnInputManually.Name = "TslBtnInputManually"
        Me.TslBtnInputManually.Size = New System.Drawing.Size(117, 23)
        Me.TslBtnInputManually.Text = "Manuelle Einstellung"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(140, 78)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'TslTxtEmpfohlenerVolumenstrom
        '
        Me.TslTxtEmpfohlenerVolumenstrom.Name = "TslTxtEmpfohlenerVolumenstrom"
        Me.TslTxtEmpfohlenerVolumenstrom.Size = New System.Drawing.Size(100, 23)
        '
        'Anschlussbereich
        '
        Me.Anschlussbereich.BackColor = System.Drawing.Color.LemonChiffon
        Me.Anschlussbereich.Controls.Add(Me.NodeBothJoint)
        Me.Anschlussbereich.Location = New System.Drawing.Point(4, 4)
        Me.Anschlussbereich.Name = "Anschlussbereich"
        Me.Anschlussbereich.Size = New System.Drawing.Size(113, 719)
        Me.Anschlussbereich.TabIndex = 6
        Me.Anschlussbereich.Text = "   Anschlussbereich   "
        Me.Anschlussbereich.UseVisualStyleBackColor = True
        '
        'NodeBothJoint
        '
        Me.NodeBothJoint.Image = CType(resources.GetObject("NodeBothJoint.Image"), System.Drawing.Image)
        Me.NodeBothJoint.Location = New System.Drawing.Point(548, 200)
        Me.NodeBothJoint.Name = "NodeBothJoint"
        Me.NodeBothJoint.Size = New System.Drawing.Size(102, 55)
        Me.NodeBothJoint.TabIndex = 75
        '
        'Standproduktumgebung
        '
        Me.Standproduktumgebung.Controls.Add(Me.ComboBoxAbluftgeraete)
        Me.Standproduktumgebung.Controls.Add(Me.CkbAufzugstuer)
        Me.Standproduktumgebung.Controls.Add(Me.CkbLuftleitung)
        Me.Standproduktumgebung.Controls.Add(Me.LblVolumenstromabluft)
        Me.Standproduktumgebung.Controls.Add(Me.CmbNachstromfenster)
        Me.Standproduktumgebung.Controls.Add(Me.LblLuftleitungAUL)
        Me.Standproduktumgebung.Controls.Add(Me.LblNachstromfensterLLB)
        Me.Standproduktumgebung.Controls.Add(Me.TxtLuftleitungAULLLB)
        Me.Standproduktumgebung.Controls.Add(Me.LblMittelfeinstaub)
        Me.Standproduktumgebung.Controls.Add(Me.CmbReinigungspflicht)
        Me.Standproduktumgebung.Controls.Add(Me.LblReinigungspflicht)
        Me.Standproduktumgebung.Controls.Add(Me.CmbMittelfeinstaub)
        Me.Standproduktumgebung.Controls.Add(Me.LblFettfang)
        Me.Standproduktumgebung.Controls.Add(Me.CmbFettfang)
        Me.Standproduktumgebung.Controls.Add(Me.CmbGrobfeinstaub)
        Me.Standproduktumgebung.Controls.Add(Me.TxtStandproduktumgebungLLB)
        Me.Standproduktumgebung.Controls.Add(Me.lblGrobfeinstaub)
        Me.Standproduktumgebung.Controls.Add(Me.CmbRauchabsaugung)
        Me.Standproduktumgebung.Controls.Add(Me.LblStandproduktumgebungLLB)
        Me.Standproduktumgebung.Controls.Add(Me.LblRauchabsaugung)
        Me.Standproduktumgebung.Controls.Add(Me.LblMehrfachbelegungLLB)
        Me.Standproduktumgebung.Controls.Add(Me.CmbMehrfachbelegung)
        Me.Standproduktumgebung.Location = New System.Drawing.Point(4, 4)
        Me.Standproduktumgebung.Name = "Standproduktumgebung"
        Me.Standproduktumgebung.Padding = New System.Windows.Forms.Padding(3)
        Me.Standproduktumgebung.Size = New System.Drawing.Size(113, 719)
        Me.Standproduktumgebung.TabIndex = 2
        Me.Standproduktumgebung.Text = "   Standproduktumgebung"
        Me.Standproduktumgebung.UseVisualStyleBackColor = True
        '
        'ComboBoxAbluftgeraete
        '
        Me.ComboBoxAbluftgeraete.FormattingEnabled = True
        Me.ComboBoxAbluftgeraete.Items.AddRange(New Object() {"Abluftgerät im Luftkanal", "Abluftgerät als Brandschutzklappe", "Haube mit weniger als 4 Anschlussstellen> 50% Neben und Untergeschoß"})
        Me.ComboBoxAbluftgeraete.Location = New System.Drawing.Point(848, 458)
        Me.ComboBoxAbluftgeraete.Name = "ComboBoxAbluftgeraete"
        Me.ComboBoxAbluftgeraete.Size = New System.Drawing.Size(112, 21)
        Me.ComboBoxAbluftgeraete.TabIndex = 44
        '
        'CkbAufzugstuer
        '
        Me.CkbAufzugstuer.AutoSize = True
        Me.CkbAufzugstuer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CkbAufzugstuer.Location = New System.Drawing.Point(825, 20)
        Me.CkbAufzugstuer.Name = "CkbAufzugstuer"
        Me.CkbAufzugstuer.Size = New System.Drawing.Size(130, 17)
        Me.CkbAufzugstuer.TabIndex = 5
        Me.CkbAufzugstuer.Text = "Aufzugstür in TG"
        Me.CkbAufzugstuer.UseVisualStyleBackColor = True
        '
        'CkbLuftleitung
        '
        Me.CkbLuftleitung.Location = New System.Drawing.Point(818, 79)
        Me.CkbLuftleitung.Name = "CkbLuftleitung"
        Me.CkbLuftleitung.Size = New System.Drawing.Size(179, 35)
        Me.CkbLuftleitung.TabIndex = 42
        Me.CkbLuftleitung.Text = "Retention in Luftleitungen "
        Me.CkbLuftleitung.UseVisualStyleBackColor = True
        '
        'LblVolumenstromabluft
        '
        Me.LblVolumenstromabluft.AutoSize = True
        Me.LblVolumenstromabluft.Location = New System.Drawing.Point(800, 335)
        Me.LblVolumenstromabluft.Name = "LblVolumenstromabluft"
        Me.LblVolumenstromabluft.Size = New System.Drawing.Size(183, 13)
        Me.LblVolumenstromabluft.TabIndex = 41
        Me.LblVolumenstromabluft.Text = "Volumenstrom erhöhen bei Abluftgerät "
        '
        'CmbNachstromfenster
        '
        Me.CmbNachstromfenster.FormattingEnabled = True
        Me.CmbNachstromfenster.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.CmbNachstromfenster.Location = New System.Drawing.Point(819, 250)
        Me.CmbNachstromfenster.Name = "CmbNachstromfenster"
        Me.CmbNachstromfenster.Size = New System.Drawing.Size(76, 21)
        Me.CmbNachstromfenster.TabIndex = 12
        '
        'LblLuftleitungAUL
        '
        Me.LblLuftleitungAUL.AutoSize = True
        Me.LblLuftleitungAUL.Location = New System.Drawing.Point(818, 257)
        Me.LblLuftleitungAUL.Name = "LblLuftleitungAUL"
        Me.LblLuftleitungAUL.Size = New System.Drawing.Size(84, 13)
        Me.LblLuftleitungAUL.TabIndex = 40
        Me.LblLuftleitungAUL.Text = "Nachstromfenster"
        '
        'LblNachstromfensterLLB
        '
        Me.LblNachstromfensterLLB.Location = New System.Drawing.Point(450, 360)
        Me.LblNachstromfensterLLB.Name = "LblNachstromfensterLLB"
        Me.LblNachstromfensterLLB.Size = New System.Drawing.Size(100, 23)
        Me.LblNachstromfensterLLB.TabIndex = 39
        Me.LblNachstromfensterLLB.Text = "Nachstromfenster"
        '
        'TxtLuftleitungAULLLB
        '
        Me.TxtLuftleitungAULLLB.Location = New System.Drawing.Point(818, 116)
        Me.TxtLuftleitungAULLLB.Name = "TxtLuftleitungAULLLB"
        Me.TxtLuftleitungAULLLB.Size = New System.Drawing.Size(179, 20)
        Me.TxtLuftleitungAULLLB.TabIndex = 43
        '
        'LblMittelfeinstaub
        '
        Me.LblMittelfeinstaub.AutoSize = True
        Me.LblMittelfeinstaub.Location = New System.Drawing.Point(817, 172)
        Me.LblMittelfeinstaub.Name = "LblMittelfeinstaub"
        Me.LblMittelfeinstaub.Size = New System.Drawing.Size(80, 13)
        Me.LblMittelfeinstaub.TabIndex = 29
        Me.LblMittelfeinstaub.Text = "Mittelfeinstaub"
        '
        'CmbReinigungspflicht
        '
        Me.CmbReinigungspflicht.FormattingEnabled = True
        Me.CmbReinigungspflicht.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.CmbReinigungspflicht.Location = New System.Drawing.Point(818, 440)
        Me.CmbReinigungspflicht.Name = "CmbReinigungspflicht"
        Me.CmbReinigungspflicht.Size = New System.Drawing.Size(76, 21)
        Me.CmbReinigungspflicht.TabIndex = 0
        '
        'LblReinigungspflicht
        '
        Me.LblReinigungspflicht.Location = New System.Drawing.Point(825, 424)
        Me.LblReinigungspflicht.Name = "LblReinigungspflicht"
        Me.LblReinigungspflicht.Size = New System.Drawing.Size(65, 48)
        Me.LblReinigungspflicht.TabIndex = 32
        Me.LblReinigungspflicht.Text = "Reinigung"
        '
        'CmbMittelfeinstaub
        '
        Me.CmbMittelfeinstaub.FormattingEnabled = True
        Me.CmbMittelfeinstaub.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.CmbMittelfeinstaub.Location = New System.Drawing.Point(819, 188)
        Me.CmbMittelfeinstaub.Name = "CmbMittelfeinstaub"
        Me.CmbMittelfeinstaub.Size = New System.Drawing.Size(76, 21)
        Me.CmbMittelfeinstaub.TabIndex = 6
        '
        'LblFettfang
        '
        Me.LblFettfang.AutoSize = True
        Me.LblFettfang.Location = New System.Drawing.Point(818, 383)
        Me.LblFettfang.Name = "LblFettfang"
        Me.LblFettfang.Size = New System.Drawing.Size(49, 13)
        Me.LblFettfang.TabIndex = 33
        Me.LblFettfang.Text = "Fettfang"
        '
        'CmbFettfang
        '
        Me.CmbFettfang.FormattingEnabled = True
        Me.CmbFettfang.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.CmbFettfang.Location = New System.Drawing.Point(816, 399)
        Me.CmbFettfang.Name = "CmbFettfang"
        Me.CmbFettfang.Size = New System.Drawing.Size(76, 21)
        Me.CmbFettfang.TabIndex = 3
        '
        'CmbGrobfeinstaub
        '
        Me.CmbGrobfeinstaub.FormattingEnabled = True
        Me.CmbGrobfeinstaub.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.CmbGrobfeinstaub.Location = New System.Drawing.Point(817, 147)
        Me.CmbGrobfeinstaub.Name = "CmbGrobfeinstaub"
        Me.CmbGrobfeinstaub.Size = New System.Drawing.Size(76, 21)
        Me.CmbGrobfeinstaub.TabIndex = 5
        '
        'TxtStandproduktumgebungLLB
        '
        Me.TxtStandproduktumgebungLLB.Location = New System.Drawing.Point(818, 20)
        Me.TxtStandproduktumgebungLLB.Name = "TxtStandproduktumgebungLLB"
        Me.TxtStandproduktumgebungLLB.Size = New System.Drawing.Size(201, 20)
        Me.TxtStandproduktumgebungLLB.TabIndex = 6
        '
        'lblGrobfeinstaub
        '
        Me.lblGrobfeinstaub.AutoSize = True
        Me.lblGrobfeinstaub.Location = New System.Drawing.Point(816, 131)
        Me.lblGrobfeinstaub.Name = "lblGrobfeinstaub"
        Me.lblGrobfeinstaub.Size = New System.Drawing.Size(84, 13)
        Me.lblGrobfeinstaub.TabIndex = 30
        Me.lblGrobfeinstaub.Text = "Grobe Stäube "
        '
        'CmbRauchabsaugung
        '
        Me.CmbRauchabsaugung.FormattingEnabled = True
        Me.CmbRauchabsaugung.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.CmbRauchabsaugung.Location = New System.Drawing.Point(819, 361)
        Me.CmbRauchabsaugung.Name = "CmbRauchabsaugung"
        Me.CmbRauchabsaugung.Size = New System.Drawing.Size(76, 21)
        Me.CmbRauchabsaugung.TabIndex = 4
        '
        'LblStandproduktumgebungLLB
        '
        Me.LblStandproduktumgebungLLB.AutoSize = True
        Me.LblStandproduktumgebungLLB.Location = New System.Drawing.Point(597, 95)
        Me.LblStandproduktumgebungLLB.Name = "LblStandproduktumgebungLLB"
        Me.LblStandproduktumgebungLLB.Size = New System.Drawing.Size(131, 13)
        Me.LblStandproduktumgebungLLB.TabIndex = 23
        Me.LblStandproduktumgebungLLB.Text = "Unterschiedliche Luftströme"
        '
        'LblRauchabsaugung
        '
        Me.LblRauchabsaugung.AutoSize = True
        Me.LblRauchabsaugung.Location = New System.Drawing.Point(817, 347)
        Me.LblRauchabsaugung.Name = "LblRauchabsaugung"
        Me.LblRauchabsaugung.Size = New System.Drawing.Size(103, 13)
        Me.LblRauchabsaugung.TabIndex = 31
        Me.LblRauchabsaugung.Text = "Rauchabsaugung RAA"
        '
        'LblMehrfachbelegungLLB
        '
        Me.LblMehrfachbelegungLLB.Location = New System.Drawing.Point(818, 216)
        Me.LblMehrfachbelegungLLB.Name = "LblMehrfachbelegungLLB"
        Me.LblMehrfachbelegungLLB.Size = New System.Drawing.Size(76, 28)
        Me.LblMehrfachbelegungLLB.TabIndex = 24
        Me.LblMehrfachbelegungLLB.Text = "Mehrfachbelegung"
        '
        'CmbMehrfachbelegung
        '
        Me.CmbMehrfachbelegung.FormattingEnabled = True
        Me.CmbMehrfachbelegung.Items.AddRange(New Object() {"Ja", "Nein"})
        Me.CmbMehrfachbelegung.Location = New System.Drawing.Point(819, 249)
        Me.CmbMehrfachbelegung.Name = "CmbMehrfachbelegung"
        Me.CmbMehrfachbelegung.Size = New System.Drawing.Size(76, 21)
        Me.CmbMehrfachbelegung.TabIndex = 2
        '
        'Raumbezeichnung
        '
        Me.Raumbezeichnung.BackColor = System.Drawing.Color.LemonChiffon
        Me.Raumbezeichnung.Controls.Add(Me.cmbEntlleut)
        Me.Raumbezeichnung.Controls.Add(Me.LbEntlf)
        Me.Raumbezeichnung.Controls.Add(Me.CmbBoxRaumbez)
        Me.Raumbezeichnung.Controls.Add(Me.RaumbezeichnungLLB)
        Me.Raumbezeichnung.Location = New System.Drawing.Point(4, 4)
        Me.Raumbezeichnung.Name = "Raumbezeichnung"
        Me.Raumbezeichnung.Size = New System.Drawing.Size(113, 719)
        Me.Raumbezeichnung.TabIndex = 7
        Me.Raumbezeichnung.Text = " Raumbezeichnung"
        Me.Raumbezeichnung.UseVisualStyleBackColor = True
        '
        'cmbEntlleut
        '
        Me.cmbEntlleut.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEntlleut.FormattingEnabled = True
        Me.cmbEntlleut.Items.AddRange(New Object() {"Vorlageauflegen(gering)", "Druckstellen vermeiden(maessig)", "Behaglichkeit und Geruchsintensitaet(hoch)"})
        Me.cmbEntlleut.Location = New System.Drawing.Point(816, 34)
        Me.cmbEntlleut.Name = "cmbEntlleut"
        Me.cmbEntlleut.Size = New System.Drawing.Size(201, 21)
        Me.cmbEntlleut.TabIndex = 88
        '
        'LbEntlf
        '
        Me.LbEntlf.AutoSize = True
        Me.LbEntlf.Location = New System.Drawing.Point(816, 18)
        Me.LbEntlf.Name = "LbEntlf"
        Me.LbEntlf.Size = New System.Drawing.Size(73, 13)
        Me.LbEntlf.TabIndex = 87
        Me.LbEntlf.Text = "Entlueftung für:"
        '
        'CmbBoxRaumbez
        '
        Me.CmbBoxRaumbez.FormattingEnabled = True
        Me.CmbBoxRaumbez.Items.AddRange(New Object() {"Küche", "Bad", "WC", "Waschküche", "Flur", "Technikraum", "Abstellraum", "Sonstiges"})
        Me.CmbBoxRaumbez.Location = New System.Drawing.Point(816, 79)
        Me.CmbBoxRaumbez.Name = "CmbBoxRaumbez"
        Me.CmbBoxRaumbez.Size = New System.Drawing.Size(201, 21)
        Me.CmbBoxRaumbez.TabIndex = 19
        '
        'RaumbezeichnungLLB
        '
        Me.RaumbezeichnungLLB.AutoSize = True
        Me.RaumbezeichnungLLB.Location = New System.Drawing.Point(814, 62)
        Me.RaumbezeichnungLLB.Name = "RaumbezeichnungLLB"
        Me.RaumbezeichnungLLB.Size = New System.Drawing.Size(88, 13)
        Me.RaumbezeichnungLLB.TabIndex = 0
        Me.RaumbezeichnungLLB.Text = "Raumbezeichnung"
        '
        'Volumenstrom
        '
        Me.Volumenstrom.BackColor = System.Drawing.Color.Gainsboro
        Me.Volumenstrom.Controls.Add(Me.NumVolstrom)
        Me.Volumenstrom.Controls.Add(Me.lbEntl_Volume_monom)
        Me.Volumenstrom.Controls.Add(Me.grpEntl_Volume_action)
        Me.Volumenstrom.Controls.Add(Me.LblVolumenstrom)
        Me.Volumenstrom.Controls.Add(Me.grpEntl_Volume_input)
        Me.Volumenstrom.Controls.Add(Me.grpEntl_Volume_account)
        Me.Volumenstrom.Location = New System.Drawing.Point(4, 4)
        Me.Volumenstrom.Name = "Volumenstrom"
        Me.Volumenstrom.Size = New System.Drawing.Size(113, 719)
        Me.Volumenstrom.TabIndex = 8
        Me.Volumenstrom.Text = "     Volumenstrom"
        Me.Volumenstrom.UseVisualStyleBackColor = True
        '
        'NumVolstrom
        '
        Me.NumVolstrom.Location = New System.Drawing.Point(816, 23)
        Me.NumVolstrom.Maximum = New Decimal(New Integer() {8000, 0, 0, 0})
        Me.NumVolstrom.Name = "NumVolstrom"
        Me.NumVolstrom.Size = New System.Drawing.Size(65, 20)
        Me.NumVolstrom.TabIndex = 89
        '
        'lbEntl_Volume_monom
        '
        Me.lbEntl_Volume_monom.AutoSize = True
        Me.lbEntl_Volume_monom.Location = New System.Drawing.Point(816, 157)
        Me.lbEntl_Volume_monom.Name = "lbEntl_Volume_monom"
        Me.lbEntl_Volume_monom.Size = New System.Drawing.Size(72, 13)
        Me.lbEntl_Volume_monom.TabIndex = 82
        Me.lbEntl_Volume_monom.Text = "Eingabefehler"
        '
        'grpEntl_Volume_action
        '
        Me.grpEntl_Volume_action.Controls.Add(Me.lbl_manuell_5)
        Me.grpEntl_Volume_action.Controls.Add(Me.txt_manuell_5)
        Me.grpEntl_Volume_action.Controls.Add(Me.lbl_manuell_4)
        Me.grpEntl_Volume_action.Controls.Add(Me.txt_manuell_4)
        Me.grpEntl_Volume_action.Controls.Add(Me.lbl_manuell_3)
        Me.grpEntl_Volume_action.Controls.Add(Me.txt_manuell_3)
        Me.grpEntl_Volume_action.Controls.Add(Me.lbl_manuell_2)
        Me.grpEntl_Volume_action.Controls.Add(Me.txt_manuell_2)
        Me.grpEntl_Volume_action.Controls.Add(Me.tvManuell)
        Me.grpEntl_Volume_action.Controls.Add(Me.lbl_manuell_1)
        Me.grpEntl_Volume_action.Controls.Add(Me.txt_manuell_1)
        Me.grpEntl_Volume_action.Controls.Add(Me.LblVentilatorreihenfolge)
        Me.grpEntl_Volume_action.Location = New System.Drawing.Point(816, 190)
        Me.grpEntl_Volume_action.Name = "grpEntl_Volume_action"
        Me.grpEntl_Volume_action.Size = New System.Drawing.Size(284, 291)
        Me.grpEntl_Volume_action.TabIndex = 90
        Me.grpEntl_Volume_action.TabStop = False
        Me.grpEntl_Volume_action.Visible = False
        '
        'lbl_manuell_5
        '
        Me.lbl_manuell_5.Location = New System.Drawing.Point(135, 108)
        Me.lbl_manuell_5.Name = "lbl_manuell_5"
        Me.lbl_manuell_5.Size = New System.Drawing.Size(105, 23)
        Me.lbl_manuell_5.TabIndex = 100
        Me.lbl_manuell_5.Text = "Anzahl elektrisch"
        '
        'txt_manuell_5
        '
        Me.txt_manuell_5.Location = New System.Drawing.Point(246, 108)
        Me.txt_manuell_5.Name = "txt_manuell_5"
        Me.txt_manuell_5.Size = New System.Drawing.Size(32, 20)
        Me.txt_manuell_5.TabIndex = 99
        '
        'lbl_manuell_4
        '
        Me.lbl_manuell_4.Location = New System.Drawing.Point(135, 83)
        Me.lbl_manuell_4.Name = "lbl_manuell_4"
        Me.lbl_manuell_4.Size = New System.Drawing.Size(105, 23)
        Me.lbl_manuell_4.TabIndex = 98
        Me.lbl_manuell_4.Text = "Anzahl elektrisch"
        '
        'txt_manuell_4
        '
        Me.txt_manuell_4.Location = New System.Drawing.Point(246, 83)
        Me.txt_manuell_4.Name = "txt_manuell_4"
        Me.txt_manuell_4.Size = New System.Drawing.Size(32, 20)
        Me.txt_manuell_4.TabIndex = 97
        '
        'lbl_manuell_3
        '
        Me.lbl_manuell_3.Location = New System.Drawing.Point(135, 56)
        Me.lbl_manuell_3.Name = "lbl_manuell_3"
        Me.lbl_manuell_3.Size = New System.Drawing.Size(105, 23)
        Me.lbl_manuell_3.TabIndex = 96
        Me.lbl_manuell_3.Text = "Anzahl elektrisch"
        '
        'txt_manuell_3
        '
        Me.txt_manuell_3.Location = New System.Drawing.Point(246, 56)
        Me.txt_manuell_3.Name = "txt_manuell_3"
        Me.txt_manuell_3.Size = New System.Drawing.Size(32, 20)
        Me.txt_manuell_3.TabIndex = 95
        '
        'lbl_manuell_2
        '
        Me.lbl_manuell_2.Location = New System.Drawing.Point(135, 29)
        Me.lbl_manuell_2.Name = "lbl_manuell_2"
        Me.lbl_manuell_2.Size = New System.Drawing.Size(105, 23)
        Me.lbl_manuell_2.TabIndex = 94
        Me.lbl_manuell_2.Text = "Anzahl manuell"
        '
        'txt_manuell_2
        '
        Me.txt_manuell_2.Location = New System.Drawing.Point(246, 29)
        Me.txt_manuell_2.Name = "txt_manuell_2"
        Me.txt_manuell_2.Size = New System.Drawing.Size(32, 20)
        Me.txt_manuell_2.TabIndex = 93
        '
        'tvManuell
        '
        Me.tvManuell.ImageIndex = 0
        Me.tvManuell.ImageList = Me.ImageList1
        Me.tvManuell.Location = New System.Drawing.Point(8, 29)
        Me.tvManuell.Name = "tvManuell"
        Me.tvManuell.SelectedImageIndex = 0
        Me.tvManuell.Size = New System.Drawing.Size(80, 130)
        Me.tvManuell.TabIndex = 91
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'lbl_manuell_1
        '
        Me.lbl_manuell_1.Location = New System.Drawing.Point(135, 2)
        Me.lbl_manuell_1.Name = "lbl_manuell_1"
        Me.lbl_manuell_1.Size = New System.Drawing.Size(105, 22)
        Me.lbl_manuell_1.TabIndex = 90
        Me.lbl_manuell_1.Text = "Anzahl"
        '
        'txt_manuell_1
        '
        Me.txt_manuell_1.Location = New System.Drawing.Point(246, 2)
        Me.txt_manuell_1.Name = "txt_manuell_1"
        Me.txt_manuell_1.Size = New System.Drawing.Size(32, 20)
        Me.txt_manuell_1.TabIndex = 89
        '
        'LblVentilatorreihenfolge
        '
        Me.LblVentilatorreihenfolge.Location = New System.Drawing.Point(8, 188)
        Me.LblVentilatorreihenfolge.Name = "LblVentilatorreihenfolge"
        Me.LblVentilatorreihenfolge.Size = New System.Drawing.Size(251, 27)
        Me.LblVentilatorreihenfolge.TabIndex = 47
        Me.LblVentilatorreihenfolge.Text = "LblVentilatorreihenfolge"
        '
        'LblVolumenstrom
        '
        Me.LblVolumenstrom.AutoSize = True
        Me.LblVolumenstrom.Location = New System.Drawing.Point(816, 7)
        Me.LblVolumenstrom.Name = "LblVolumenstrom"
        Me.LblVolumenstrom.Size = New System.Drawing.Size(70, 13)
        Me.LblVolumenstrom.TabIndex = 86
        Me.LblVolumenstrom.Text = "Gewünscht 20"
        '
        'grpEntl_Volume_input
        '
        Me.grpEntl_Volume_input.Controls.Add(Me.CmbVentilatorReihenfolge)
        Me.grpEntl_Volume_input.Controls.Add(Me.CmbEntlVolumeInputValue)
        Me.grpEntl_Volume_input.Location = New System.Drawing.Point(813, 46)
        Me.grpEntl_Volume_input.Name = "grpEntl_Volume_input"
        Me.grpEntl_Volume_input.Size = New System.Drawing.Size(204, 92)
        Me.grpEntl_Volume_input.TabIndex = 79
        Me.grpEntl_Volume_input.TabStop = False
        Me.grpEntl_Volume_input.Visible = False
        '
        'CmbVentilatorReihenfolge
        '
        Me.CmbVentilatorReihenfolge.FormattingEnabled = True
        Me.CmbVentilatorReihenfolge.Items.AddRange(New Object() {"Raum", "Branch"})
        Me.CmbVentilatorReihenfolge.Location = New System.Drawing.Point(9, 17)
        Me.CmbVentilatorReihenfolge.Name = "CmbVentilatorReihenfolge"
        Me.CmbVentilatorReihenfolge.Size = New System.Drawing.Size(144, 21)
        Me.CmbVentilatorReihenfolge.TabIndex = 86
        '
        'CmbEntlVolumeInputValue
        '
        Me.CmbEntlVolumeInputValue.FormattingEnabled = True
        Me.CmbEntlVolumeInputValue.Items.AddRange(New Object() {"Wohnzimmer", "Kueche", "WC", "Bad", "Dusche", "Diele", "Ankleide", "Abstellraum"})
        Me.CmbEntlVolumeInputValue.Location = New System.Drawing.Point(9, 46)
        Me.CmbEntlVolumeInputValue.Name = "CmbEntlVolumeInputValue"
        Me.CmbEntlVolumeInputValue.Size = New System.Drawing.Size(141, 21)
        Me.CmbEntlVolumeInputValue.TabIndex = 87
        '
        'grpEntl_Volume_account
        '
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_warmwasserbereitung)
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_aufzuege)
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_abstellraueme)
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_betreuungsbereich)
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_wohnungsbereich)
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_bewegungsflur)
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_kochnische)
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_badezimmer)
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_dusche)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlWarmwasserBereitung)
        Me.grpEntl_Volume_account.Controls.Add(Me.NumEntl_ankleide)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlTBereich)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlShower)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlLiving)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlMFlur)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlKitchen)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlBath)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlLGReihenfolge)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlAbstellraum)
        Me.grpEntl_Volume_account.Controls.Add(Me.CmbVentilatorGroesse)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlAufzug)
        Me.grpEntl_Volume_account.Controls.Add(Me.LblEntlWohnungsbereich)
        Me.grpEntl_Volume_account.Controls.Add(Me.CmbLueftergroesse)
        Me.grpEntl_Volume_account.Controls.Add(Me.LblVentilatorGroesse)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlAnkleide)
        Me.grpEntl_Volume_account.Controls.Add(Me.TxtLueftergroesseLLB)
        Me.grpEntl_Volume_account.Controls.Add(Me.lblEntlAufzugsbereich)
        Me.grpEntl_Volume_account.Controls.Add(Me.CkbZentraleVOV)
        Me.grpEntl_Volume_account.Controls.Add(Me.CkbVolumenstromManuelllll)
        Me.grpEntl_Volume_account.Location = New System.Drawing.Point(816, 293)
        Me.grpEntl_Volume_account.Name = "grpEntl_Volume_account"
        Me.grpEntl_Volume_account.Size = New System.Drawing.Size(232, 243)
        Me.grpEntl_Volume_account.TabIndex = 77
        Me.grpEntl_Volume_account.TabStop = False
        Me.grpEntl_Volume_account.Text = "Mindestvolumenstrom"
        Me.grpEntl_Volume_account.Visible = False
        '
        'NumEntl_warmwasserbereitung
        '
        Me.NumEntl_warmwasserbereitung.Location = New System.Drawing.Point(978, 154)
        Me.NumEntl_warmwasserbereitung.Name = "NumEntl_warmwasserbereitung"
        Me.NumEntl_warmwasserbereitung.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_warmwasserbereitung.TabIndex = 90
        '
        'NumEntl_aufzuege
        '
        Me.NumEntl_aufzuege.Location = New System.Drawing.Point(978, 45)
        Me.NumEntl_aufzuege.Name = "NumEntl_aufzuege"
        Me.NumEntl_aufzuege.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_aufzuege.TabIndex = 89
        '
        'NumEntl_abstellraueme
        '
        Me.NumEntl_abstellraueme.Location = New System.Drawing.Point(978, 209)
        Me.NumEntl_abstellraueme.Name = "NumEntl_abstellraueme"
        Me.NumEntl_abstellraueme.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_abstellraueme.TabIndex = 88
        '
        'NumEntl_betreuungsbereich
        '
        Me.NumEntl_betreuungsbereich.Location = New System.Drawing.Point(978, 72)
        Me.NumEntl_betreuungsbereich.Name = "NumEntl_betreuungsbereich"
        Me.NumEntl_betreuungsbereich.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_betreuungsbereich.TabIndex = 87
        '
        'NumEntl_wohnungsbereich
        '
        Me.NumEntl_wohnungsbereich.Location = New System.Drawing.Point(978, 17)
        Me.NumEntl_wohnungsbereich.Name = "NumEntl_wohnungsbereich"
        Me.NumEntl_wohnungsbereich.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_wohnungsbereich.TabIndex = 86
        '
        'NumEntl_bewegungsflur
        '
        Me.NumEntl_bewegungsflur.Location = New System.Drawing.Point(978, 126)
        Me.NumEntl_bewegungsflur.Name = "NumEntl_bewegungsflur"
        Me.NumEntl_bewegungsflur.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_bewegungsflur.TabIndex = 85
        '
        'NumEntl_kochnische
        '
        Me.NumEntl_kochnische.Location = New System.Drawing.Point(978, 99)
        Me.NumEntl_kochnische.Name = "NumEntl_kochnische"
        Me.NumEntl_kochnische.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_kochnische.TabIndex = 83
        '
        'NumEntl_badezimmer
        '
        Me.NumEntl_badezimmer.Location = New System.Drawing.Point(978, 636)
        Me.NumEntl_badezimmer.Name = "NumEntl_badezimmer"
        Me.NumEntl_badezimmer.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_badezimmer.TabIndex = 84
        '
        'NumEntl_dusche
        '
        Me.NumEntl_dusche.Location = New System.Drawing.Point(978, 263)
        Me.NumEntl_dusche.Name = "NumEntl_dusche"
        Me.NumEntl_dusche.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_dusche.TabIndex = 81
        '
        'lblEntlWarmwasserBereitung
        '
        Me.lblEntlWarmwasserBereitung.AutoSize = True
        Me.lblEntlWarmwasserBereitung.Location = New System.Drawing.Point(4, 183)
        Me.lblEntlWarmwasserBereitung.Name = "lblEntlWarmwasserBereitung"
        Me.lblEntlWarmwasserBereitung.Size = New System.Drawing.Size(129, 13)
        Me.lblEntlWarmwasserBereitung.TabIndex = 95
        Me.lblEntlWarmwasserBereitung.Text = "Warmwasserbereitung [l/s]"
        '
        'NumEntl_ankleide
        '
        Me.NumEntl_ankleide.Location = New System.Drawing.Point(978, 181)
        Me.NumEntl_ankleide.Name = "NumEntl_ankleide"
        Me.NumEntl_ankleide.Size = New System.Drawing.Size(61, 20)
        Me.NumEntl_ankleide.TabIndex = 82
        '
        'lblEntlTBereich
        '
        Me.lblEntlTBereich.AutoSize = True
        Me.lblEntlTBereich.Location = New System.Drawing.Point(4, 76)
        Me.lblEntlTBereich.Name = "lblEntlTBereich"
        Me.lblEntlTBereich.Size = New System.Drawing.Size(102, 13)
        Me.lblEntlTBereich.TabIndex = 96
        Me.lblEntlTBereich.Text = "Betreuungsbereich "
        '
        'lblEntlShower
        '
        Me.lblEntlShower.AutoSize = True
        Me.lblEntlShower.Location = New System.Drawing.Point(4, 261)
        Me.lblEntlShower.Name = "lblEntlShower"
        Me.lblEntlShower.Size = New System.Drawing.Size(41, 13)
        Me.lblEntlShower.TabIndex = 98
        Me.lblEntlShower.Text = "Dusche"
        '
        'lblEntlLiving
        '
        Me.lblEntlLiving.AutoSize = True
        Me.lblEntlLiving.Location = New System.Drawing.Point(4, 21)
        Me.lblEntlLiving.Name = "lblEntlLiving"
        Me.lblEntlLiving.Size = New System.Drawing.Size(105, 13)
        Me.lblEntlLiving.TabIndex = 99
        Me.lblEntlLiving.Text = "Wohnzimmer/Schlaf"
        '
        'lblEntlMFlur
        '
        Me.lblEntlMFlur.AutoSize = True
        Me.lblEntlMFlur.Location = New System.Drawing.Point(4, 129)
        Me.lblEntlMFlur.Name = "lblEntlMFlur"
        Me.lblEntlMFlur.Size = New System.Drawing.Size(96, 13)
        Me.lblEntlMFlur.TabIndex = 100
        Me.lblEntlMFlur.Text = "Bewegungsflur/Diele"
        '
        'lblEntlKitchen
        '
        Me.lblEntlKitchen.AutoSize = True
        Me.lblEntlKitchen.Location = New System.Drawing.Point(4, 102)
        Me.lblEntlKitchen.Name = "lblEntlKitchen"
        Me.lblEntlKitchen.Size = New System.Drawing.Size(61, 13)
        Me.lblEntlKitchen.TabIndex = 101
        Me.lblEntlKitchen.Text = "Kochnische"
        '
        'lblEntlBath
        '
        Me.lblEntlBath.AutoSize = True
        Me.lblEntlBath.Location = New System.Drawing.Point(4, 641)
        Me.lblEntlBath.Name = "lblEntlBath"
        Me.lblEntlBath.Size = New System.Drawing.Size(57, 13)
        Me.lblEntlBath.TabIndex = 102
        Me.lblEntlBath.Text = "Badezimmer"
        '
        'lblEntlLGReihenfolge
        '
        Me.lblEntlLGReihenfolge.AutoSize = True
        Me.lblEntlLGReihenfolge.Location = New System.Drawing.Point(4, 246)
        Me.lblEntlLGReihenfolge.Name = "lblEntlLGReihenfolge"
        Me.lblEntlLGReihenfolge.Size = New System.Drawing.Size(93, 13)
        Me.lblEntlLGReihenfolge.TabIndex = 103
        Me.lblEntlLGReihenfolge.Text = "Luftgeschwindigkeit"
        '
        'lblEntlAbstellraum
        '
        Me.lblEntlAbstellraum.AutoSize = True
        Me.lblEntlAbstellraum.Location = New System.Drawing.Point(4, 212)
        Me.lblEntlAbstellraum.Name = "lblEntlAbstellraum"
        Me.lblEntlAbstellraum.Size = New System.Drawing.Size(66, 13)
        Me.lblEntlAbstellraum.TabIndex = 104
        Me.lblEntlAbstellraum.Text = "Abstellraum "
        '
        'CmbVentilatorGroesse
        '
        Me.CmbVentilatorGroesse.FormattingEnabled = True
        Me.CmbVentilatorGroesse.Items.AddRange(New Object() {"Maximum", "Hoch", "Mittel", "Niedrig"})
        Me.CmbVentilatorGroesse.Location = New System.Drawing.Point(7, 290)
        Me.CmbVentilatorGroesse.Name = "CmbVentilatorGroesse"
        Me.CmbVentilatorGroesse.Size = New System.Drawing.Size(175, 21)
        Me.CmbVentilatorGroesse.TabIndex = 5
        '
        'lblEntlAufzug
        '
        Me.lblEntlAufzug.AutoSize = True
        Me.lblEntlAufzug.Location = New System.Drawing.Point(4, 46)
        Me.lblEntlAufzug.Name = "lblEntlAufzug"
        Me.lblEntlAufzug.Size = New System.Drawing.Size(43, 13)
        Me.lblEntlAufzug.TabIndex = 107
        Me.lblEntlAufzug.Text = "Aufzug "
        '
        'LblEntlWohnungsbereich
        '
        Me.LblEntlWohnungsbereich.AutoSize = True
        Me.LblEntlWohnungsbereich.Location = New System.Drawing.Point(4, 7)
        Me.LblEntlWohnungsbereich.Name = "LblEntlWohnungsbereich"
        Me.LblEntlWohnungsbereich.Size = New System.Drawing.Size(110, 13)
        Me.LblEntlWohnungsbereich.TabIndex = 108
        Me.LblEntlWohnungsbereich.Text = "Wohnungsbereich [l/s]"
        '
        'CmbLueftergroesse
        '
        Me.CmbLueftergroesse.FormattingEnabled = True
        Me.CmbLueftergroesse.Items.AddRange(New Object() {"Ventilator Größe", "Sommerbetrieb", "Winterbetrieb"})
        Me.CmbLueftergroesse.Location = New System.Drawing.Point(10, 353)
        Me.CmbLueftergroesse.Name = "CmbLueftergroesse"
        Me.CmbLueftergroesse.Size = New System.Drawing.Size(172, 21)
        Me.CmbLueftergroesse.TabIndex = 6
        Me.CmbLueftergroesse.Visible = False
        '
        'LblVentilatorGroesse
        '
        Me.LblVentilatorGroesse.AutoSize = True
        Me.LblVentilatorGroesse.Location = New System.Drawing.Point(8, 274)
        Me.LblVentilatorGroesse.Name = "LblVentilatorGroesse"
        Me.LblVentilatorGroesse.Size = New System.Drawing.Size(84, 13)
        Me.LblVentilatorGroesse.TabIndex = 8
        Me.LblVentilatorGroesse.Text = "Ventilatorgröße  "
        '
        'lblEntlAnkleide
        '
        Me.lblEntlAnkleide.AutoSize = True
        Me.lblEntlAnkleide.Location = New System.Drawing.Point(4, 170)
        Me.lblEntlAnkleide.Name = "lblEntlAnkleide"
        Me.lblEntlAnkleide.Size = New System.Drawing.Size(46, 13)
        Me.lblEntlAnkleide.TabIndex = 105
        Me.lblEntlAnkleide.Text = "Ankleide"
        '
        'TxtLueftergroesseLLB
        '
        Me.TxtLueftergroesseLLB.Location = New System.Drawing.Point(10, 244)
        Me.TxtLueftergroesseLLB.Name = "TxtLueftergroesseLLB"
        Me.TxtLueftergroesseLLB.Size = New System.Drawing.Size(76, 20)
        Me.TxtLueftergroesseLLB.TabIndex = 8
        '
        'lblEntlAufzugsbereich
        '
        Me.lblEntlAufzugsbereich.AutoSize = True
        Me.lblEntlAufzugsbereich.Location = New System.Drawing.Point(4, 32)
        Me.lblEntlAufzugsbereich.Name = "lblEntlAufzugsbereich"
        Me.lblEntlAufzugsbereich.Size = New System.Drawing.Size(130, 13)
        Me.lblEntlAufzugsbereich.TabIndex = 106
        Me.lblEntlAufzugsbereich.Text = "links Wohnungsbereich [l/s]"
        '
        'CkbZentraleVOV
        '
        Me.CkbZentraleVOV.AutoSize = True
        Me.CkbZentraleVOV.Location = New System.Drawing.Point(78, 216)
        Me.CkbZentraleVOV.Name = "CkbZentraleVOV"
        Me.CkbZentraleVOV.Size = New System.Drawing.Size(104, 17)
        Me.CkbZentraleVOV.TabIndex = 2
        Me.CkbZentraleVOV.Text = "Zentrale VOV "
        Me.CkbZentraleVOV.UseVisualStyleBackColor = True
        Me.CkbZentraleVOV.Visible = False
        '
        'CkbVolumenstromManuelllll
        '
        Me.CkbVolumenstromManuelllll.AutoSize = True
        Me.CkbVolumenstromManuelllll.Location = New System.Drawing.Point(7, 216)
        Me.CkbVolumenstromManuelllll.Name = "CkbVolumenstromManuelllll"
        Me.CkbVolumenstromManuelllll.Size = New System.Drawing.Size(70, 17)
        Me.CkbVolumenstromManuelllll.TabIndex = 3
        Me.CkbVolumenstromManuelllll.Text = "Manuell"
        Me.CkbVolumenstromManuelllll.UseVisualStyleBackColor = True
        '
        'RTXT_report
        '
        Me.RTXT_report.Location = New System.Drawing.Point(813, 477)
        Me.RTXT_report.Name = "RTXT_report"
        Me.RTXT_report.Size = New System.Drawing.Size(245, 80)
        Me.RTXT_report.TabIndex = 80
        Me.RTXT_report.Text = ""
        Me.RTXT_report.Visible = False
        '
        'grpEntl_Volume_root
        '
        Me.grpEntl_Volume_root.Controls.Add(Me.txtEntl_nodeID)
        Me.grpEntl_Volume_root.Controls.Add(Me.ChkBxEntlProbeDa)
        Me.grpEntl_Volume_root.Controls.Add(Me.CmbBox4_Volumenstroms)
        Me.grpEntl_Volume_root.Controls.Add(Me.txt_branch_entl_volume_input_value)
        Me.grpEntl_Volume_root.Controls.Add(Me.lblVolumenstrom2)
        Me.grpEntl_Volume_root.Controls.Add(Me.lblAnzahlLuefter)
        Me.grpEntl_Volume_root.Controls.Add(Me.CmbVentilatorenanzahl)
        Me.grpEntl_Volume_root.Location = New System.Drawing.Point(619, 595)
        Me.grpEntl_Volume_root.Name = "grpEntl_Volume_root"
        Me.grpEntl_Volume_root.Size = New System.Drawing.Size(39, 34)
        Me.grpEntl_Volume_root.TabIndex = 66
        Me.grpEntl_Volume_root.TabStop = False
        Me.grpEntl_Volume_root.Visible = False
        '
        'txtEntl_nodeID
        '
        Me.txtEntl_nodeID.Location = New System.Drawing.Point(103, 8)
        Me.txtEntl_nodeID.Name = "txtEntl_nodeID"
        Me.txtEntl_nodeID.Size = New System.Drawing.Size(55, 20)
        Me.txtEntl_nodeID.TabIndex = 88
        Me.txtEntl_nodeID.Text = "ID Abluft"
        Me.txtEntl_nodeID.Visible = False
        '
        'ChkBxEntlProbeDa
        '
        Me.ChkBxEntlProbeDa.Location = New System.Drawing.Point(232, 8)
        Me.ChkBxEntlProbeDa.Name = "ChkBxEntlProbeDa"
        Me.ChkBxEntlProbeDa.Size = New System.Drawing.Size(21, 23)
        Me.ChkBxEntlProbeDa.TabIndex = 87
        '
        'CmbBox4_Volumenstroms
        '
        Me.CmbBox4_Volumenstroms.FormattingEnabled = True
        Me.CmbBox4_Volumenstroms.Items.AddRange(New Object() {"manuell", "manuell 30[m³/h]", "manuell 50[m³/h]", "manuell 70[m³/h]", "manuell 90[m³/h]", "manuell 110[m³/h]"})
        Me.CmbBox4_Volumenstroms.Location = New System.Drawing.Point(103, 34)
        Me.CmbBox4_Volumenstroms.Name = "CmbBox4_Volumenstroms"
        Me.CmbBox4_Volumenstroms.Size = New System.Drawing.Size(130, 21)
        Me.CmbBox4_Volumenstroms.TabIndex = 88
        '
        'txt_branch_entl_volume_input_value
        '
        Me.txt_branch_entl_volume_input_value.Location = New System.Drawing.Point(185, 75)
        Me.txt_branch_entl_volume_input_value.Name = "txt_branch_entl_volume_input_value"
        Me.txt_branch_entl_volume_input_value.Size = New System.Drawing.Size(29, 20)
        Me.txt_branch_entl_volume_input_value.TabIndex = 89
        '
        'lblVolumenstrom2
        '
        Me.lblVolumenstrom2.AutoSize = True
        Me.lblVolumenstrom2.Location = New System.Drawing.Point(6, 7)
        Me.lblVolumenstrom2.Name = "lblVolumenstrom2"
        Me.lblVolumenstrom2.Size = New System.Drawing.Size(74, 13)
        Me.lblVolumenstrom2.TabIndex = 83
        Me.lblVolumenstrom2.Text = "Volumenstrom"
        '
        'lblAnzahlLuefter
        '
        Me.lblAnzahlLuefter.AutoSize = True
        Me.lblAnzahlLuefter.Location = New System.Drawing.Point(6, 37)
        Me.lblAnzahlLuefter.Name = "lblAnzahlLuefter"
        Me.lblAnzahlLuefter.Size = New System.Drawing.Size(85, 13)
        Me.lblAnzahlLuefter.TabIndex = 85
        Me.lblAnzahlLuefter.Text = "Anzahl Lüfter [Z]"
        '
        'CmbVentilatorenanzahl
        '
        Me.CmbVentilatorenanzahl.FormattingEnabled = True
        Me.CmbVentilatorenanzahl.Items.AddRange(New Object() {"1", "2", "3", "4", "std", "manuell"})
        Me.CmbVentilatorenanzahl.Location = New System.Drawing.Point(103, 75)
        Me.CmbVentilatorenanzahl.Name = "CmbVentilatorenanzahl"
        Me.CmbVentilatorenanzahl.Size = New System.Drawing.Size(79, 21)
        Me.CmbVentilatorenanzahl.TabIndex = 86
        '
        'TabPageTest
        '
        Me.TabPageTest.Controls.Add(Me.CmbEntlAbluftTest)
        Me.TabPageTest.Controls.Add(Me.lblEntlAbluftTest)
        Me.TabPageTest.Location = New System.Drawing.Point(4, 4)
        Me.TabPageTest.Name = "TabPageTest"
        Me.TabPageTest.Size = New System.Drawing.Size(113, 719)
        Me.TabPageTest.TabIndex = 5
        Me.TabPageTest.Text = "        Testseite        "
        Me.TabPageTest.UseVisualStyleBackColor = True
        '
        'CmbEntlAbluftTest
        '
        Me.CmbEntlAbluftTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbEntlAbluftTest.FormattingEnabled = True
        Me.CmbEntlAbluftTest.Items.AddRange(New Object() {"Vorlageauflegen(gering)", "Druckstellen vermeiden(maessig)", "Behaglichkeit und Geruchsintensitaet(hoch)"})
        Me.CmbEntlAbluftTest.Location = New System.Drawing.Point(857, 70)
        Me.CmbEntlAbluftTest.Name = "CmbEntlAbluftTest"
        Me.CmbEntlAbluftTest.Size = New System.Drawing.Size(201, 21)
        Me.CmbEntlAbluftTest.TabIndex = 88
        '
        'lblEntlAbluftTest
        '
        Me.lblEntlAbluftTest.AutoSize = True
        Me.lblEntlAbluftTest.Location = New System.Drawing.Point(854, 54)
        Me.lblEntlAbluftTest.Name = "lblEntlAbluftTest"
        Me.lblEntlAbluftTest.Size = New System.Drawing.Size(73, 13)
        Me.lblEntlAbluftTest.TabIndex = 87
        Me.lblEntlAbluftTest.Text = "Entlueftung für:"
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Location = New System.Drawing.Point(392, 2)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(7, 11)
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(7, 5)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(804, 608)
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = False
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Splitter2.Location = New System.Drawing.Point(1241, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.TableLayoutPanel1.SetRowSpan(Me.Splitter2, 3)
        Me.Splitter2.Size = New System.Drawing.Size(3, 775)
        Me.Splitter2.TabIndex = 4
        Me.Splitter2.TabStop = False
        '
        'EigSpaPlanmehr
        '
        Me.EigSpaPlanmehr.Name = "EigSpaPlanmehr"
        Me.EigSpaPlanmehr.Size = New System.Drawing.Size(255, 22)
        Me.EigSpaPlanmehr.Text = "Kopfleistendarstellung"
        '
        'SplitContainer1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.SplitContainer1, 2)
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Splitter1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ZeichenflächeSC)
        Me.SplitContainer1.Size = New System.Drawing.Size(1359, 764)
        Me.SplitContainer1.SplitterDistance = 310
        Me.SplitContainer1.TabIndex = 0
        '
        'ZeichenflächeSC
        '
        Me.ZeichenflächeSC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZeichenflächeSC.Location = New System.Drawing.Point(0, 0)
        Me.ZeichenflächeSC.Name = "ZeichenflächeSC"
        Me.ZeichenflächeSC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'ZeichenflächeSC.Panel1
        '
        Me.ZeichenflächeSC.Panel1.Controls.Add(Me.Zeichenfläche)
        '
        'ZeichenflächeSC.Panel2
        '
        Me.ZeichenflächeSC.Panel2.Controls.Add(Me.PanelProperties)
        Me.ZeichenflächeSC.Panel2.Controls.Add(Me.Splitter3)
        Me.ZeichenflächeSC.Panel2.Controls.Add(Me.PanelXML)
        Me.ZeichenflächeSC.Panel2MinSize = 40
        Me.ZeichenflächeSC.Size = New System.Drawing.Size(1045, 764)
        Me.ZeichenflächeSC.SplitterDistance = 40
        Me.ZeichenflächeSC.TabIndex = 4
        '
        'Zeichenfläche
        '
        Me.Zeichenfläche.AllowDrop = True
        Me.Zeichenfläche.AutoScroll = True
        Me.Zeichenfläche.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Zeichenfläche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Zeichenfläche.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Zeichenfläche.Controls.Add(Me.PictureBox3)
        Me.Zeichenfläche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Zeichenfläche.Location = New System.Drawing.Point(0, 0)
        Me.Zeichenfläche.Name = "Zeichenfläche"
        Me.Zeichenfläche.Size = New System.Drawing.Size(1045, 40)
        Me.Zeichenfläche.TabIndex = 0
        '
        'CmSPropertiesPanel
        '
        Me.CmSPropertiesPanel.BackColor = System.Drawing.Color.LightYellow
        Me.CmSPropertiesPanel.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CmSPropertiesPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem6})
        Me.CmSPropertiesPanel.Name = "CmSPropertiesPanel"
        Me.CmSPropertiesPanel.Size = New System.Drawing.Size(173, 26)
        '
        'MenuItem6
        '
        Me.MenuItem6.Name = "MenuItem6"
        Me.MenuItem6.Size = New System.Drawing.Size(172, 22)
        Me.MenuItem6.Text = "Node-Daten"
        '
        'PanelProperties
        '
        Me.PanelProperties.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelProperties.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelProperties.BackgroundImageLayout = ImageLayout.Stretch
        Me.PanelProperties.Controls.Add(Me.LBLPropertiesTitle)
        Me.PanelProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelProperties.Location = New System.Drawing.Point(0, 0)
        Me.PanelProperties.Name = "PanelProperties"
        Me.PanelProperties.Size = New System.Drawing.Size(314, 720)
        Me.PanelProperties.TabIndex = 1
        '
        'LBLPropertiesTitle
        '
        Me.LBLPropertiesTitle.AutoSize = True
        Me.LBLPropertiesTitle.Location = New System.Drawing.Point(3, 1)
        Me.LBLPropertiesTitle.Name = "LBLPropertiesTitle"
        Me.LBLPropertiesTitle.Size = New System.Drawing.Size(122, 13)
        Me.LBLPropertiesTitle.TabIndex = 0
        Me.LBLPropertiesTitle.Text = "Komponenten-Start/Ende"
        '
        'Splitter1
        '
        Me.Splitter1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Splitter1.Location = New System.Drawing.Point(302, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(8, 764)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'PanelXML
        '
        Me.PanelXML.Controls.Add(Me.XMLFenster)
        Me.PanelXML.Controls.Add(Me.LBLXMLTitel)
        Me.PanelXML.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelXML.Location = New System.Drawing.Point(848, 0)
        Me.PanelXML.Name = "PanelXML"
        Me.PanelXML.Size = New System.Drawing.Size(197, 720)
        Me.PanelXML.TabIndex = 2
        '
        'XMLFenster
        '
        Me.XMLFenster.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XMLFenster.Location = New System.Drawing.Point(4, 21)
        Me.XMLFenster.Multiline = True
        Me.XMLFenster.Name = "XMLFenster"
        Me.XMLFenster.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.XMLFenster.Size = New System.Drawing.Size(191, 700)
        Me.XMLFenster.TabIndex = 1
        Me.XMLFenster.WordWrap = False
        '
        'LBLXMLTitel
        '
        Me.LBLXMLTitel.AutoSize = True
        Me.LBLXMLTitel.Location = New System.Drawing.Point(3, 5)
        Me.LBLXMLTitel.Name = "LBLXMLTitel"
        Me.LBLXMLTitel.Size = New System.Drawing.Size(56, 13)
        Me.LBLXMLTitel.TabIndex = 0
        Me.LBLXMLTitel.Text = "XML-Draw"
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Splitter3.Location = New System.Drawing.Point(843, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(5, 860)
        Me.Splitter3.TabIndex = 2
        Me.Splitter3.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 323.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Splitter2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1365, 800)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'Panel2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Controls.Add(Me.Menüleiste)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1365, 24)
        Me.Panel2.TabIndex = 8
        '
        'BtnOpenPdf
        '
        Me.BtnOpenPdf.Location = New System.Drawing.Point(-5, -62)
        Me.BtnOpenPdf.Name = "BtnOpenPdf"
        Me.BtnOpenPdf.Size = New System.Drawing.Size(39, 23)
        Me.BtnOpenPdf.TabIndex = 95
        Me.BtnOpenPdf.Text = "pdf"
        Me.BtnOpenPdf.UseVisualStyleBackColor = True
        Me.BtnOpenPdf.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(-29, -93)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 13)
        Me.Label29.TabIndex = 118
        Me.Label29.Text = "Varianteart:"
        '
        'LblAttributesA
        '
        Me.LblAttributesA.AutoSize = True
        Me.LblAttributesA.Location = New System.Drawing.Point(-64, -401)
        Me.LblAttributesA.Name = "LblAttributesA"
        Me.LblAttributesA.Size = New System.Drawing.Size(58, 13)
        Me.LblAttributesA.TabIndex = 103
        Me.LblAttributesA.Text = "zu Attributen"
        '
        'CmbzuAttributsValue2A
        '
        Me.CmbzuAttributsValue2A.FormattingEnabled = True
        Me.CmbzuAttributsValue2A.Items.AddRange(New Object() {"NAV", "Vollschachtung", "Überströmung", "Überströmung im Raum", "anliegenderSchacht_EG", "Transfer unter der Tür", "einzelne Transfergrills in der Wand"})
        Me.CmbzuAttributsValue2A.Location = New System.Drawing.Point(-125, -387)
        Me.CmbzuAttributsValue2A.Name = "CmbzuAttributsValue2A"
        Me.CmbzuAttributsValue2A.Size = New System.Drawing.Size(120, 21)
        Me.CmbzuAttributsValue2A.TabIndex = 104
        '
        'RadioButtonKreuzVolumenstromhaken
        '
        Me.RadioButtonKreuzVolumenstromhaken.Location = New System.Drawing.Point(-369, -399)
        Me.RadioButtonKreuzVolumenstromhaken.Name = "RadioButtonKreuzVolumenstromhaken"
        Me.RadioButtonKreuzVolumenstromhaken.Size = New System.Drawing.Size(77, 45)
        Me.RadioButtonKreuzVolumenstromhaken.TabIndex = 107
        Me.RadioButtonKreuzVolumenstromhaken.Text = "Kreuz und Volumenstromhaken"
        Me.RadioButtonKreuzVolumenstromhaken.UseVisualStyleBackColor = True
        '
        'RadioButtonVolumenstromhaken
        '
        Me.RadioButtonVolumenstromhaken.Location = New System.Drawing.Point(-200, -399)
        Me.RadioButtonVolumenstromhaken.Name = "RadioButtonVolumenstromhaken"
        Me.RadioButtonVolumenstromhaken.Size = New System.Drawing.Size(64, 39)
        Me.RadioButtonVolumenstromhaken.TabIndex = 106
        Me.RadioButtonVolumenstromhaken.Text = "Volumenstromhaken"
        Me.RadioButtonVolumenstromhaken.UseVisualStyleBackColor = True
        '
        'RadioButtonVolumenstromKreuz
        '
        Me.RadioButtonVolumenstromKreuz.Location = New System.Drawing.Point(-280, -399)
        Me.RadioButtonVolumenstromKreuz.Name = "RadioButtonVolumenstromKreuz"
        Me.RadioButtonVolumenstromKreuz.Size = New System.Drawing.Size(75, 39)
        Me.RadioButtonVolumenstromKreuz.TabIndex = 105
        Me.RadioButtonVolumenstromKreuz.Text = "Kreuz mit Volumenstrom"
        Me.RadioButtonVolumenstromKreuz.UseVisualStyleBackColor = True
        '
        'lblRiGegeben
        '
        Me.lblRiGegeben.AutoSize = True
        Me.lblRiGegeben.Location = New System.Drawing.Point(-369, -412)
        Me.lblRiGegeben.Name = "lblRiGegeben"
        Me.lblRiGegeben.Size = New System.Drawing.Size(66, 13)
        Me.lblRiGegeben.TabIndex = 122
        Me.lblRiGegeben.Text = "Pläne fertig: "
        '
        'lbl_Rauchmelder
        '
        Me.lbl_Rauchmelder.Location = New System.Drawing.Point(-573, -230)
        Me.lbl_Rauchmelder.Name = "lbl_Rauchmelder"
        Me.lbl_Rauchmelder.Size = New System.Drawing.Size(162, 57)
        Me.lbl_Rauchmelder.TabIndex = 117
        Me.lbl_Rauchmelder.Text = "Rauchmelder Bauseits ?"
        '
        'CmbRauchmelder
        '
        Me.CmbRauchmelder.FormattingEnabled = True
        Me.CmbRauchmelder.Items.AddRange(New Object() {"ja", "nein"})
        Me.CmbRauchmelder.Location = New System.Drawing.Point(-573, -205)
        Me.CmbRauchmelder.Name = "CmbRauchmelder"
        Me.CmbRauchmelder.Size = New System.Drawing.Size(162, 21)
        Me.CmbRauchmelder.TabIndex = 116
        '
        'TxtEnteLuftungPasstNichtLLB
        '
        Me.TxtEnteLuftungPasstNichtLLB.Location = New System.Drawing.Point(-573, -314)
        Me.TxtEnteLuftungPasstNichtLLB.Multiline = True
        Me.TxtEnteLuftungPasstNichtLLB.Name = "TxtEnteLuftungPasstNichtLLB"
        Me.TxtEnteLuftungPasstNichtLLB.Size = New System.Drawing.Size(449, 77)
        Me.TxtEnteLuftungPasstNichtLLB.TabIndex = 114
        '
        'LblAttributE
        '
        Me.LblAttributE.Location = New System.Drawing.Point(-573, -333)
        Me.LblAttributE.Name = "LblAttributE"
        Me.LblAttributE.Size = New System.Drawing.Size(200, 17)
        Me.LblAttributE.TabIndex = 111
        Me.LblAttributE.Text = "zu Attribute"
        '
        'CmbzuAttributeValueE
        '
        Me.CmbzuAttributeValueE.FormattingEnabled = True
        Me.CmbzuAttributeValueE.Items.AddRange(New Object() {"TLF"})
        Me.CmbzuAttributeValueE.Location = New System.Drawing.Point(-573, -317)
        Me.CmbzuAttributeValueE.Name = "CmbzuAttributeValueE"
        Me.CmbzuAttributeValueE.Size = New System.Drawing.Size(225, 21)
        Me.CmbzuAttributeValueE.TabIndex = 112
        '
        'LblEnteLuftungPasstNicht
        '
        Me.LblEnteLuftungPasstNicht.Location = New System.Drawing.Point(-208, -374)
        Me.LblEnteLuftungPasstNicht.Name = "LblEnteLuftungPasstNicht"
        Me.LblEnteLuftungPasstNicht.Size = New System.Drawing.Size(60, 23)
        Me.LblEnteLuftungPasstNicht.TabIndex = 109
        Me.LblEnteLuftungPasstNicht.Text = "Ente Luftung passt nicht zur Wohnung"
        '
        'OFDLogoZeichnung
        '
        Me.OFDLogoZeichnung.FileName = "OpenFileDialog1"
        '
        'TicketA1ToolStripMenuItem
        '
        Me.TicketA1ToolStripMenuItem.Name = "TicketA1ToolStripMenuItem"
        Me.TicketA1ToolStripMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.TicketA1ToolStripMenuItem.Text = "Ticket A1"
        '
        'EigenesXMLAufzeichnungToolStripMenuItem
        '
        Me.EigenesXMLAufzeichnungToolStripMenuItem.Name = "EigenesXMLAufzeichnungToolStripMenuItem"
        Me.EigenesXMLAufzeichnungToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.EigenesXMLAufzeichnungToolStripMenuItem.Text = "Eigenes XML Aufzeichnung"
        '
        'FrmAnzeige
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1365, 800)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.LblEnteLuftungPasstNicht)
        Me.Controls.Add(Me.LblAttributE)
        Me.Controls.Add(Me.TxtEnteLuftungPasstNichtLLB)
        Me.Controls.Add(Me.CmbzuAttributeValueE)
        Me.Controls.Add(Me.lbl_Rauchmelder)
        Me.Controls.Add(Me.CmbRauchmelder)
        Me.Controls.Add(Me.lblRiGegeben)
        Me.Controls.Add(Me.RadioButtonVolumenstromKreuz)
        Me.Controls.Add(Me.BtnOpenPdf)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.LblAttributesA)
        Me.Controls.Add(Me.CmbzuAttributsValue2A)
        Me.Controls.Add(Me.RadioButtonKreuzVolumenstromhaken)
        Me.Controls.Add(Me.RadioButtonVolumenstromhaken)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Menüleiste)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "FrmAnzeige"
        Me.Text = "Oblevo Leittechnik"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Anlagen.ResumeLayout(False)
        Me.Anlagen.PerformLayout()
        Me.PanelAbzweig.ResumeLayout(False)
        Me.PanelAbzweig.PerformLayout()
        Me.PanRoot.ResumeLayout(False)
        Me.PanRoot.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Menüleiste.ResumeLayout(False)
        Me.Menüleiste.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.Panel2.PerformLayout()
        Me.SplitContainer4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Anschlussbereich.ResumeLayout(False)
        Me.Standproduktumgebung.ResumeLayout(False)
        Me.Standproduktumgebung.PerformLayout()
        Me.Raumbezeichnung.ResumeLayout(False)
        Me.Raumbezeichnung.PerformLayout()
        Me.Volumenstrom.ResumeLayout(False)
        Me.Volumenstrom.PerformLayout()
        CType(Me.NumVolstrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEntl_Volume_action.ResumeLayout(False)
        Me.grpEntl_Volume_action.PerformLayout()
        Me.grpEntl_Volume_input.ResumeLayout(False)
        Me.grpEntl_Volume_account.ResumeLayout(False)
        Me.grpEntl_Volume_account.PerformLayout()
        CType(Me.NumEntl_warmwasserbereitung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumEntl_aufzuege, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumEntl_abstellraueme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumEntl_betreuungsbereich, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumEntl_wohnungsbereich, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumEntl_bewegungsflur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumEntl_kochnische, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumEntl_badezimmer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumEntl_dusche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumEntl_ankleide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEntl_Volume_root.ResumeLayout(False)
        Me.grpEntl_Volume_root.PerformLayout()
        Me.TabPageTest.ResumeLayout(False)
        Me.TabPageTest.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ZeichenflächeSC.Panel1.ResumeLayout(False)
        Me.ZeichenflächeSC.Panel2.ResumeLayout(False)
        CType(Me.ZeichenflächeSC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ZeichenflächeSC.ResumeLayout(False)
        Me.Zeichenfläche.ResumeLayout(False)
        Me.CmSPropertiesPanel.ResumeLayout(False)
        Me.PanelProperties.ResumeLayout(False)
        Me.PanelProperties.PerformLayout()
        Me.PanelXML.ResumeLayout(False)
        Me.PanelXML.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TslAdresseAktuelleSeite As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TslLblProzent As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TslCmbZoom As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Anlagen As System.Windows.Forms.TabPage
    Friend WithEvents Anschlussbereich As System.Windows.Forms.TabPage
    Friend WithEvents Standproduktumgebung As System.Windows.Forms.TabPage
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Raumbezeichnung As System.Windows.Forms.TabPage
    Friend WithEvents Volumenstrom As System.Windows.Forms.TabPage
    Friend WithEvents LblProbeDa As System.Windows.Forms.Label
    Friend WithEvents LblAnmerkungL As System.Windows.Forms.Label
    Friend WithEvents TxtAnmerkungLLB As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtKowapreisPreisKowapreis As System.Windows.Forms.TextBox
    Friend WithEvents LblMontage As System.Windows.Forms.Label
    Friend WithEvents CmbMontageLuefter As System.Windows.Forms.ComboBox
    Friend WithEvents LblVerschaltung As System.Windows.Forms.Label
    Friend WithEvents TxtVerschaltung As System.Windows.Forms.TextBox
    Friend WithEvents LblEntstoerung As System.Windows.Forms.Label
    Friend WithEvents TxtEntstoerung As System.Windows.Forms.TextBox
    Friend WithEvents ChkKontrolle As System.Windows.Forms.CheckBox
    Friend WithEvents PanelAbzweig As System.Windows.Forms.Panel
    Friend WithEvents lblRoot As System.Windows.Forms.Label
    Friend WithEvents lblNAV As System.Windows.Forms.Label
    Friend WithEvents lblEingabe As System.Windows.Forms.Label
    Friend WithEvents lblFarb As System.Windows.Forms.Label
    Friend WithEvents PanRoot As System.Windows.Forms.Panel
    Friend WithEvents TxtEinspeisung As System.Windows.Forms.TextBox
    Friend WithEvents lblEinspeisung As System.Windows.Forms.Label
    Friend WithEvents TxtPlatzfamilie As System.Windows.Forms.TextBox
    Friend WithEvents lblPlatzfamilie As System.Windows.Forms.Label
    Friend WithEvents btnAnmerkung As System.Windows.Forms.Button
    Friend WithEvents TxtAnmerkungsfeldLLB As System.Windows.Forms.RichTextBox
    Friend WithEvents lblAnmerkung As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents BtnAbfrageEntlueftungsart As System.Windows.Forms.Button
    Friend WithEvents BtnTXTAttribute As System.Windows.Forms.Button
    Friend WithEvents BtnLL As System.Windows.Forms.Button
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Menüleiste As System.Windows.Forms.MenuStrip
    Friend WithEvents Datei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Neu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Offnen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Speichern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernAls As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MRückgängig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MWiederholen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Extras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Hilfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RövditxtBearbeitungshilfeAufrufen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Info As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents Baustein As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BtnBausteinKanal As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents BtnBausteinContainer As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents BtnBausteinSchacht As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents EndMarker As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents BtnRohrEnde As System.Windows.Forms.ToolStripButton
    Friend WithEvents TslBtnInspektionsAnschluss As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip3 As System.Windows.Forms.StatusStrip
    Friend WithEvents TslLblGesprengt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TslBtnVoll As System.Windows.Forms.ToolStripButton
    Friend WithEvents TslBtnPrinzip As System.Windows.Forms.ToolStripButton
    Friend WithEvents TslBtnVerschlauft As System.Windows.Forms.ToolStripButton
    Friend WithEvents TslBtnMit_Naf As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents CkGesprengtesRoot As System.Windows.Forms.CheckBox
    Friend WithEvents LblNaVwahlLLB As System.Windows.Forms.Label
    Friend WithEvents ChkKontrollhaken As System.Windows.Forms.CheckBox
    Friend WithEvents CbFarbigedarstellung As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblRootLegende As System.Windows.Forms.Label
    Friend WithEvents TslBtnInputValue As System.Windows.Forms.ToolStripButton
    Friend WithEvents TslBtnInputAccount As System.Windows.Forms.ToolStripButton
    Friend WithEvents TslBtnInputManually As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TslTxtEmpfohlenerVolumenstrom As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TslLblSeitenzahl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TslTxtSeitenzahl As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TslDropdownBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TslBtnZurück As System.Windows.Forms.ToolStripButton
    Friend WithEvents TslBtnVorwärts As System.Windows.Forms.ToolStripButton
    Friend WithEvents DsAnsichtenverlauf As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents NodeBothJoint As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAbluftgeraete As System.Windows.Forms.ComboBox
    Friend WithEvents CkbAufzugstuer As System.Windows.Forms.CheckBox
    Friend WithEvents CkbLuftleitung As System.Windows.Forms.CheckBox
    Friend WithEvents LblVolumenstromabluft As System.Windows.Forms.Label
    Friend WithEvents CmbNachstromfenster As System.Windows.Forms.ComboBox
    Friend WithEvents LblLuftleitungAUL As System.Windows.Forms.Label
    Friend WithEvents LblNachstromfensterLLB As System.Windows.Forms.Label
    Friend WithEvents TxtLuftleitungAULLLB As System.Windows.Forms.TextBox
    Friend WithEvents LblMittelfeinstaub As System.Windows.Forms.Label
    Friend WithEvents CmbReinigungspflicht As System.Windows.Forms.ComboBox
    Friend WithEvents LblReinigungspflicht As System.Windows.Forms.Label
    Friend WithEvents CmbMittelfeinstaub As System.Windows.Forms.ComboBox
    Friend WithEvents LblFettfang As System.Windows.Forms.Label
    Friend WithEvents CmbFettfang As System.Windows.Forms.ComboBox
    Friend WithEvents CmbGrobfeinstaub As System.Windows.Forms.ComboBox
    Friend WithEvents TxtStandproduktumgebungLLB As System.Windows.Forms.TextBox
    Friend WithEvents lblGrobfeinstaub As System.Windows.Forms.Label
    Friend WithEvents CmbRauchabsaugung As System.Windows.Forms.ComboBox
    Friend WithEvents LblStandproduktumgebungLLB As System.Windows.Forms.Label
    Friend WithEvents LblRauchabsaugung As System.Windows.Forms.Label
    Friend WithEvents LblMehrfachbelegungLLB As System.Windows.Forms.Label
    Friend WithEvents CmbMehrfachbelegung As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEntlleut As System.Windows.Forms.ComboBox
    Friend WithEvents LbEntlf As System.Windows.Forms.Label
    Friend WithEvents CmbBoxRaumbez As System.Windows.Forms.ComboBox
    Friend WithEvents RaumbezeichnungLLB As System.Windows.Forms.Label
    Friend WithEvents NumVolstrom As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbEntl_Volume_monom As System.Windows.Forms.Label
    Friend WithEvents grpEntl_Volume_action As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_manuell_5 As System.Windows.Forms.Label
    Friend WithEvents txt_manuell_5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_manuell_4 As System.Windows.Forms.Label
    Friend WithEvents txt_manuell_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_manuell_3 As System.Windows.Forms.Label
    Friend WithEvents txt_manuell_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_manuell_2 As System.Windows.Forms.Label
    Friend WithEvents txt_manuell_2 As System.Windows.Forms.TextBox
    Friend WithEvents tvManuell As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lbl_manuell_1 As System.Windows.Forms.Label
    Friend WithEvents txt_manuell_1 As System.Windows.Forms.TextBox
    Friend WithEvents LblVentilatorreihenfolge As System.Windows.Forms.Label
    Friend WithEvents LblVolumenstrom As System.Windows.Forms.Label
    Friend WithEvents grpEntl_Volume_input As System.Windows.Forms.GroupBox
    Friend WithEvents CmbVentilatorReihenfolge As System.Windows.Forms.ComboBox
    Friend WithEvents CmbEntlVolumeInputValue As System.Windows.Forms.ComboBox
    Friend WithEvents grpEntl_Volume_account As System.Windows.Forms.GroupBox
    Friend WithEvents NumEntl_warmwasserbereitung As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumEntl_aufzuege As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumEntl_abstellraueme As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumEntl_betreuungsbereich As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumEntl_wohnungsbereich As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumEntl_bewegungsflur As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumEntl_kochnische As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumEntl_badezimmer As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumEntl_dusche As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblEntlWarmwasserBereitung As System.Windows.Forms.Label
    Friend WithEvents NumEntl_ankleide As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblEntlTBereich As System.Windows.Forms.Label
    Friend WithEvents lblEntlShower As System.Windows.Forms.Label
    Friend WithEvents lblEntlLiving As System.Windows.Forms.Label
    Friend WithEvents lblEntlMFlur As System.Windows.Forms.Label
    Friend WithEvents lblEntlKitchen As System.Windows.Forms.Label
    Friend WithEvents lblEntlBath As System.Windows.Forms.Label
    Friend WithEvents lblEntlLGReihenfolge As System.Windows.Forms.Label
    Friend WithEvents lblEntlAbstellraum As System.Windows.Forms.Label
    Friend WithEvents CmbVentilatorGroesse As System.Windows.Forms.ComboBox
    Friend WithEvents lblEntlAufzug As System.Windows.Forms.Label
    Friend WithEvents LblEntlWohnungsbereich As System.Windows.Forms.Label
    Friend WithEvents CmbLueftergroesse As System.Windows.Forms.ComboBox
    Friend WithEvents LblVentilatorGroesse As System.Windows.Forms.Label
    Friend WithEvents lblEntlAnkleide As System.Windows.Forms.Label
    Friend WithEvents TxtLueftergroesseLLB As System.Windows.Forms.TextBox
    Friend WithEvents lblEntlAufzugsbereich As System.Windows.Forms.Label
    Friend WithEvents CkbZentraleVOV As System.Windows.Forms.CheckBox
    Friend WithEvents CkbVolumenstromManuelllll As System.Windows.Forms.CheckBox
    Friend WithEvents RTXT_report As System.Windows.Forms.RichTextBox
    Friend WithEvents grpEntl_Volume_root As System.Windows.Forms.GroupBox
    Friend WithEvents txtEntl_nodeID As System.Windows.Forms.TextBox
    Friend WithEvents ChkBxEntlProbeDa As System.Windows.Forms.CheckBox
    Friend WithEvents CmbBox4_Volumenstroms As System.Windows.Forms.ComboBox
    Friend WithEvents txt_branch_entl_volume_input_value As System.Windows.Forms.TextBox
    Friend WithEvents lblVolumenstrom2 As System.Windows.Forms.Label
    Friend WithEvents lblAnzahlLuefter As System.Windows.Forms.Label
    Friend WithEvents CmbVentilatorenanzahl As System.Windows.Forms.ComboBox
    Friend WithEvents TabPageTest As System.Windows.Forms.TabPage
    Friend WithEvents CmbEntlAbluftTest As System.Windows.Forms.ComboBox
    Friend WithEvents lblEntlAbluftTest As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents EigSpaPlanmehr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ZeichenflächeSC As System.Windows.Forms.SplitContainer
    Friend WithEvents Zeichenfläche As System.Windows.Forms.Panel
    Friend WithEvents CmSPropertiesPanel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelProperties As System.Windows.Forms.Panel
    Friend WithEvents LBLPropertiesTitle As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PanelXML As System.Windows.Forms.Panel
    Friend WithEvents XMLFenster As System.Windows.Forms.TextBox
    Friend WithEvents LBLXMLTitel As System.Windows.Forms.Label
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents BtnOpenPdf As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents LblAttributesA As System.Windows.Forms.Label
    Friend WithEvents CmbzuAttributsValue2A As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButtonKreuzVolumenstromhaken As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonVolumenstromhaken As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonVolumenstromKreuz As System.Windows.Forms.RadioButton
    Friend WithEvents lblRiGegeben As System.Windows.Forms.Label
    Friend WithEvents lbl_Rauchmelder As System.Windows.Forms.Label
    Friend WithEvents CmbRauchmelder As System.Windows.Forms.ComboBox
    Friend WithEvents TxtEnteLuftungPasstNichtLLB As System.Windows.Forms.TextBox
    Friend WithEvents LblAttributE As System.Windows.Forms.Label
    Friend WithEvents CmbzuAttributeValueE As System.Windows.Forms.ComboBox
    Friend WithEvents LblEnteLuftungPasstNicht As System.Windows.Forms.Label
    Friend WithEvents OFDLogoZeichnung As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TicketA1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EigenesXMLAufzeichnungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
