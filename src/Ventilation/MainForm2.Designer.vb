' The order form's designer piece: the controls that its code declares and reaches through its
' getters (Holders/Cad.vb), in a plain layout, with its handlers wired as the code implies.
Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub
    Friend WithEvents LblBauform As System.Windows.Forms.Label
    Friend WithEvents LblStellung As System.Windows.Forms.Label
    Friend WithEvents LblDreh As System.Windows.Forms.Label
    Friend WithEvents LblFlanschSS As System.Windows.Forms.Label
    Friend WithEvents LblFlanschDS As System.Windows.Forms.Label
    Friend WithEvents LblAuftrag As System.Windows.Forms.Label
    Friend WithEvents LblAngebot As System.Windows.Forms.Label
    Friend WithEvents LblJahr As System.Windows.Forms.Label
    Friend WithEvents LblKommentar As System.Windows.Forms.Label
    Friend WithEvents LblHilfe As System.Windows.Forms.Label
    Friend WithEvents TxtBauform As System.Windows.Forms.Label
    Friend WithEvents CboStellung As System.Windows.Forms.ComboBox
    Friend WithEvents CboDreh As System.Windows.Forms.ComboBox
    Friend WithEvents CboFlanschSS As System.Windows.Forms.ComboBox
    Friend WithEvents CboFlanschDS As System.Windows.Forms.ComboBox
    Friend WithEvents CboAnsaugkasten As System.Windows.Forms.ComboBox
    Friend WithEvents CboZubehoer As System.Windows.Forms.ComboBox
    Friend WithEvents TxtAuftrag As System.Windows.Forms.TextBox
    Friend WithEvents TxtAngebot As System.Windows.Forms.TextBox
    Friend WithEvents TxtPosition As System.Windows.Forms.TextBox
    Friend WithEvents TxtJahr As System.Windows.Forms.TextBox
    Friend WithEvents TxtKommentar As System.Windows.Forms.TextBox
    Friend WithEvents TxtKommentar1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtKommentar2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtWTauscher As System.Windows.Forms.TextBox
    Friend WithEvents TxtIso As System.Windows.Forms.TextBox
    Friend WithEvents TxtStatus As System.Windows.Forms.TextBox
    Friend WithEvents ChkSchwing As System.Windows.Forms.CheckBox
    Friend WithEvents ChkGrundrahmen As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHaube As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInEx As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIso As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRechts As System.Windows.Forms.CheckBox
    Friend WithEvents ChkLinks As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKanalbogen As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOption As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMail As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Label4 = New System.Windows.Forms.Label()
        EnableCheck = New System.Windows.Forms.CheckBox()
        LblBauform = New System.Windows.Forms.Label()
        LblStellung = New System.Windows.Forms.Label()
        LblDreh = New System.Windows.Forms.Label()
        LblFlanschSS = New System.Windows.Forms.Label()
        LblFlanschDS = New System.Windows.Forms.Label()
        LblAuftrag = New System.Windows.Forms.Label()
        LblAngebot = New System.Windows.Forms.Label()
        LblJahr = New System.Windows.Forms.Label()
        LblKommentar = New System.Windows.Forms.Label()
        LblHilfe = New System.Windows.Forms.Label()
        TxtBauform = New System.Windows.Forms.Label()
        CboStellung = New System.Windows.Forms.ComboBox()
        CboDreh = New System.Windows.Forms.ComboBox()
        CboFlanschSS = New System.Windows.Forms.ComboBox()
        CboFlanschDS = New System.Windows.Forms.ComboBox()
        CboAnsaugkasten = New System.Windows.Forms.ComboBox()
        CboZubehoer = New System.Windows.Forms.ComboBox()
        TxtAuftrag = New System.Windows.Forms.TextBox()
        TxtAngebot = New System.Windows.Forms.TextBox()
        TxtPosition = New System.Windows.Forms.TextBox()
        TxtJahr = New System.Windows.Forms.TextBox()
        TxtKommentar = New System.Windows.Forms.TextBox()
        TxtKommentar1 = New System.Windows.Forms.TextBox()
        TxtKommentar2 = New System.Windows.Forms.TextBox()
        TxtWTauscher = New System.Windows.Forms.TextBox()
        TxtIso = New System.Windows.Forms.TextBox()
        TxtStatus = New System.Windows.Forms.TextBox()
        ChkSchwing = New System.Windows.Forms.CheckBox()
        ChkGrundrahmen = New System.Windows.Forms.CheckBox()
        ChkHaube = New System.Windows.Forms.CheckBox()
        ChkInEx = New System.Windows.Forms.CheckBox()
        ChkIso = New System.Windows.Forms.CheckBox()
        ChkRechts = New System.Windows.Forms.CheckBox()
        ChkLinks = New System.Windows.Forms.CheckBox()
        ChkKanalbogen = New System.Windows.Forms.CheckBox()
        ChkOption = New System.Windows.Forms.CheckBox()
        ChkMail = New System.Windows.Forms.CheckBox()
        BtnOK = New System.Windows.Forms.Button()
        BtnClose = New System.Windows.Forms.Button()
        BtnCancel = New System.Windows.Forms.Button()
        SuspendLayout()
        LblBauform.Location = New System.Drawing.Point(12, 15)
        LblBauform.Size = New System.Drawing.Size(150, 18)
        TxtBauform.Location = New System.Drawing.Point(170, 12)
        TxtBauform.Size = New System.Drawing.Size(180, 21)
        LblDreh.Location = New System.Drawing.Point(12, 43)
        LblDreh.Size = New System.Drawing.Size(150, 18)
        CboDreh.Location = New System.Drawing.Point(170, 40)
        CboDreh.Size = New System.Drawing.Size(180, 21)
        LblStellung.Location = New System.Drawing.Point(12, 71)
        LblStellung.Size = New System.Drawing.Size(150, 18)
        CboStellung.Location = New System.Drawing.Point(170, 68)
        CboStellung.Size = New System.Drawing.Size(180, 21)
        LblFlanschSS.Location = New System.Drawing.Point(12, 99)
        LblFlanschSS.Size = New System.Drawing.Size(150, 18)
        CboFlanschSS.Location = New System.Drawing.Point(170, 96)
        CboFlanschSS.Size = New System.Drawing.Size(180, 21)
        LblFlanschDS.Location = New System.Drawing.Point(12, 127)
        LblFlanschDS.Size = New System.Drawing.Size(150, 18)
        CboFlanschDS.Location = New System.Drawing.Point(170, 124)
        CboFlanschDS.Size = New System.Drawing.Size(180, 21)
        CboAnsaugkasten.Location = New System.Drawing.Point(370, 376)
        CboAnsaugkasten.Size = New System.Drawing.Size(180, 21)
        Label4.Location = New System.Drawing.Point(12, 155)
        Label4.Size = New System.Drawing.Size(150, 18)
        CboZubehoer.Location = New System.Drawing.Point(170, 152)
        CboZubehoer.Size = New System.Drawing.Size(180, 21)
        LblAuftrag.Location = New System.Drawing.Point(12, 183)
        LblAuftrag.Size = New System.Drawing.Size(150, 18)
        TxtAuftrag.Location = New System.Drawing.Point(170, 180)
        TxtAuftrag.Size = New System.Drawing.Size(180, 21)
        LblAngebot.Location = New System.Drawing.Point(12, 211)
        LblAngebot.Size = New System.Drawing.Size(150, 18)
        TxtAngebot.Location = New System.Drawing.Point(170, 208)
        TxtAngebot.Size = New System.Drawing.Size(180, 21)
        TxtPosition.Location = New System.Drawing.Point(170, 236)
        TxtPosition.Size = New System.Drawing.Size(180, 21)
        LblJahr.Location = New System.Drawing.Point(12, 267)
        LblJahr.Size = New System.Drawing.Size(150, 18)
        TxtJahr.Location = New System.Drawing.Point(170, 264)
        TxtJahr.Size = New System.Drawing.Size(180, 21)
        LblKommentar.Location = New System.Drawing.Point(12, 295)
        LblKommentar.Size = New System.Drawing.Size(150, 18)
        TxtKommentar.Location = New System.Drawing.Point(170, 292)
        TxtKommentar.Size = New System.Drawing.Size(180, 21)
        TxtKommentar1.Location = New System.Drawing.Point(170, 320)
        TxtKommentar1.Size = New System.Drawing.Size(180, 21)
        TxtKommentar2.Location = New System.Drawing.Point(170, 348)
        TxtKommentar2.Size = New System.Drawing.Size(180, 21)
        TxtWTauscher.Location = New System.Drawing.Point(170, 376)
        TxtWTauscher.Size = New System.Drawing.Size(180, 21)
        TxtIso.Location = New System.Drawing.Point(170, 404)
        TxtIso.Size = New System.Drawing.Size(180, 21)
        EnableCheck.Location = New System.Drawing.Point(370, 12)
        EnableCheck.Size = New System.Drawing.Size(180, 22)
        ChkSchwing.Location = New System.Drawing.Point(370, 40)
        ChkSchwing.Size = New System.Drawing.Size(180, 22)
        ChkGrundrahmen.Location = New System.Drawing.Point(370, 68)
        ChkGrundrahmen.Size = New System.Drawing.Size(180, 22)
        ChkHaube.Location = New System.Drawing.Point(370, 96)
        ChkHaube.Size = New System.Drawing.Size(180, 22)
        ChkInEx.Location = New System.Drawing.Point(370, 124)
        ChkInEx.Size = New System.Drawing.Size(180, 22)
        ChkIso.Location = New System.Drawing.Point(370, 152)
        ChkIso.Size = New System.Drawing.Size(180, 22)
        ChkRechts.Location = New System.Drawing.Point(370, 180)
        ChkRechts.Size = New System.Drawing.Size(180, 22)
        ChkLinks.Location = New System.Drawing.Point(370, 208)
        ChkLinks.Size = New System.Drawing.Size(180, 22)
        ChkKanalbogen.Location = New System.Drawing.Point(370, 236)
        ChkKanalbogen.Size = New System.Drawing.Size(180, 22)
        ChkOption.Location = New System.Drawing.Point(370, 264)
        ChkOption.Size = New System.Drawing.Size(180, 22)
        ChkMail.Location = New System.Drawing.Point(370, 292)
        ChkMail.Size = New System.Drawing.Size(180, 22)
        LblHilfe.Location = New System.Drawing.Point(370, 320)
        LblHilfe.Size = New System.Drawing.Size(180, 40)
        TxtStatus.Location = New System.Drawing.Point(12, 432)
        TxtStatus.Size = New System.Drawing.Size(538, 60)
        BtnOK.Location = New System.Drawing.Point(250, 502)
        BtnOK.Size = New System.Drawing.Size(95, 27)
        BtnClose.Location = New System.Drawing.Point(355, 502)
        BtnClose.Size = New System.Drawing.Size(95, 27)
        BtnCancel.Location = New System.Drawing.Point(455, 502)
        BtnCancel.Size = New System.Drawing.Size(95, 27)
        Label4.Name = "Label4"
        EnableCheck.Name = "EnableCheck"
        LblBauform.Name = "LblBauform"
        LblStellung.Name = "LblStellung"
        LblDreh.Name = "LblDreh"
        LblFlanschSS.Name = "LblFlanschSS"
        LblFlanschDS.Name = "LblFlanschDS"
        LblAuftrag.Name = "LblAuftrag"
        LblAngebot.Name = "LblAngebot"
        LblJahr.Name = "LblJahr"
        LblKommentar.Name = "LblKommentar"
        LblHilfe.Name = "LblHilfe"
        TxtBauform.Name = "TxtBauform"
        CboStellung.Name = "CboStellung"
        CboDreh.Name = "CboDreh"
        CboFlanschSS.Name = "CboFlanschSS"
        CboFlanschDS.Name = "CboFlanschDS"
        CboAnsaugkasten.Name = "CboAnsaugkasten"
        CboZubehoer.Name = "CboZubehoer"
        TxtAuftrag.Name = "TxtAuftrag"
        TxtAngebot.Name = "TxtAngebot"
        TxtPosition.Name = "TxtPosition"
        TxtJahr.Name = "TxtJahr"
        TxtKommentar.Name = "TxtKommentar"
        TxtKommentar1.Name = "TxtKommentar1"
        TxtKommentar2.Name = "TxtKommentar2"
        TxtWTauscher.Name = "TxtWTauscher"
        TxtIso.Name = "TxtIso"
        TxtStatus.Name = "TxtStatus"
        ChkSchwing.Name = "ChkSchwing"
        ChkGrundrahmen.Name = "ChkGrundrahmen"
        ChkHaube.Name = "ChkHaube"
        ChkInEx.Name = "ChkInEx"
        ChkIso.Name = "ChkIso"
        ChkRechts.Name = "ChkRechts"
        ChkLinks.Name = "ChkLinks"
        ChkKanalbogen.Name = "ChkKanalbogen"
        ChkOption.Name = "ChkOption"
        ChkMail.Name = "ChkMail"
        BtnOK.Name = "BtnOK"
        BtnClose.Name = "BtnClose"
        BtnCancel.Name = "BtnCancel"
        CboStellung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CboDreh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CboFlanschSS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CboFlanschDS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CboAnsaugkasten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CboZubehoer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' ComboBoxSelectionChanged tells the rotation combo and the housing-position combo apart by
        ' their names (texts 7181 and 7329).
        CboDreh.Name = "7181"
        CboStellung.Name = "7329"
        ' OnComboSelectionChanged and the accessories check box read their index from the tag.
        EnableCheck.Tag = "1"
        CboFlanschSS.Tag = "1"
        CboFlanschDS.Tag = "2"
        TxtBauform.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        TxtStatus.Multiline = True
        TxtStatus.ReadOnly = True
        TxtStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        BtnClose.Text = "BtnClose"
        BtnCancel.Text = "BtnCancel"
        AcceptButton = BtnOK
        ' The five options of design 3241: UpdateBauformVisibility shows them for that design only
        ' and never hides them, so they start hidden.
        For Each box As System.Windows.Forms.CheckBox In New System.Windows.Forms.CheckBox() {ChkIso, ChkRechts, ChkLinks, ChkKanalbogen, ChkOption}
            box.Visible = False
        Next
        ClientSize = New System.Drawing.Size(562, 542)
        Controls.Add(Label4)
        Controls.Add(EnableCheck)
        Controls.Add(LblBauform)
        Controls.Add(LblStellung)
        Controls.Add(LblDreh)
        Controls.Add(LblFlanschSS)
        Controls.Add(LblFlanschDS)
        Controls.Add(LblAuftrag)
        Controls.Add(LblAngebot)
        Controls.Add(LblJahr)
        Controls.Add(LblKommentar)
        Controls.Add(LblHilfe)
        Controls.Add(TxtBauform)
        Controls.Add(CboStellung)
        Controls.Add(CboDreh)
        Controls.Add(CboFlanschSS)
        Controls.Add(CboFlanschDS)
        Controls.Add(CboAnsaugkasten)
        Controls.Add(CboZubehoer)
        Controls.Add(TxtAuftrag)
        Controls.Add(TxtAngebot)
        Controls.Add(TxtPosition)
        Controls.Add(TxtJahr)
        Controls.Add(TxtKommentar)
        Controls.Add(TxtKommentar1)
        Controls.Add(TxtKommentar2)
        Controls.Add(TxtWTauscher)
        Controls.Add(TxtIso)
        Controls.Add(TxtStatus)
        Controls.Add(ChkSchwing)
        Controls.Add(ChkGrundrahmen)
        Controls.Add(ChkHaube)
        Controls.Add(ChkInEx)
        Controls.Add(ChkIso)
        Controls.Add(ChkRechts)
        Controls.Add(ChkLinks)
        Controls.Add(ChkKanalbogen)
        Controls.Add(ChkOption)
        Controls.Add(ChkMail)
        Controls.Add(BtnOK)
        Controls.Add(BtnClose)
        Controls.Add(BtnCancel)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "MainForm2"
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        ResumeLayout(False)
        PerformLayout()

        ' The three load handlers run in this order: the lists, the two enable flags, the notice.
        AddHandler Load, AddressOf FormLoad
        AddHandler Load, AddressOf OnDialogLoad
        AddHandler Load, AddressOf HandleFormLoad
        AddHandler FormClosed, AddressOf OnFormClosed
        AddHandler CboDreh.SelectedIndexChanged, AddressOf ComboBoxSelectionChanged
        AddHandler CboStellung.SelectedIndexChanged, AddressOf ComboBoxSelectionChanged
        AddHandler CboStellung.SelectedIndexChanged, AddressOf OnComboSelectionChanged
        AddHandler CboFlanschSS.SelectedIndexChanged, AddressOf OnComboSelectionChanged
        AddHandler CboFlanschDS.SelectedIndexChanged, AddressOf OnComboSelectionChanged
        For Each box As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {TxtAuftrag, TxtAngebot, TxtPosition, TxtJahr}
            AddHandler box.TextChanged, AddressOf HandleSaveClick
            AddHandler box.KeyPress, AddressOf HandleNumericKeyPress
            AddHandler box.Enter, AddressOf HandleTextBoxEnter
        Next
        AddHandler TxtIso.KeyPress, AddressOf HandleDecimalKeyPress
        AddHandler BtnOK.Click, AddressOf OnConfirmClick
        AddHandler BtnClose.Click, AddressOf OnSaveClick
        AddHandler BtnCancel.Click, AddressOf OnCloseClicked
    End Sub
End Class
End Namespace
