Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents FirstComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PoptKennCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PoptTdat1Check As System.Windows.Forms.CheckBox
    Friend WithEvents Popt3Check As System.Windows.Forms.CheckBox
    Friend WithEvents PreviewCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FirstPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FirstTabPage As System.Windows.Forms.TabPage
    Friend WithEvents SecondTabPage As System.Windows.Forms.TabPage
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents SecondButton As System.Windows.Forms.Button
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents SecondComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BP2Check As System.Windows.Forms.CheckBox
    Friend WithEvents KennPtCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennPd2Check As System.Windows.Forms.CheckBox
    Friend WithEvents KennPd1Check As System.Windows.Forms.CheckBox
    Friend WithEvents KennDpdCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennPwCheck As System.Windows.Forms.CheckBox
    Friend WithEvents BP6Check As System.Windows.Forms.CheckBox
    Friend WithEvents BP5Check As System.Windows.Forms.CheckBox
    Friend WithEvents BP4Check As System.Windows.Forms.CheckBox
    Friend WithEvents BP3Check As System.Windows.Forms.CheckBox
    Friend WithEvents BP1Check As System.Windows.Forms.CheckBox
    Friend WithEvents KennPStCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennLogRadio As System.Windows.Forms.RadioButton
    Friend WithEvents KennLinRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SecondPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstPanel As System.Windows.Forms.Panel
    Friend WithEvents FourthPanel As System.Windows.Forms.Panel
    Friend WithEvents ThirdPanel As System.Windows.Forms.Panel
    Friend WithEvents KennDrallCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennEtatotCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennEtastatCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennAkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennBpCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents FifthPanel As System.Windows.Forms.Panel
    Friend WithEvents TdatESeiteCheck As System.Windows.Forms.CheckBox
    Friend WithEvents NpeSeiteCheck As System.Windows.Forms.CheckBox
    Friend WithEvents BP0Check As System.Windows.Forms.CheckBox
    Friend WithEvents SixthPanel As System.Windows.Forms.Panel
    Friend WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TenthLabel As System.Windows.Forms.Label
    Friend WithEvents EighthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NinthLabel As System.Windows.Forms.Label
    Friend WithEvents SeventhTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EighthLabel As System.Windows.Forms.Label
    Friend WithEvents SixthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SeventhLabel As System.Windows.Forms.Label
    Friend WithEvents FifthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixthLabel As System.Windows.Forms.Label
    Friend WithEvents FourthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FifthLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents KennESeiteCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PoptSdatCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KennNReiheCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SeventhPanel As System.Windows.Forms.Panel
    Friend WithEvents EleventhLabel As System.Windows.Forms.Label
    Friend WithEvents BP6TextBox As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.FirstTabPage = New System.Windows.Forms.TabPage()
        Me.SecondTabPage = New System.Windows.Forms.TabPage()
        Me.ThirdTabPage = New System.Windows.Forms.TabPage()
        Me.FourthTabPage = New System.Windows.Forms.TabPage()
        Me.FifthTabPage = New System.Windows.Forms.TabPage()
        Me.FirstPictureBox = New System.Windows.Forms.PictureBox()
        Me.FirstRowLabel = New System.Windows.Forms.Label()
        Me.SecondRowLabel = New System.Windows.Forms.Label()
        Me.ThirdRowLabel = New System.Windows.Forms.Label()
        Me.FirstRowTextBox = New System.Windows.Forms.TextBox()
        Me.SecondRowTextBox = New System.Windows.Forms.TextBox()
        Me.NineteenthLabel = New System.Windows.Forms.Label()
        Me.SeventeenthLabel = New System.Windows.Forms.Label()
        Me.EighteenthLabel = New System.Windows.Forms.Label()
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.FourthButton = New System.Windows.Forms.Button()
        Me.ProjectButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.SendButton = New System.Windows.Forms.Button()
        Me.SecondButton = New System.Windows.Forms.Button()
        Me.FirstPanel = New System.Windows.Forms.Panel()
        Me.PoptTdat1Check = New System.Windows.Forms.CheckBox()
        Me.TdatESeiteCheck = New System.Windows.Forms.CheckBox()
        Me.NpeSeiteCheck = New System.Windows.Forms.CheckBox()
        Me.PoptKennCheck = New System.Windows.Forms.CheckBox()
        Me.KennESeiteCheck = New System.Windows.Forms.CheckBox()
        Me.Popt3Check = New System.Windows.Forms.CheckBox()
        Me.PoptSdatCheck = New System.Windows.Forms.CheckBox()
        Me.PoptMomdatCheck = New System.Windows.Forms.CheckBox()
        Me.PoptAusdatCheck = New System.Windows.Forms.CheckBox()
        Me.PoptPreisdatCheck = New System.Windows.Forms.CheckBox()
        Me.PoptCaddatCheck = New System.Windows.Forms.CheckBox()
        Me.CaddatESeiteCheck = New System.Windows.Forms.CheckBox()
        Me.LogoCheck = New System.Windows.Forms.CheckBox()
        Me.ThirdPanel = New System.Windows.Forms.Panel()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.BP0Check = New System.Windows.Forms.CheckBox()
        Me.BP1Check = New System.Windows.Forms.CheckBox()
        Me.BP2Check = New System.Windows.Forms.CheckBox()
        Me.BP3Check = New System.Windows.Forms.CheckBox()
        Me.BP4Check = New System.Windows.Forms.CheckBox()
        Me.BP5Check = New System.Windows.Forms.CheckBox()
        Me.BP6Check = New System.Windows.Forms.CheckBox()
        Me.FourthPanel = New System.Windows.Forms.Panel()
        Me.PreviewCheck = New System.Windows.Forms.CheckBox()
        Me.PdfCheck = New System.Windows.Forms.CheckBox()
        Me.ProjectPanel = New System.Windows.Forms.Panel()
        Me.ArchiveCheck = New System.Windows.Forms.CheckBox()
        Me.UserPanel = New System.Windows.Forms.Panel()
        Me.FirstLabel = New System.Windows.Forms.Label()
        Me.FirstComboBox = New System.Windows.Forms.ComboBox()
        Me.PrinterPanel = New System.Windows.Forms.Panel()
        Me.PrinterChoiceCheck = New System.Windows.Forms.CheckBox()
        Me.SecondComboBox = New System.Windows.Forms.ComboBox()
        Me.SecondPanel = New System.Windows.Forms.Panel()
        Me.KennPtCheck = New System.Windows.Forms.CheckBox()
        Me.KennPStCheck = New System.Windows.Forms.CheckBox()
        Me.KennPSt2Check = New System.Windows.Forms.CheckBox()
        Me.KennPd1Check = New System.Windows.Forms.CheckBox()
        Me.KennPd2Check = New System.Windows.Forms.CheckBox()
        Me.KennDpdCheck = New System.Windows.Forms.CheckBox()
        Me.KennPwCheck = New System.Windows.Forms.CheckBox()
        Me.KennEtatotCheck = New System.Windows.Forms.CheckBox()
        Me.KennEtastatCheck = New System.Windows.Forms.CheckBox()
        Me.KennBpCheck = New System.Windows.Forms.CheckBox()
        Me.KennAkCheck = New System.Windows.Forms.CheckBox()
        Me.KennDrallCheck = New System.Windows.Forms.CheckBox()
        Me.KennDrallPwCheck = New System.Windows.Forms.CheckBox()
        Me.KennNReiheCheck = New System.Windows.Forms.CheckBox()
        Me.KennEtatotLrCheck = New System.Windows.Forms.CheckBox()
        Me.KennPv1Check = New System.Windows.Forms.CheckBox()
        Me.KennDifCheck = New System.Windows.Forms.CheckBox()
        Me.KennnMCheck = New System.Windows.Forms.CheckBox()
        Me.KenndPgleichCheck = New System.Windows.Forms.CheckBox()
        Me.FifthPanel = New System.Windows.Forms.Panel()
        Me.KennLinRadio = New System.Windows.Forms.RadioButton()
        Me.KennLogRadio = New System.Windows.Forms.RadioButton()
        Me.OptionPanel = New System.Windows.Forms.Panel()
        Me.TwentySecondLabel = New System.Windows.Forms.Label()
        Me.RotationComboBox = New System.Windows.Forms.ComboBox()
        Me.TwentyThirdLabel = New System.Windows.Forms.Label()
        Me.PositionTextBox = New System.Windows.Forms.TextBox()
        Me.MotorPositionYesRadio = New System.Windows.Forms.RadioButton()
        Me.MotorPositionNoRadio = New System.Windows.Forms.RadioButton()
        Me.AtexOptionCheck = New System.Windows.Forms.CheckBox()
        Me.FepaOptionCheck = New System.Windows.Forms.CheckBox()
        Me.BlocklagerOptionCheck = New System.Windows.Forms.CheckBox()
        Me.TwentyFourthLabel = New System.Windows.Forms.Label()
        Me.Akz1ComboBox = New System.Windows.Forms.ComboBox()
        Me.TwentyFifthLabel = New System.Windows.Forms.Label()
        Me.Akz2ComboBox = New System.Windows.Forms.ComboBox()
        Me.MotorPanel = New System.Windows.Forms.Panel()
        Me.TwentySixthLabel = New System.Windows.Forms.Label()
        Me.MotorPowerTextBox = New System.Windows.Forms.TextBox()
        Me.TwentySeventhLabel = New System.Windows.Forms.Label()
        Me.MotorSpeedTextBox = New System.Windows.Forms.TextBox()
        Me.TwentyEighthLabel = New System.Windows.Forms.Label()
        Me.MotorWeightTextBox = New System.Windows.Forms.TextBox()
        Me.MotorButton = New System.Windows.Forms.Button()
        Me.SixthPanel = New System.Windows.Forms.Panel()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.FirstTextBox = New System.Windows.Forms.TextBox()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.SecondTextBox = New System.Windows.Forms.TextBox()
        Me.FifthLabel = New System.Windows.Forms.Label()
        Me.ThirdTextBox = New System.Windows.Forms.TextBox()
        Me.SixthLabel = New System.Windows.Forms.Label()
        Me.FourthTextBox = New System.Windows.Forms.TextBox()
        Me.SeventhLabel = New System.Windows.Forms.Label()
        Me.FifthTextBox = New System.Windows.Forms.TextBox()
        Me.EighthLabel = New System.Windows.Forms.Label()
        Me.SixthTextBox = New System.Windows.Forms.TextBox()
        Me.NinthLabel = New System.Windows.Forms.Label()
        Me.SeventhTextBox = New System.Windows.Forms.TextBox()
        Me.TenthLabel = New System.Windows.Forms.Label()
        Me.EighthTextBox = New System.Windows.Forms.TextBox()
        Me.ThirtyFifthLabel = New System.Windows.Forms.Label()
        Me.NinthTextBox = New System.Windows.Forms.TextBox()
        Me.SeventhPanel = New System.Windows.Forms.Panel()
        Me.EleventhLabel = New System.Windows.Forms.Label()
        Me.BP1TextBox = New System.Windows.Forms.TextBox()
        Me.TwelfthLabel = New System.Windows.Forms.Label()
        Me.BP2TextBox = New System.Windows.Forms.TextBox()
        Me.ThirteenthLabel = New System.Windows.Forms.Label()
        Me.BP3TextBox = New System.Windows.Forms.TextBox()
        Me.FourteenthLabel = New System.Windows.Forms.Label()
        Me.BP4TextBox = New System.Windows.Forms.TextBox()
        Me.FifteenthLabel = New System.Windows.Forms.Label()
        Me.BP5TextBox = New System.Windows.Forms.TextBox()
        Me.SixteenthLabel = New System.Windows.Forms.Label()
        Me.BP6TextBox = New System.Windows.Forms.TextBox()
        Me.TenthPanel = New System.Windows.Forms.Panel()
        Me.TwentyFirstLabel = New System.Windows.Forms.Label()
        Me.ThirtiethLabel = New System.Windows.Forms.Label()
        Me.Input1TextBox = New System.Windows.Forms.TextBox()
        Me.ThirtyFirstLabel = New System.Windows.Forms.Label()
        Me.Input2TextBox = New System.Windows.Forms.TextBox()
        Me.ThirtySecondLabel = New System.Windows.Forms.Label()
        Me.Input3TextBox = New System.Windows.Forms.TextBox()
        Me.ThirtyThirdLabel = New System.Windows.Forms.Label()
        Me.Input4TextBox = New System.Windows.Forms.TextBox()
        Me.ThirdButton = New System.Windows.Forms.Button()
        Me.ExtraPanel = New System.Windows.Forms.Panel()
        Me.ThirtySixthLabel = New System.Windows.Forms.Label()
        Me.SecondChoiceBox = New System.Windows.Forms.ComboBox()
        Me.ThirtySeventhLabel = New System.Windows.Forms.Label()
        Me.ThirdChoiceBox = New System.Windows.Forms.ComboBox()
        Me.ThirtyEighthLabel = New System.Windows.Forms.Label()
        Me.NinthChoiceBox = New System.Windows.Forms.ComboBox()
        Me.ThirtyNinthLabel = New System.Windows.Forms.Label()
        Me.TenthChoiceBox = New System.Windows.Forms.ComboBox()
        Me.NinthPanel = New System.Windows.Forms.Panel()
        Me.FirstRadio = New System.Windows.Forms.RadioButton()
        Me.SecondRadio = New System.Windows.Forms.RadioButton()
        Me.AtexCheck = New System.Windows.Forms.CheckBox()
        Me.FepaCheck = New System.Windows.Forms.CheckBox()
        Me.BlocklagerCheck = New System.Windows.Forms.CheckBox()
        Me.PoptTdat2Check = New System.Windows.Forms.CheckBox()
        Me.PoptTdat3Check = New System.Windows.Forms.CheckBox()
        Me.FortiethLabel = New System.Windows.Forms.Label()
        Me.FirstChoiceButton = New System.Windows.Forms.Button()
        Me.MainPrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.MainTabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainTabControl
        '
        Me.MainTabControl.Location = New System.Drawing.Point(8, 8)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Size = New System.Drawing.Size(560, 640)
        Me.MainTabControl.Controls.Add(Me.FirstTabPage)
        Me.MainTabControl.Controls.Add(Me.SecondTabPage)
        Me.MainTabControl.Controls.Add(Me.ThirdTabPage)
        Me.MainTabControl.Controls.Add(Me.FourthTabPage)
        Me.MainTabControl.Controls.Add(Me.FifthTabPage)
        '
        'FirstTabPage
        '
        Me.FirstTabPage.Name = "FirstTabPage"
        Me.FirstTabPage.Text = "FirstTabPage"
        Me.FirstTabPage.UseVisualStyleBackColor = True
        Me.FirstTabPage.Controls.Add(Me.FirstPanel)
        Me.FirstTabPage.Controls.Add(Me.ThirdPanel)
        Me.FirstTabPage.Controls.Add(Me.FourthPanel)
        Me.FirstTabPage.Controls.Add(Me.OptionPanel)
        Me.FirstTabPage.Controls.Add(Me.MotorPanel)
        '
        'SecondTabPage
        '
        Me.SecondTabPage.Name = "SecondTabPage"
        Me.SecondTabPage.Text = "SecondTabPage"
        Me.SecondTabPage.UseVisualStyleBackColor = True
        Me.SecondTabPage.Controls.Add(Me.SecondPanel)
        '
        'ThirdTabPage
        '
        Me.ThirdTabPage.Name = "ThirdTabPage"
        Me.ThirdTabPage.Text = "ThirdTabPage"
        Me.ThirdTabPage.UseVisualStyleBackColor = True
        Me.ThirdTabPage.Controls.Add(Me.SixthPanel)
        Me.ThirdTabPage.Controls.Add(Me.SeventhPanel)
        Me.ThirdTabPage.Controls.Add(Me.TenthPanel)
        '
        'FourthTabPage
        '
        Me.FourthTabPage.Name = "FourthTabPage"
        Me.FourthTabPage.Text = "FourthTabPage"
        Me.FourthTabPage.UseVisualStyleBackColor = True
        '
        'FifthTabPage
        '
        Me.FifthTabPage.Name = "FifthTabPage"
        Me.FifthTabPage.Text = "FifthTabPage"
        Me.FifthTabPage.UseVisualStyleBackColor = True
        Me.FifthTabPage.Controls.Add(Me.ExtraPanel)
        '
        'FirstPictureBox
        '
        Me.FirstPictureBox.Location = New System.Drawing.Point(576, 8)
        Me.FirstPictureBox.Name = "FirstPictureBox"
        Me.FirstPictureBox.Size = New System.Drawing.Size(416, 300)
        Me.FirstPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FirstPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        '
        'FirstRowLabel
        '
        Me.FirstRowLabel.Location = New System.Drawing.Point(576, 316)
        Me.FirstRowLabel.Name = "FirstRowLabel"
        Me.FirstRowLabel.Size = New System.Drawing.Size(150, 20)
        Me.FirstRowLabel.Text = "FirstRowLabel"
        '
        'SecondRowLabel
        '
        Me.SecondRowLabel.Location = New System.Drawing.Point(730, 316)
        Me.SecondRowLabel.Name = "SecondRowLabel"
        Me.SecondRowLabel.Size = New System.Drawing.Size(60, 20)
        Me.SecondRowLabel.Text = "SecondRowLabel"
        '
        'ThirdRowLabel
        '
        Me.ThirdRowLabel.Location = New System.Drawing.Point(794, 316)
        Me.ThirdRowLabel.Name = "ThirdRowLabel"
        Me.ThirdRowLabel.Size = New System.Drawing.Size(40, 20)
        Me.ThirdRowLabel.Text = "ThirdRowLabel"
        '
        'FirstRowTextBox
        '
        Me.FirstRowTextBox.Location = New System.Drawing.Point(838, 316)
        Me.FirstRowTextBox.Name = "FirstRowTextBox"
        Me.FirstRowTextBox.Size = New System.Drawing.Size(75, 20)
        '
        'SecondRowTextBox
        '
        Me.SecondRowTextBox.Location = New System.Drawing.Point(917, 316)
        Me.SecondRowTextBox.Name = "SecondRowTextBox"
        Me.SecondRowTextBox.Size = New System.Drawing.Size(75, 20)
        '
        'NineteenthLabel
        '
        Me.NineteenthLabel.Location = New System.Drawing.Point(576, 652)
        Me.NineteenthLabel.Name = "NineteenthLabel"
        Me.NineteenthLabel.Size = New System.Drawing.Size(140, 20)
        Me.NineteenthLabel.Text = "NineteenthLabel"
        '
        'SeventeenthLabel
        '
        Me.SeventeenthLabel.Location = New System.Drawing.Point(720, 652)
        Me.SeventeenthLabel.Name = "10496"
        Me.SeventeenthLabel.Size = New System.Drawing.Size(140, 20)
        Me.SeventeenthLabel.Text = "SeventeenthLabel"
        '
        'EighteenthLabel
        '
        Me.EighteenthLabel.Location = New System.Drawing.Point(864, 652)
        Me.EighteenthLabel.Name = "10511"
        Me.EighteenthLabel.Size = New System.Drawing.Size(128, 20)
        Me.EighteenthLabel.Text = "EighteenthLabel"
        '
        'FirstButton
        '
        Me.FirstButton.Location = New System.Drawing.Point(8, 682)
        Me.FirstButton.Name = "FirstButton"
        Me.FirstButton.Size = New System.Drawing.Size(110, 26)
        Me.FirstButton.Text = "FirstButton"
        Me.FirstButton.UseVisualStyleBackColor = True
        '
        'FourthButton
        '
        Me.FourthButton.Location = New System.Drawing.Point(124, 682)
        Me.FourthButton.Name = "FourthButton"
        Me.FourthButton.Size = New System.Drawing.Size(110, 26)
        Me.FourthButton.Text = "FourthButton"
        Me.FourthButton.UseVisualStyleBackColor = True
        '
        'ProjectButton
        '
        Me.ProjectButton.Location = New System.Drawing.Point(240, 682)
        Me.ProjectButton.Name = "ProjectButton"
        Me.ProjectButton.Size = New System.Drawing.Size(110, 26)
        Me.ProjectButton.Text = "ProjectButton"
        Me.ProjectButton.UseVisualStyleBackColor = True
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(356, 682)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(110, 26)
        Me.ExportButton.Text = "ExportButton"
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'SendButton
        '
        Me.SendButton.Location = New System.Drawing.Point(472, 682)
        Me.SendButton.Name = "SendButton"
        Me.SendButton.Size = New System.Drawing.Size(110, 26)
        Me.SendButton.Text = "SendButton"
        Me.SendButton.UseVisualStyleBackColor = True
        '
        'SecondButton
        '
        Me.SecondButton.Location = New System.Drawing.Point(588, 682)
        Me.SecondButton.Name = "SecondButton"
        Me.SecondButton.Size = New System.Drawing.Size(110, 26)
        Me.SecondButton.Text = "SecondButton"
        Me.SecondButton.UseVisualStyleBackColor = True
        '
        'FirstPanel
        '
        Me.FirstPanel.Location = New System.Drawing.Point(6, 6)
        Me.FirstPanel.Name = "FirstPanel"
        Me.FirstPanel.Size = New System.Drawing.Size(262, 330)
        Me.FirstPanel.Controls.Add(Me.PoptTdat1Check)
        Me.FirstPanel.Controls.Add(Me.TdatESeiteCheck)
        Me.FirstPanel.Controls.Add(Me.NpeSeiteCheck)
        Me.FirstPanel.Controls.Add(Me.PoptKennCheck)
        Me.FirstPanel.Controls.Add(Me.KennESeiteCheck)
        Me.FirstPanel.Controls.Add(Me.Popt3Check)
        Me.FirstPanel.Controls.Add(Me.PoptSdatCheck)
        Me.FirstPanel.Controls.Add(Me.PoptMomdatCheck)
        Me.FirstPanel.Controls.Add(Me.PoptAusdatCheck)
        Me.FirstPanel.Controls.Add(Me.PoptPreisdatCheck)
        Me.FirstPanel.Controls.Add(Me.PoptCaddatCheck)
        Me.FirstPanel.Controls.Add(Me.CaddatESeiteCheck)
        Me.FirstPanel.Controls.Add(Me.LogoCheck)
        '
        'PoptTdat1Check
        '
        Me.PoptTdat1Check.Location = New System.Drawing.Point(4, 4)
        Me.PoptTdat1Check.Name = "PoptTdat1Check"
        Me.PoptTdat1Check.Size = New System.Drawing.Size(250, 22)
        Me.PoptTdat1Check.Text = "PoptTdat1Check"
        Me.PoptTdat1Check.UseVisualStyleBackColor = True
        '
        'TdatESeiteCheck
        '
        Me.TdatESeiteCheck.Location = New System.Drawing.Point(4, 28)
        Me.TdatESeiteCheck.Name = "TdatESeiteCheck"
        Me.TdatESeiteCheck.Size = New System.Drawing.Size(250, 22)
        Me.TdatESeiteCheck.Text = "TdatESeiteCheck"
        Me.TdatESeiteCheck.UseVisualStyleBackColor = True
        '
        'NpeSeiteCheck
        '
        Me.NpeSeiteCheck.Location = New System.Drawing.Point(4, 52)
        Me.NpeSeiteCheck.Name = "NpeSeiteCheck"
        Me.NpeSeiteCheck.Size = New System.Drawing.Size(250, 22)
        Me.NpeSeiteCheck.Text = "NpeSeiteCheck"
        Me.NpeSeiteCheck.UseVisualStyleBackColor = True
        '
        'PoptKennCheck
        '
        Me.PoptKennCheck.Location = New System.Drawing.Point(4, 76)
        Me.PoptKennCheck.Name = "PoptKennCheck"
        Me.PoptKennCheck.Size = New System.Drawing.Size(250, 22)
        Me.PoptKennCheck.Text = "PoptKennCheck"
        Me.PoptKennCheck.UseVisualStyleBackColor = True
        '
        'KennESeiteCheck
        '
        Me.KennESeiteCheck.Location = New System.Drawing.Point(4, 100)
        Me.KennESeiteCheck.Name = "KennESeiteCheck"
        Me.KennESeiteCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennESeiteCheck.Text = "KennESeiteCheck"
        Me.KennESeiteCheck.UseVisualStyleBackColor = True
        '
        'Popt3Check
        '
        Me.Popt3Check.Location = New System.Drawing.Point(4, 124)
        Me.Popt3Check.Name = "Popt3Check"
        Me.Popt3Check.Size = New System.Drawing.Size(250, 22)
        Me.Popt3Check.Text = "Popt3Check"
        Me.Popt3Check.UseVisualStyleBackColor = True
        '
        'PoptSdatCheck
        '
        Me.PoptSdatCheck.Location = New System.Drawing.Point(4, 148)
        Me.PoptSdatCheck.Name = "PoptSdatCheck"
        Me.PoptSdatCheck.Size = New System.Drawing.Size(250, 22)
        Me.PoptSdatCheck.Text = "PoptSdatCheck"
        Me.PoptSdatCheck.UseVisualStyleBackColor = True
        '
        'PoptMomdatCheck
        '
        Me.PoptMomdatCheck.Location = New System.Drawing.Point(4, 172)
        Me.PoptMomdatCheck.Name = "PoptMomdatCheck"
        Me.PoptMomdatCheck.Size = New System.Drawing.Size(250, 22)
        Me.PoptMomdatCheck.Text = "PoptMomdatCheck"
        Me.PoptMomdatCheck.UseVisualStyleBackColor = True
        '
        'PoptAusdatCheck
        '
        Me.PoptAusdatCheck.Location = New System.Drawing.Point(4, 196)
        Me.PoptAusdatCheck.Name = "PoptAusdatCheck"
        Me.PoptAusdatCheck.Size = New System.Drawing.Size(250, 22)
        Me.PoptAusdatCheck.Text = "PoptAusdatCheck"
        Me.PoptAusdatCheck.UseVisualStyleBackColor = True
        '
        'PoptPreisdatCheck
        '
        Me.PoptPreisdatCheck.Location = New System.Drawing.Point(4, 220)
        Me.PoptPreisdatCheck.Name = "PoptPreisdatCheck"
        Me.PoptPreisdatCheck.Size = New System.Drawing.Size(250, 22)
        Me.PoptPreisdatCheck.Text = "PoptPreisdatCheck"
        Me.PoptPreisdatCheck.UseVisualStyleBackColor = True
        '
        'PoptCaddatCheck
        '
        Me.PoptCaddatCheck.Location = New System.Drawing.Point(4, 244)
        Me.PoptCaddatCheck.Name = "PoptCaddatCheck"
        Me.PoptCaddatCheck.Size = New System.Drawing.Size(250, 22)
        Me.PoptCaddatCheck.Text = "PoptCaddatCheck"
        Me.PoptCaddatCheck.UseVisualStyleBackColor = True
        '
        'CaddatESeiteCheck
        '
        Me.CaddatESeiteCheck.Location = New System.Drawing.Point(4, 268)
        Me.CaddatESeiteCheck.Name = "CaddatESeiteCheck"
        Me.CaddatESeiteCheck.Size = New System.Drawing.Size(250, 22)
        Me.CaddatESeiteCheck.Text = "CaddatESeiteCheck"
        Me.CaddatESeiteCheck.UseVisualStyleBackColor = True
        '
        'LogoCheck
        '
        Me.LogoCheck.Location = New System.Drawing.Point(4, 292)
        Me.LogoCheck.Name = "LogoCheck"
        Me.LogoCheck.Size = New System.Drawing.Size(250, 22)
        Me.LogoCheck.Text = "LogoCheck"
        Me.LogoCheck.UseVisualStyleBackColor = True
        '
        'ThirdPanel
        '
        Me.ThirdPanel.Location = New System.Drawing.Point(276, 6)
        Me.ThirdPanel.Name = "ThirdPanel"
        Me.ThirdPanel.Size = New System.Drawing.Size(268, 200)
        Me.ThirdPanel.Controls.Add(Me.SecondLabel)
        Me.ThirdPanel.Controls.Add(Me.BP0Check)
        Me.ThirdPanel.Controls.Add(Me.BP1Check)
        Me.ThirdPanel.Controls.Add(Me.BP2Check)
        Me.ThirdPanel.Controls.Add(Me.BP3Check)
        Me.ThirdPanel.Controls.Add(Me.BP4Check)
        Me.ThirdPanel.Controls.Add(Me.BP5Check)
        Me.ThirdPanel.Controls.Add(Me.BP6Check)
        '
        'SecondLabel
        '
        Me.SecondLabel.Location = New System.Drawing.Point(4, 4)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.Size = New System.Drawing.Size(256, 18)
        Me.SecondLabel.Text = "SecondLabel"
        '
        'BP0Check
        '
        Me.BP0Check.Location = New System.Drawing.Point(4, 24)
        Me.BP0Check.Name = "BP0Check"
        Me.BP0Check.Size = New System.Drawing.Size(256, 22)
        Me.BP0Check.Text = "BP0Check"
        Me.BP0Check.UseVisualStyleBackColor = True
        '
        'BP1Check
        '
        Me.BP1Check.Location = New System.Drawing.Point(4, 48)
        Me.BP1Check.Name = "BP1Check"
        Me.BP1Check.Size = New System.Drawing.Size(256, 22)
        Me.BP1Check.Text = "BP1Check"
        Me.BP1Check.UseVisualStyleBackColor = True
        '
        'BP2Check
        '
        Me.BP2Check.Location = New System.Drawing.Point(4, 72)
        Me.BP2Check.Name = "BP2Check"
        Me.BP2Check.Size = New System.Drawing.Size(256, 22)
        Me.BP2Check.Text = "BP2Check"
        Me.BP2Check.UseVisualStyleBackColor = True
        '
        'BP3Check
        '
        Me.BP3Check.Location = New System.Drawing.Point(4, 96)
        Me.BP3Check.Name = "BP3Check"
        Me.BP3Check.Size = New System.Drawing.Size(256, 22)
        Me.BP3Check.Text = "BP3Check"
        Me.BP3Check.UseVisualStyleBackColor = True
        '
        'BP4Check
        '
        Me.BP4Check.Location = New System.Drawing.Point(4, 120)
        Me.BP4Check.Name = "BP4Check"
        Me.BP4Check.Size = New System.Drawing.Size(256, 22)
        Me.BP4Check.Text = "BP4Check"
        Me.BP4Check.UseVisualStyleBackColor = True
        '
        'BP5Check
        '
        Me.BP5Check.Location = New System.Drawing.Point(4, 144)
        Me.BP5Check.Name = "BP5Check"
        Me.BP5Check.Size = New System.Drawing.Size(256, 22)
        Me.BP5Check.Text = "BP5Check"
        Me.BP5Check.UseVisualStyleBackColor = True
        '
        'BP6Check
        '
        Me.BP6Check.Location = New System.Drawing.Point(4, 168)
        Me.BP6Check.Name = "BP6Check"
        Me.BP6Check.Size = New System.Drawing.Size(256, 22)
        Me.BP6Check.Text = "BP6Check"
        Me.BP6Check.UseVisualStyleBackColor = True
        '
        'FourthPanel
        '
        Me.FourthPanel.Location = New System.Drawing.Point(6, 344)
        Me.FourthPanel.Name = "FourthPanel"
        Me.FourthPanel.Size = New System.Drawing.Size(262, 270)
        Me.FourthPanel.Controls.Add(Me.PreviewCheck)
        Me.FourthPanel.Controls.Add(Me.PdfCheck)
        Me.FourthPanel.Controls.Add(Me.ProjectPanel)
        Me.FourthPanel.Controls.Add(Me.UserPanel)
        Me.FourthPanel.Controls.Add(Me.PrinterPanel)
        '
        'PreviewCheck
        '
        Me.PreviewCheck.Location = New System.Drawing.Point(4, 4)
        Me.PreviewCheck.Name = "PreviewCheck"
        Me.PreviewCheck.Size = New System.Drawing.Size(250, 22)
        Me.PreviewCheck.Text = "PreviewCheck"
        Me.PreviewCheck.UseVisualStyleBackColor = True
        '
        'PdfCheck
        '
        Me.PdfCheck.Location = New System.Drawing.Point(4, 28)
        Me.PdfCheck.Name = "PdfCheck"
        Me.PdfCheck.Size = New System.Drawing.Size(250, 22)
        Me.PdfCheck.Text = "PdfCheck"
        Me.PdfCheck.UseVisualStyleBackColor = True
        '
        'ProjectPanel
        '
        Me.ProjectPanel.Location = New System.Drawing.Point(4, 54)
        Me.ProjectPanel.Name = "ProjectPanel"
        Me.ProjectPanel.Size = New System.Drawing.Size(250, 30)
        Me.ProjectPanel.Controls.Add(Me.ArchiveCheck)
        '
        'ArchiveCheck
        '
        Me.ArchiveCheck.Location = New System.Drawing.Point(0, 4)
        Me.ArchiveCheck.Name = "ArchiveCheck"
        Me.ArchiveCheck.Size = New System.Drawing.Size(246, 22)
        Me.ArchiveCheck.Text = "ArchiveCheck"
        Me.ArchiveCheck.UseVisualStyleBackColor = True
        '
        'UserPanel
        '
        Me.UserPanel.Location = New System.Drawing.Point(4, 90)
        Me.UserPanel.Name = "UserPanel"
        Me.UserPanel.Size = New System.Drawing.Size(254, 56)
        Me.UserPanel.Controls.Add(Me.FirstLabel)
        Me.UserPanel.Controls.Add(Me.FirstComboBox)
        '
        'FirstLabel
        '
        Me.FirstLabel.Location = New System.Drawing.Point(0, 4)
        Me.FirstLabel.Name = "FirstLabel"
        Me.FirstLabel.Size = New System.Drawing.Size(200, 18)
        Me.FirstLabel.Text = "FirstLabel"
        '
        'FirstComboBox
        '
        Me.FirstComboBox.Location = New System.Drawing.Point(0, 26)
        Me.FirstComboBox.Name = "FirstComboBox"
        Me.FirstComboBox.Size = New System.Drawing.Size(250, 21)
        Me.FirstComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'PrinterPanel
        '
        Me.PrinterPanel.Location = New System.Drawing.Point(4, 150)
        Me.PrinterPanel.Name = "PrinterPanel"
        Me.PrinterPanel.Size = New System.Drawing.Size(254, 56)
        Me.PrinterPanel.Controls.Add(Me.PrinterChoiceCheck)
        Me.PrinterPanel.Controls.Add(Me.SecondComboBox)
        '
        'PrinterChoiceCheck
        '
        Me.PrinterChoiceCheck.Location = New System.Drawing.Point(0, 4)
        Me.PrinterChoiceCheck.Name = "PrinterChoiceCheck"
        Me.PrinterChoiceCheck.Size = New System.Drawing.Size(250, 22)
        Me.PrinterChoiceCheck.Text = "PrinterChoiceCheck"
        Me.PrinterChoiceCheck.UseVisualStyleBackColor = True
        '
        'SecondComboBox
        '
        Me.SecondComboBox.Location = New System.Drawing.Point(0, 28)
        Me.SecondComboBox.Name = "SecondComboBox"
        Me.SecondComboBox.Size = New System.Drawing.Size(250, 21)
        Me.SecondComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SecondComboBox.Enabled = False
        '
        'SecondPanel
        '
        Me.SecondPanel.Location = New System.Drawing.Point(6, 6)
        Me.SecondPanel.Name = "SecondPanel"
        Me.SecondPanel.Size = New System.Drawing.Size(262, 570)
        Me.SecondPanel.Controls.Add(Me.KennPtCheck)
        Me.SecondPanel.Controls.Add(Me.KennPStCheck)
        Me.SecondPanel.Controls.Add(Me.KennPSt2Check)
        Me.SecondPanel.Controls.Add(Me.KennPd1Check)
        Me.SecondPanel.Controls.Add(Me.KennPd2Check)
        Me.SecondPanel.Controls.Add(Me.KennDpdCheck)
        Me.SecondPanel.Controls.Add(Me.KennPwCheck)
        Me.SecondPanel.Controls.Add(Me.KennEtatotCheck)
        Me.SecondPanel.Controls.Add(Me.KennEtastatCheck)
        Me.SecondPanel.Controls.Add(Me.KennBpCheck)
        Me.SecondPanel.Controls.Add(Me.KennAkCheck)
        Me.SecondPanel.Controls.Add(Me.KennDrallCheck)
        Me.SecondPanel.Controls.Add(Me.KennDrallPwCheck)
        Me.SecondPanel.Controls.Add(Me.KennNReiheCheck)
        Me.SecondPanel.Controls.Add(Me.KennEtatotLrCheck)
        Me.SecondPanel.Controls.Add(Me.KennPv1Check)
        Me.SecondPanel.Controls.Add(Me.KennDifCheck)
        Me.SecondPanel.Controls.Add(Me.KennnMCheck)
        Me.SecondPanel.Controls.Add(Me.KenndPgleichCheck)
        Me.SecondPanel.Controls.Add(Me.FifthPanel)
        '
        'KennPtCheck
        '
        Me.KennPtCheck.Location = New System.Drawing.Point(4, 4)
        Me.KennPtCheck.Name = "KennPtCheck"
        Me.KennPtCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennPtCheck.Text = "KennPtCheck"
        Me.KennPtCheck.UseVisualStyleBackColor = True
        '
        'KennPStCheck
        '
        Me.KennPStCheck.Location = New System.Drawing.Point(4, 28)
        Me.KennPStCheck.Name = "KennPStCheck"
        Me.KennPStCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennPStCheck.Text = "KennPStCheck"
        Me.KennPStCheck.UseVisualStyleBackColor = True
        '
        'KennPSt2Check
        '
        Me.KennPSt2Check.Location = New System.Drawing.Point(4, 52)
        Me.KennPSt2Check.Name = "KennPSt2Check"
        Me.KennPSt2Check.Size = New System.Drawing.Size(250, 22)
        Me.KennPSt2Check.Text = "KennPSt2Check"
        Me.KennPSt2Check.UseVisualStyleBackColor = True
        '
        'KennPd1Check
        '
        Me.KennPd1Check.Location = New System.Drawing.Point(4, 76)
        Me.KennPd1Check.Name = "KennPd1Check"
        Me.KennPd1Check.Size = New System.Drawing.Size(250, 22)
        Me.KennPd1Check.Text = "KennPd1Check"
        Me.KennPd1Check.UseVisualStyleBackColor = True
        '
        'KennPd2Check
        '
        Me.KennPd2Check.Location = New System.Drawing.Point(4, 100)
        Me.KennPd2Check.Name = "KennPd2Check"
        Me.KennPd2Check.Size = New System.Drawing.Size(250, 22)
        Me.KennPd2Check.Text = "KennPd2Check"
        Me.KennPd2Check.UseVisualStyleBackColor = True
        '
        'KennDpdCheck
        '
        Me.KennDpdCheck.Location = New System.Drawing.Point(4, 124)
        Me.KennDpdCheck.Name = "KennDpdCheck"
        Me.KennDpdCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennDpdCheck.Text = "KennDpdCheck"
        Me.KennDpdCheck.UseVisualStyleBackColor = True
        '
        'KennPwCheck
        '
        Me.KennPwCheck.Location = New System.Drawing.Point(4, 148)
        Me.KennPwCheck.Name = "KennPwCheck"
        Me.KennPwCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennPwCheck.Text = "KennPwCheck"
        Me.KennPwCheck.UseVisualStyleBackColor = True
        '
        'KennEtatotCheck
        '
        Me.KennEtatotCheck.Location = New System.Drawing.Point(4, 172)
        Me.KennEtatotCheck.Name = "KennEtatotCheck"
        Me.KennEtatotCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennEtatotCheck.Text = "KennEtatotCheck"
        Me.KennEtatotCheck.UseVisualStyleBackColor = True
        '
        'KennEtastatCheck
        '
        Me.KennEtastatCheck.Location = New System.Drawing.Point(4, 196)
        Me.KennEtastatCheck.Name = "KennEtastatCheck"
        Me.KennEtastatCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennEtastatCheck.Text = "KennEtastatCheck"
        Me.KennEtastatCheck.UseVisualStyleBackColor = True
        '
        'KennBpCheck
        '
        Me.KennBpCheck.Location = New System.Drawing.Point(4, 220)
        Me.KennBpCheck.Name = "KennBpCheck"
        Me.KennBpCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennBpCheck.Text = "KennBpCheck"
        Me.KennBpCheck.UseVisualStyleBackColor = True
        '
        'KennAkCheck
        '
        Me.KennAkCheck.Location = New System.Drawing.Point(4, 244)
        Me.KennAkCheck.Name = "KennAkCheck"
        Me.KennAkCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennAkCheck.Text = "KennAkCheck"
        Me.KennAkCheck.UseVisualStyleBackColor = True
        '
        'KennDrallCheck
        '
        Me.KennDrallCheck.Location = New System.Drawing.Point(4, 268)
        Me.KennDrallCheck.Name = "KennDrallCheck"
        Me.KennDrallCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennDrallCheck.Text = "KennDrallCheck"
        Me.KennDrallCheck.UseVisualStyleBackColor = True
        '
        'KennDrallPwCheck
        '
        Me.KennDrallPwCheck.Location = New System.Drawing.Point(4, 292)
        Me.KennDrallPwCheck.Name = "KennDrallPwCheck"
        Me.KennDrallPwCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennDrallPwCheck.Text = "KennDrallPwCheck"
        Me.KennDrallPwCheck.UseVisualStyleBackColor = True
        '
        'KennNReiheCheck
        '
        Me.KennNReiheCheck.Location = New System.Drawing.Point(4, 316)
        Me.KennNReiheCheck.Name = "KennNReiheCheck"
        Me.KennNReiheCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennNReiheCheck.Text = "KennNReiheCheck"
        Me.KennNReiheCheck.UseVisualStyleBackColor = True
        '
        'KennEtatotLrCheck
        '
        Me.KennEtatotLrCheck.Location = New System.Drawing.Point(4, 340)
        Me.KennEtatotLrCheck.Name = "KennEtatotLrCheck"
        Me.KennEtatotLrCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennEtatotLrCheck.Text = "KennEtatotLrCheck"
        Me.KennEtatotLrCheck.UseVisualStyleBackColor = True
        '
        'KennPv1Check
        '
        Me.KennPv1Check.Location = New System.Drawing.Point(4, 364)
        Me.KennPv1Check.Name = "KennPv1Check"
        Me.KennPv1Check.Size = New System.Drawing.Size(250, 22)
        Me.KennPv1Check.Text = "KennPv1Check"
        Me.KennPv1Check.UseVisualStyleBackColor = True
        '
        'KennDifCheck
        '
        Me.KennDifCheck.Location = New System.Drawing.Point(4, 388)
        Me.KennDifCheck.Name = "KennDifCheck"
        Me.KennDifCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennDifCheck.Text = "KennDifCheck"
        Me.KennDifCheck.UseVisualStyleBackColor = True
        '
        'KennnMCheck
        '
        Me.KennnMCheck.Location = New System.Drawing.Point(4, 412)
        Me.KennnMCheck.Name = "KennnMCheck"
        Me.KennnMCheck.Size = New System.Drawing.Size(250, 22)
        Me.KennnMCheck.Text = "KennnMCheck"
        Me.KennnMCheck.UseVisualStyleBackColor = True
        '
        'KenndPgleichCheck
        '
        Me.KenndPgleichCheck.Location = New System.Drawing.Point(4, 436)
        Me.KenndPgleichCheck.Name = "KenndPgleichCheck"
        Me.KenndPgleichCheck.Size = New System.Drawing.Size(250, 22)
        Me.KenndPgleichCheck.Text = "KenndPgleichCheck"
        Me.KenndPgleichCheck.UseVisualStyleBackColor = True
        '
        'FifthPanel
        '
        Me.FifthPanel.Location = New System.Drawing.Point(4, 460)
        Me.FifthPanel.Name = "FifthPanel"
        Me.FifthPanel.Size = New System.Drawing.Size(250, 50)
        Me.FifthPanel.Controls.Add(Me.KennLinRadio)
        Me.FifthPanel.Controls.Add(Me.KennLogRadio)
        '
        'KennLinRadio
        '
        Me.KennLinRadio.Location = New System.Drawing.Point(0, 0)
        Me.KennLinRadio.Name = "KennLinRadio"
        Me.KennLinRadio.Size = New System.Drawing.Size(240, 22)
        Me.KennLinRadio.Text = "KennLinRadio"
        Me.KennLinRadio.UseVisualStyleBackColor = True
        Me.KennLinRadio.Checked = True
        '
        'KennLogRadio
        '
        Me.KennLogRadio.Location = New System.Drawing.Point(0, 24)
        Me.KennLogRadio.Name = "KennLogRadio"
        Me.KennLogRadio.Size = New System.Drawing.Size(240, 22)
        Me.KennLogRadio.Text = "KennLogRadio"
        Me.KennLogRadio.UseVisualStyleBackColor = True
        '
        'OptionPanel
        '
        Me.OptionPanel.Location = New System.Drawing.Point(276, 212)
        Me.OptionPanel.Name = "OptionPanel"
        Me.OptionPanel.Size = New System.Drawing.Size(268, 262)
        Me.OptionPanel.Controls.Add(Me.TwentySecondLabel)
        Me.OptionPanel.Controls.Add(Me.RotationComboBox)
        Me.OptionPanel.Controls.Add(Me.TwentyThirdLabel)
        Me.OptionPanel.Controls.Add(Me.PositionTextBox)
        Me.OptionPanel.Controls.Add(Me.MotorPositionYesRadio)
        Me.OptionPanel.Controls.Add(Me.MotorPositionNoRadio)
        Me.OptionPanel.Controls.Add(Me.AtexOptionCheck)
        Me.OptionPanel.Controls.Add(Me.FepaOptionCheck)
        Me.OptionPanel.Controls.Add(Me.BlocklagerOptionCheck)
        Me.OptionPanel.Controls.Add(Me.TwentyFourthLabel)
        Me.OptionPanel.Controls.Add(Me.Akz1ComboBox)
        Me.OptionPanel.Controls.Add(Me.TwentyFifthLabel)
        Me.OptionPanel.Controls.Add(Me.Akz2ComboBox)
        '
        'TwentySecondLabel
        '
        Me.TwentySecondLabel.Location = New System.Drawing.Point(4, 7)
        Me.TwentySecondLabel.Name = "TwentySecondLabel"
        Me.TwentySecondLabel.Size = New System.Drawing.Size(120, 18)
        Me.TwentySecondLabel.Text = "TwentySecondLabel"
        '
        'RotationComboBox
        '
        Me.RotationComboBox.Location = New System.Drawing.Point(128, 4)
        Me.RotationComboBox.Name = "RotationComboBox"
        Me.RotationComboBox.Size = New System.Drawing.Size(132, 21)
        Me.RotationComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'TwentyThirdLabel
        '
        Me.TwentyThirdLabel.Location = New System.Drawing.Point(4, 35)
        Me.TwentyThirdLabel.Name = "TwentyThirdLabel"
        Me.TwentyThirdLabel.Size = New System.Drawing.Size(120, 18)
        Me.TwentyThirdLabel.Text = "TwentyThirdLabel"
        '
        'PositionTextBox
        '
        Me.PositionTextBox.Location = New System.Drawing.Point(128, 32)
        Me.PositionTextBox.Name = "PositionTextBox"
        Me.PositionTextBox.Size = New System.Drawing.Size(132, 21)
        Me.PositionTextBox.Text = "0"
        '
        'MotorPositionYesRadio
        '
        Me.MotorPositionYesRadio.Location = New System.Drawing.Point(4, 60)
        Me.MotorPositionYesRadio.Name = "MotorPositionYesRadio"
        Me.MotorPositionYesRadio.Size = New System.Drawing.Size(125, 22)
        Me.MotorPositionYesRadio.Text = "MotorPositionYesRadio"
        Me.MotorPositionYesRadio.UseVisualStyleBackColor = True
        '
        'MotorPositionNoRadio
        '
        Me.MotorPositionNoRadio.Location = New System.Drawing.Point(132, 60)
        Me.MotorPositionNoRadio.Name = "MotorPositionNoRadio"
        Me.MotorPositionNoRadio.Size = New System.Drawing.Size(125, 22)
        Me.MotorPositionNoRadio.Text = "MotorPositionNoRadio"
        Me.MotorPositionNoRadio.UseVisualStyleBackColor = True
        Me.MotorPositionNoRadio.Checked = True
        '
        'AtexOptionCheck
        '
        Me.AtexOptionCheck.Location = New System.Drawing.Point(4, 88)
        Me.AtexOptionCheck.Name = "7099"
        Me.AtexOptionCheck.Size = New System.Drawing.Size(256, 22)
        Me.AtexOptionCheck.Text = "AtexOptionCheck"
        Me.AtexOptionCheck.UseVisualStyleBackColor = True
        '
        'FepaOptionCheck
        '
        Me.FepaOptionCheck.Location = New System.Drawing.Point(4, 114)
        Me.FepaOptionCheck.Name = "7075"
        Me.FepaOptionCheck.Size = New System.Drawing.Size(256, 22)
        Me.FepaOptionCheck.Text = "FepaOptionCheck"
        Me.FepaOptionCheck.UseVisualStyleBackColor = True
        '
        'BlocklagerOptionCheck
        '
        Me.BlocklagerOptionCheck.Location = New System.Drawing.Point(4, 140)
        Me.BlocklagerOptionCheck.Name = "7027"
        Me.BlocklagerOptionCheck.Size = New System.Drawing.Size(256, 22)
        Me.BlocklagerOptionCheck.Text = "BlocklagerOptionCheck"
        Me.BlocklagerOptionCheck.UseVisualStyleBackColor = True
        '
        'TwentyFourthLabel
        '
        Me.TwentyFourthLabel.Location = New System.Drawing.Point(4, 171)
        Me.TwentyFourthLabel.Name = "TwentyFourthLabel"
        Me.TwentyFourthLabel.Size = New System.Drawing.Size(120, 18)
        Me.TwentyFourthLabel.Text = "TwentyFourthLabel"
        '
        'Akz1ComboBox
        '
        Me.Akz1ComboBox.Location = New System.Drawing.Point(128, 168)
        Me.Akz1ComboBox.Name = "7123"
        Me.Akz1ComboBox.Size = New System.Drawing.Size(132, 21)
        '
        'TwentyFifthLabel
        '
        Me.TwentyFifthLabel.Location = New System.Drawing.Point(4, 199)
        Me.TwentyFifthLabel.Name = "TwentyFifthLabel"
        Me.TwentyFifthLabel.Size = New System.Drawing.Size(120, 18)
        Me.TwentyFifthLabel.Text = "TwentyFifthLabel"
        '
        'Akz2ComboBox
        '
        Me.Akz2ComboBox.Location = New System.Drawing.Point(128, 196)
        Me.Akz2ComboBox.Name = "7006"
        Me.Akz2ComboBox.Size = New System.Drawing.Size(132, 21)
        '
        'MotorPanel
        '
        Me.MotorPanel.Location = New System.Drawing.Point(276, 480)
        Me.MotorPanel.Name = "MotorPanel"
        Me.MotorPanel.Size = New System.Drawing.Size(268, 134)
        Me.MotorPanel.Controls.Add(Me.TwentySixthLabel)
        Me.MotorPanel.Controls.Add(Me.MotorPowerTextBox)
        Me.MotorPanel.Controls.Add(Me.TwentySeventhLabel)
        Me.MotorPanel.Controls.Add(Me.MotorSpeedTextBox)
        Me.MotorPanel.Controls.Add(Me.TwentyEighthLabel)
        Me.MotorPanel.Controls.Add(Me.MotorWeightTextBox)
        Me.MotorPanel.Controls.Add(Me.MotorButton)
        '
        'TwentySixthLabel
        '
        Me.TwentySixthLabel.Location = New System.Drawing.Point(4, 7)
        Me.TwentySixthLabel.Name = "TwentySixthLabel"
        Me.TwentySixthLabel.Size = New System.Drawing.Size(120, 18)
        Me.TwentySixthLabel.Text = "TwentySixthLabel"
        '
        'MotorPowerTextBox
        '
        Me.MotorPowerTextBox.Location = New System.Drawing.Point(128, 4)
        Me.MotorPowerTextBox.Name = "MotorPowerTextBox"
        Me.MotorPowerTextBox.Size = New System.Drawing.Size(132, 20)
        Me.MotorPowerTextBox.Tag = "11440"
        '
        'TwentySeventhLabel
        '
        Me.TwentySeventhLabel.Location = New System.Drawing.Point(4, 35)
        Me.TwentySeventhLabel.Name = "TwentySeventhLabel"
        Me.TwentySeventhLabel.Size = New System.Drawing.Size(120, 18)
        Me.TwentySeventhLabel.Text = "TwentySeventhLabel"
        '
        'MotorSpeedTextBox
        '
        Me.MotorSpeedTextBox.Location = New System.Drawing.Point(128, 32)
        Me.MotorSpeedTextBox.Name = "MotorSpeedTextBox"
        Me.MotorSpeedTextBox.Size = New System.Drawing.Size(132, 20)
        Me.MotorSpeedTextBox.Tag = "11455"
        '
        'TwentyEighthLabel
        '
        Me.TwentyEighthLabel.Location = New System.Drawing.Point(4, 63)
        Me.TwentyEighthLabel.Name = "TwentyEighthLabel"
        Me.TwentyEighthLabel.Size = New System.Drawing.Size(120, 18)
        Me.TwentyEighthLabel.Text = "TwentyEighthLabel"
        '
        'MotorWeightTextBox
        '
        Me.MotorWeightTextBox.Location = New System.Drawing.Point(128, 60)
        Me.MotorWeightTextBox.Name = "MotorWeightTextBox"
        Me.MotorWeightTextBox.Size = New System.Drawing.Size(132, 20)
        Me.MotorWeightTextBox.Tag = "11470"
        '
        'MotorButton
        '
        Me.MotorButton.Location = New System.Drawing.Point(128, 88)
        Me.MotorButton.Name = "MotorButton"
        Me.MotorButton.Size = New System.Drawing.Size(132, 26)
        Me.MotorButton.Text = "MotorButton"
        Me.MotorButton.UseVisualStyleBackColor = True
        '
        'SixthPanel
        '
        Me.SixthPanel.Location = New System.Drawing.Point(6, 6)
        Me.SixthPanel.Name = "SixthPanel"
        Me.SixthPanel.Size = New System.Drawing.Size(538, 250)
        Me.SixthPanel.Controls.Add(Me.ThirdLabel)
        Me.SixthPanel.Controls.Add(Me.FirstTextBox)
        Me.SixthPanel.Controls.Add(Me.FourthLabel)
        Me.SixthPanel.Controls.Add(Me.SecondTextBox)
        Me.SixthPanel.Controls.Add(Me.FifthLabel)
        Me.SixthPanel.Controls.Add(Me.ThirdTextBox)
        Me.SixthPanel.Controls.Add(Me.SixthLabel)
        Me.SixthPanel.Controls.Add(Me.FourthTextBox)
        Me.SixthPanel.Controls.Add(Me.SeventhLabel)
        Me.SixthPanel.Controls.Add(Me.FifthTextBox)
        Me.SixthPanel.Controls.Add(Me.EighthLabel)
        Me.SixthPanel.Controls.Add(Me.SixthTextBox)
        Me.SixthPanel.Controls.Add(Me.NinthLabel)
        Me.SixthPanel.Controls.Add(Me.SeventhTextBox)
        Me.SixthPanel.Controls.Add(Me.TenthLabel)
        Me.SixthPanel.Controls.Add(Me.EighthTextBox)
        Me.SixthPanel.Controls.Add(Me.ThirtyFifthLabel)
        Me.SixthPanel.Controls.Add(Me.NinthTextBox)
        '
        'ThirdLabel
        '
        Me.ThirdLabel.Location = New System.Drawing.Point(4, 7)
        Me.ThirdLabel.Name = "ThirdLabel"
        Me.ThirdLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirdLabel.Text = "ThirdLabel"
        '
        'FirstTextBox
        '
        Me.FirstTextBox.Location = New System.Drawing.Point(160, 4)
        Me.FirstTextBox.Name = "FirstTextBox"
        Me.FirstTextBox.Size = New System.Drawing.Size(370, 20)
        '
        'FourthLabel
        '
        Me.FourthLabel.Location = New System.Drawing.Point(4, 33)
        Me.FourthLabel.Name = "FourthLabel"
        Me.FourthLabel.Size = New System.Drawing.Size(150, 18)
        Me.FourthLabel.Text = "FourthLabel"
        '
        'SecondTextBox
        '
        Me.SecondTextBox.Location = New System.Drawing.Point(160, 30)
        Me.SecondTextBox.Name = "SecondTextBox"
        Me.SecondTextBox.Size = New System.Drawing.Size(370, 20)
        '
        'FifthLabel
        '
        Me.FifthLabel.Location = New System.Drawing.Point(4, 59)
        Me.FifthLabel.Name = "FifthLabel"
        Me.FifthLabel.Size = New System.Drawing.Size(150, 18)
        Me.FifthLabel.Text = "FifthLabel"
        '
        'ThirdTextBox
        '
        Me.ThirdTextBox.Location = New System.Drawing.Point(160, 56)
        Me.ThirdTextBox.Name = "ThirdTextBox"
        Me.ThirdTextBox.Size = New System.Drawing.Size(370, 20)
        '
        'SixthLabel
        '
        Me.SixthLabel.Location = New System.Drawing.Point(4, 85)
        Me.SixthLabel.Name = "SixthLabel"
        Me.SixthLabel.Size = New System.Drawing.Size(150, 18)
        Me.SixthLabel.Text = "SixthLabel"
        '
        'FourthTextBox
        '
        Me.FourthTextBox.Location = New System.Drawing.Point(160, 82)
        Me.FourthTextBox.Name = "FourthTextBox"
        Me.FourthTextBox.Size = New System.Drawing.Size(370, 20)
        '
        'SeventhLabel
        '
        Me.SeventhLabel.Location = New System.Drawing.Point(4, 111)
        Me.SeventhLabel.Name = "SeventhLabel"
        Me.SeventhLabel.Size = New System.Drawing.Size(150, 18)
        Me.SeventhLabel.Text = "SeventhLabel"
        '
        'FifthTextBox
        '
        Me.FifthTextBox.Location = New System.Drawing.Point(160, 108)
        Me.FifthTextBox.Name = "FifthTextBox"
        Me.FifthTextBox.Size = New System.Drawing.Size(370, 20)
        '
        'EighthLabel
        '
        Me.EighthLabel.Location = New System.Drawing.Point(4, 137)
        Me.EighthLabel.Name = "EighthLabel"
        Me.EighthLabel.Size = New System.Drawing.Size(150, 18)
        Me.EighthLabel.Text = "EighthLabel"
        '
        'SixthTextBox
        '
        Me.SixthTextBox.Location = New System.Drawing.Point(160, 134)
        Me.SixthTextBox.Name = "SixthTextBox"
        Me.SixthTextBox.Size = New System.Drawing.Size(370, 20)
        '
        'NinthLabel
        '
        Me.NinthLabel.Location = New System.Drawing.Point(4, 163)
        Me.NinthLabel.Name = "NinthLabel"
        Me.NinthLabel.Size = New System.Drawing.Size(150, 18)
        Me.NinthLabel.Text = "NinthLabel"
        '
        'SeventhTextBox
        '
        Me.SeventhTextBox.Location = New System.Drawing.Point(160, 160)
        Me.SeventhTextBox.Name = "SeventhTextBox"
        Me.SeventhTextBox.Size = New System.Drawing.Size(370, 20)
        '
        'TenthLabel
        '
        Me.TenthLabel.Location = New System.Drawing.Point(4, 189)
        Me.TenthLabel.Name = "TenthLabel"
        Me.TenthLabel.Size = New System.Drawing.Size(150, 18)
        Me.TenthLabel.Text = "TenthLabel"
        '
        'EighthTextBox
        '
        Me.EighthTextBox.Location = New System.Drawing.Point(160, 186)
        Me.EighthTextBox.Name = "EighthTextBox"
        Me.EighthTextBox.Size = New System.Drawing.Size(370, 20)
        '
        'ThirtyFifthLabel
        '
        Me.ThirtyFifthLabel.Location = New System.Drawing.Point(4, 215)
        Me.ThirtyFifthLabel.Name = "ThirtyFifthLabel"
        Me.ThirtyFifthLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirtyFifthLabel.Text = "ThirtyFifthLabel"
        '
        'NinthTextBox
        '
        Me.NinthTextBox.Location = New System.Drawing.Point(160, 212)
        Me.NinthTextBox.Name = "NinthTextBox"
        Me.NinthTextBox.Size = New System.Drawing.Size(370, 20)
        '
        'SeventhPanel
        '
        Me.SeventhPanel.Location = New System.Drawing.Point(6, 262)
        Me.SeventhPanel.Name = "SeventhPanel"
        Me.SeventhPanel.Size = New System.Drawing.Size(538, 170)
        Me.SeventhPanel.Controls.Add(Me.EleventhLabel)
        Me.SeventhPanel.Controls.Add(Me.BP1TextBox)
        Me.SeventhPanel.Controls.Add(Me.TwelfthLabel)
        Me.SeventhPanel.Controls.Add(Me.BP2TextBox)
        Me.SeventhPanel.Controls.Add(Me.ThirteenthLabel)
        Me.SeventhPanel.Controls.Add(Me.BP3TextBox)
        Me.SeventhPanel.Controls.Add(Me.FourteenthLabel)
        Me.SeventhPanel.Controls.Add(Me.BP4TextBox)
        Me.SeventhPanel.Controls.Add(Me.FifteenthLabel)
        Me.SeventhPanel.Controls.Add(Me.BP5TextBox)
        Me.SeventhPanel.Controls.Add(Me.SixteenthLabel)
        Me.SeventhPanel.Controls.Add(Me.BP6TextBox)
        '
        'EleventhLabel
        '
        Me.EleventhLabel.Location = New System.Drawing.Point(4, 7)
        Me.EleventhLabel.Name = "EleventhLabel"
        Me.EleventhLabel.Size = New System.Drawing.Size(150, 18)
        Me.EleventhLabel.Text = "EleventhLabel"
        '
        'BP1TextBox
        '
        Me.BP1TextBox.Location = New System.Drawing.Point(160, 4)
        Me.BP1TextBox.Name = "BP1TextBox"
        Me.BP1TextBox.Size = New System.Drawing.Size(370, 20)
        '
        'TwelfthLabel
        '
        Me.TwelfthLabel.Location = New System.Drawing.Point(4, 33)
        Me.TwelfthLabel.Name = "TwelfthLabel"
        Me.TwelfthLabel.Size = New System.Drawing.Size(150, 18)
        Me.TwelfthLabel.Text = "TwelfthLabel"
        '
        'BP2TextBox
        '
        Me.BP2TextBox.Location = New System.Drawing.Point(160, 30)
        Me.BP2TextBox.Name = "BP2TextBox"
        Me.BP2TextBox.Size = New System.Drawing.Size(370, 20)
        '
        'ThirteenthLabel
        '
        Me.ThirteenthLabel.Location = New System.Drawing.Point(4, 59)
        Me.ThirteenthLabel.Name = "ThirteenthLabel"
        Me.ThirteenthLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirteenthLabel.Text = "ThirteenthLabel"
        '
        'BP3TextBox
        '
        Me.BP3TextBox.Location = New System.Drawing.Point(160, 56)
        Me.BP3TextBox.Name = "BP3TextBox"
        Me.BP3TextBox.Size = New System.Drawing.Size(370, 20)
        '
        'FourteenthLabel
        '
        Me.FourteenthLabel.Location = New System.Drawing.Point(4, 85)
        Me.FourteenthLabel.Name = "FourteenthLabel"
        Me.FourteenthLabel.Size = New System.Drawing.Size(150, 18)
        Me.FourteenthLabel.Text = "FourteenthLabel"
        '
        'BP4TextBox
        '
        Me.BP4TextBox.Location = New System.Drawing.Point(160, 82)
        Me.BP4TextBox.Name = "BP4TextBox"
        Me.BP4TextBox.Size = New System.Drawing.Size(370, 20)
        '
        'FifteenthLabel
        '
        Me.FifteenthLabel.Location = New System.Drawing.Point(4, 111)
        Me.FifteenthLabel.Name = "FifteenthLabel"
        Me.FifteenthLabel.Size = New System.Drawing.Size(150, 18)
        Me.FifteenthLabel.Text = "FifteenthLabel"
        '
        'BP5TextBox
        '
        Me.BP5TextBox.Location = New System.Drawing.Point(160, 108)
        Me.BP5TextBox.Name = "BP5TextBox"
        Me.BP5TextBox.Size = New System.Drawing.Size(370, 20)
        '
        'SixteenthLabel
        '
        Me.SixteenthLabel.Location = New System.Drawing.Point(4, 137)
        Me.SixteenthLabel.Name = "SixteenthLabel"
        Me.SixteenthLabel.Size = New System.Drawing.Size(150, 18)
        Me.SixteenthLabel.Text = "SixteenthLabel"
        '
        'BP6TextBox
        '
        Me.BP6TextBox.Location = New System.Drawing.Point(160, 134)
        Me.BP6TextBox.Name = "BP6TextBox"
        Me.BP6TextBox.Size = New System.Drawing.Size(370, 20)
        '
        'TenthPanel
        '
        Me.TenthPanel.Location = New System.Drawing.Point(6, 438)
        Me.TenthPanel.Name = "TenthPanel"
        Me.TenthPanel.Size = New System.Drawing.Size(538, 140)
        Me.TenthPanel.Controls.Add(Me.TwentyFirstLabel)
        Me.TenthPanel.Controls.Add(Me.ThirtiethLabel)
        Me.TenthPanel.Controls.Add(Me.Input1TextBox)
        Me.TenthPanel.Controls.Add(Me.ThirtyFirstLabel)
        Me.TenthPanel.Controls.Add(Me.Input2TextBox)
        Me.TenthPanel.Controls.Add(Me.ThirtySecondLabel)
        Me.TenthPanel.Controls.Add(Me.Input3TextBox)
        Me.TenthPanel.Controls.Add(Me.ThirtyThirdLabel)
        Me.TenthPanel.Controls.Add(Me.Input4TextBox)
        Me.TenthPanel.Controls.Add(Me.ThirdButton)
        '
        'TwentyFirstLabel
        '
        Me.TwentyFirstLabel.Location = New System.Drawing.Point(4, 4)
        Me.TwentyFirstLabel.Name = "TwentyFirstLabel"
        Me.TwentyFirstLabel.Size = New System.Drawing.Size(528, 18)
        Me.TwentyFirstLabel.Text = "TwentyFirstLabel"
        '
        'ThirtiethLabel
        '
        Me.ThirtiethLabel.Location = New System.Drawing.Point(4, 29)
        Me.ThirtiethLabel.Name = "ThirtiethLabel"
        Me.ThirtiethLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirtiethLabel.Text = "ThirtiethLabel"
        '
        'Input1TextBox
        '
        Me.Input1TextBox.Location = New System.Drawing.Point(160, 26)
        Me.Input1TextBox.Name = "Input1TextBox"
        Me.Input1TextBox.Size = New System.Drawing.Size(90, 20)
        '
        'ThirtyFirstLabel
        '
        Me.ThirtyFirstLabel.Location = New System.Drawing.Point(4, 53)
        Me.ThirtyFirstLabel.Name = "ThirtyFirstLabel"
        Me.ThirtyFirstLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirtyFirstLabel.Text = "ThirtyFirstLabel"
        '
        'Input2TextBox
        '
        Me.Input2TextBox.Location = New System.Drawing.Point(160, 50)
        Me.Input2TextBox.Name = "Input2TextBox"
        Me.Input2TextBox.Size = New System.Drawing.Size(90, 20)
        '
        'ThirtySecondLabel
        '
        Me.ThirtySecondLabel.Location = New System.Drawing.Point(4, 77)
        Me.ThirtySecondLabel.Name = "ThirtySecondLabel"
        Me.ThirtySecondLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirtySecondLabel.Text = "ThirtySecondLabel"
        '
        'Input3TextBox
        '
        Me.Input3TextBox.Location = New System.Drawing.Point(160, 74)
        Me.Input3TextBox.Name = "Input3TextBox"
        Me.Input3TextBox.Size = New System.Drawing.Size(90, 20)
        '
        'ThirtyThirdLabel
        '
        Me.ThirtyThirdLabel.Location = New System.Drawing.Point(4, 101)
        Me.ThirtyThirdLabel.Name = "ThirtyThirdLabel"
        Me.ThirtyThirdLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirtyThirdLabel.Text = "ThirtyThirdLabel"
        '
        'Input4TextBox
        '
        Me.Input4TextBox.Location = New System.Drawing.Point(160, 98)
        Me.Input4TextBox.Name = "Input4TextBox"
        Me.Input4TextBox.Size = New System.Drawing.Size(90, 20)
        '
        'ThirdButton
        '
        Me.ThirdButton.Location = New System.Drawing.Point(400, 106)
        Me.ThirdButton.Name = "ThirdButton"
        Me.ThirdButton.Size = New System.Drawing.Size(130, 26)
        Me.ThirdButton.Text = "ThirdButton"
        Me.ThirdButton.UseVisualStyleBackColor = True
        '
        'ExtraPanel
        '
        Me.ExtraPanel.Location = New System.Drawing.Point(6, 6)
        Me.ExtraPanel.Name = "ExtraPanel"
        Me.ExtraPanel.Size = New System.Drawing.Size(538, 570)
        Me.ExtraPanel.Controls.Add(Me.ThirtySixthLabel)
        Me.ExtraPanel.Controls.Add(Me.SecondChoiceBox)
        Me.ExtraPanel.Controls.Add(Me.ThirtySeventhLabel)
        Me.ExtraPanel.Controls.Add(Me.ThirdChoiceBox)
        Me.ExtraPanel.Controls.Add(Me.ThirtyEighthLabel)
        Me.ExtraPanel.Controls.Add(Me.NinthChoiceBox)
        Me.ExtraPanel.Controls.Add(Me.ThirtyNinthLabel)
        Me.ExtraPanel.Controls.Add(Me.TenthChoiceBox)
        Me.ExtraPanel.Controls.Add(Me.NinthPanel)
        Me.ExtraPanel.Controls.Add(Me.AtexCheck)
        Me.ExtraPanel.Controls.Add(Me.FepaCheck)
        Me.ExtraPanel.Controls.Add(Me.BlocklagerCheck)
        Me.ExtraPanel.Controls.Add(Me.PoptTdat2Check)
        Me.ExtraPanel.Controls.Add(Me.PoptTdat3Check)
        Me.ExtraPanel.Controls.Add(Me.FortiethLabel)
        Me.ExtraPanel.Controls.Add(Me.FirstChoiceButton)
        '
        'ThirtySixthLabel
        '
        Me.ThirtySixthLabel.Location = New System.Drawing.Point(4, 7)
        Me.ThirtySixthLabel.Name = "ThirtySixthLabel"
        Me.ThirtySixthLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirtySixthLabel.Text = "ThirtySixthLabel"
        '
        'SecondChoiceBox
        '
        Me.SecondChoiceBox.Location = New System.Drawing.Point(160, 4)
        Me.SecondChoiceBox.Name = "SecondChoiceBox"
        Me.SecondChoiceBox.Size = New System.Drawing.Size(200, 21)
        '
        'ThirtySeventhLabel
        '
        Me.ThirtySeventhLabel.Location = New System.Drawing.Point(4, 35)
        Me.ThirtySeventhLabel.Name = "ThirtySeventhLabel"
        Me.ThirtySeventhLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirtySeventhLabel.Text = "ThirtySeventhLabel"
        '
        'ThirdChoiceBox
        '
        Me.ThirdChoiceBox.Location = New System.Drawing.Point(160, 32)
        Me.ThirdChoiceBox.Name = "ThirdChoiceBox"
        Me.ThirdChoiceBox.Size = New System.Drawing.Size(200, 21)
        '
        'ThirtyEighthLabel
        '
        Me.ThirtyEighthLabel.Location = New System.Drawing.Point(4, 63)
        Me.ThirtyEighthLabel.Name = "ThirtyEighthLabel"
        Me.ThirtyEighthLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirtyEighthLabel.Text = "ThirtyEighthLabel"
        '
        'NinthChoiceBox
        '
        Me.NinthChoiceBox.Location = New System.Drawing.Point(160, 60)
        Me.NinthChoiceBox.Name = "NinthChoiceBox"
        Me.NinthChoiceBox.Size = New System.Drawing.Size(200, 21)
        '
        'ThirtyNinthLabel
        '
        Me.ThirtyNinthLabel.Location = New System.Drawing.Point(4, 91)
        Me.ThirtyNinthLabel.Name = "ThirtyNinthLabel"
        Me.ThirtyNinthLabel.Size = New System.Drawing.Size(150, 18)
        Me.ThirtyNinthLabel.Text = "ThirtyNinthLabel"
        '
        'TenthChoiceBox
        '
        Me.TenthChoiceBox.Location = New System.Drawing.Point(160, 88)
        Me.TenthChoiceBox.Name = "TenthChoiceBox"
        Me.TenthChoiceBox.Size = New System.Drawing.Size(200, 21)
        '
        'NinthPanel
        '
        Me.NinthPanel.Location = New System.Drawing.Point(4, 116)
        Me.NinthPanel.Name = "NinthPanel"
        Me.NinthPanel.Size = New System.Drawing.Size(360, 26)
        Me.NinthPanel.Controls.Add(Me.FirstRadio)
        Me.NinthPanel.Controls.Add(Me.SecondRadio)
        '
        'FirstRadio
        '
        Me.FirstRadio.Location = New System.Drawing.Point(0, 2)
        Me.FirstRadio.Name = "FirstRadio"
        Me.FirstRadio.Size = New System.Drawing.Size(170, 22)
        Me.FirstRadio.Text = "FirstRadio"
        Me.FirstRadio.UseVisualStyleBackColor = True
        '
        'SecondRadio
        '
        Me.SecondRadio.Location = New System.Drawing.Point(176, 2)
        Me.SecondRadio.Name = "SecondRadio"
        Me.SecondRadio.Size = New System.Drawing.Size(170, 22)
        Me.SecondRadio.Text = "SecondRadio"
        Me.SecondRadio.UseVisualStyleBackColor = True
        '
        'AtexCheck
        '
        Me.AtexCheck.Location = New System.Drawing.Point(4, 146)
        Me.AtexCheck.Name = "AtexCheck"
        Me.AtexCheck.Size = New System.Drawing.Size(300, 22)
        Me.AtexCheck.Text = "AtexCheck"
        Me.AtexCheck.UseVisualStyleBackColor = True
        '
        'FepaCheck
        '
        Me.FepaCheck.Location = New System.Drawing.Point(4, 170)
        Me.FepaCheck.Name = "FepaCheck"
        Me.FepaCheck.Size = New System.Drawing.Size(300, 22)
        Me.FepaCheck.Text = "FepaCheck"
        Me.FepaCheck.UseVisualStyleBackColor = True
        '
        'BlocklagerCheck
        '
        Me.BlocklagerCheck.Location = New System.Drawing.Point(4, 194)
        Me.BlocklagerCheck.Name = "BlocklagerCheck"
        Me.BlocklagerCheck.Size = New System.Drawing.Size(300, 22)
        Me.BlocklagerCheck.Text = "BlocklagerCheck"
        Me.BlocklagerCheck.UseVisualStyleBackColor = True
        '
        'PoptTdat2Check
        '
        Me.PoptTdat2Check.Location = New System.Drawing.Point(4, 218)
        Me.PoptTdat2Check.Name = "PoptTdat2Check"
        Me.PoptTdat2Check.Size = New System.Drawing.Size(300, 22)
        Me.PoptTdat2Check.Text = "PoptTdat2Check"
        Me.PoptTdat2Check.UseVisualStyleBackColor = True
        '
        'PoptTdat3Check
        '
        Me.PoptTdat3Check.Location = New System.Drawing.Point(4, 242)
        Me.PoptTdat3Check.Name = "PoptTdat3Check"
        Me.PoptTdat3Check.Size = New System.Drawing.Size(300, 22)
        Me.PoptTdat3Check.Text = "PoptTdat3Check"
        Me.PoptTdat3Check.UseVisualStyleBackColor = True
        '
        'FortiethLabel
        '
        Me.FortiethLabel.Location = New System.Drawing.Point(4, 269)
        Me.FortiethLabel.Name = "FortiethLabel"
        Me.FortiethLabel.Size = New System.Drawing.Size(150, 18)
        Me.FortiethLabel.Text = "FortiethLabel"
        '
        'FirstChoiceButton
        '
        Me.FirstChoiceButton.Location = New System.Drawing.Point(160, 266)
        Me.FirstChoiceButton.Name = "FirstChoiceButton"
        Me.FirstChoiceButton.Size = New System.Drawing.Size(200, 26)
        Me.FirstChoiceButton.Text = "FirstChoiceButton"
        Me.FirstChoiceButton.UseVisualStyleBackColor = True
        '
        'PrintOptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 716)
        Me.CancelButton = Me.SecondButton
        Me.SecondButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.Add(Me.SecondButton)
        Me.Controls.Add(Me.SendButton)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.ProjectButton)
        Me.Controls.Add(Me.FourthButton)
        Me.Controls.Add(Me.FirstButton)
        Me.Controls.Add(Me.EighteenthLabel)
        Me.Controls.Add(Me.SeventeenthLabel)
        Me.Controls.Add(Me.NineteenthLabel)
        Me.Controls.Add(Me.SecondRowTextBox)
        Me.Controls.Add(Me.FirstRowTextBox)
        Me.Controls.Add(Me.ThirdRowLabel)
        Me.Controls.Add(Me.SecondRowLabel)
        Me.Controls.Add(Me.FirstRowLabel)
        Me.Controls.Add(Me.FirstPictureBox)
        Me.Controls.Add(Me.MainTabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrintOptionsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PrintOptionsForm"
        Me.MainTabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

        ' Handlers of the dialog's own pieces (the option boxes and text fields are wired by
        ' InitializeControls when the dialog loads).
        AddHandler Me.Load, AddressOf OnFormLoad
        AddHandler Me.Shown, AddressOf ReadMotorValuesFromControls
        AddHandler Me.FormClosed, AddressOf OnFormClosed
        AddHandler Me.FirstButton.Click, AddressOf PrintReport
        AddHandler Me.FourthButton.Click, AddressOf BuildDocumentText
        AddHandler Me.ProjectButton.Click, AddressOf ConfirmAndStore
        AddHandler Me.ExportButton.Click, AddressOf StartApplication
        AddHandler Me.SendButton.Click, Sub() SendMail(AppState.PathSettings.TempPath & TextResources.GetResource(10708))
        AddHandler Me.ThirdButton.Click, AddressOf FillBPData
        AddHandler Me.MotorButton.Click, AddressOf OnArticleNumberChanged
        AddHandler Me.MotorButton.Click, AddressOf ReadMotorValuesFromControls
        AddHandler Me.MotorPowerTextBox.Validated, AddressOf ApplyControlsToMotor
        AddHandler Me.MotorSpeedTextBox.Validated, AddressOf ApplyControlsToMotor
        AddHandler Me.MotorWeightTextBox.Validated, AddressOf ApplyControlsToMotor
        AddHandler Me.PrinterChoiceCheck.CheckedChanged, AddressOf UpdateEnabledState
        AddHandler Me.SecondComboBox.SelectedIndexChanged, AddressOf SelectDefaultPrinter
        AddHandler Me.KennNReiheCheck.CheckedChanged, AddressOf UpdateRotationSpeed
        AddHandler Me.RotationComboBox.SelectedIndexChanged, AddressOf OnRecalculateClick
        AddHandler Me.PositionTextBox.Validated, AddressOf OnRecalculateClick
        AddHandler Me.MotorPositionYesRadio.CheckedChanged, AddressOf OnRecalculateClick
    End Sub

    ' Controls of the option, printer, user, project and motor panels and of the buttons that
    ' the code uses but the declarations above lack.
    Friend WithEvents ProjectButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents SendButton As System.Windows.Forms.Button
    Friend WithEvents CaddatESeiteCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ProjectPanel As System.Windows.Forms.Panel
    Friend WithEvents ArchiveCheck As System.Windows.Forms.CheckBox
    Friend WithEvents UserPanel As System.Windows.Forms.Panel
    Friend WithEvents PrinterPanel As System.Windows.Forms.Panel
    Friend WithEvents PrinterChoiceCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OptionPanel As System.Windows.Forms.Panel
    Friend WithEvents RotationComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PositionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MotorPositionYesRadio As System.Windows.Forms.RadioButton
    Friend WithEvents MotorPositionNoRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AtexOptionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FepaOptionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents BlocklagerOptionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Akz1ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Akz2ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MotorPanel As System.Windows.Forms.Panel
    Friend WithEvents MotorPowerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MotorSpeedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MotorWeightTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MotorButton As System.Windows.Forms.Button
End Class
End Namespace
