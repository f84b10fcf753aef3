Option Strict Off
Option Explicit On

Namespace TELSANIX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmAnzeige
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Friend WithEvents _mainPanel As System.Windows.Forms.Panel
    Friend WithEvents _pictureBox As PictureBox
    Friend WithEvents _menuItem6 As MenuItem

    'Objekt reservieren
    Friend DisplayPanel As Ventilation.ImageSelector = New Ventilation.ImageSelector()

    Public Sub New()

        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    'Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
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
    ''' Builds the main window: the top panel with the toolbar and the logo, the MainMenu, the
    ''' StatusBar with its three panels and the toolbar's ImageList. The chart (DisplayPanel) is
    ''' added in HandleFormLoad and placed by OnFormResize. The images are blank placeholders
    ''' made here, since the original ones are missing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        ImageList2 = New System.Windows.Forms.ImageList(_components)
        _mainPanel = New System.Windows.Forms.Panel()
        _pictureBox = New System.Windows.Forms.PictureBox()
        ToolStrip1 = New System.Windows.Forms.ToolStrip()
        TSBEingabe = New System.Windows.Forms.ToolStripButton()
        TSBDrucken = New System.Windows.Forms.ToolStripButton()
        TSBSep3 = New System.Windows.Forms.ToolStripSeparator()
        TSBCAD = New System.Windows.Forms.ToolStripButton()
        BtnRDE = New System.Windows.Forms.ToolStripButton()
        ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        TSBSep11 = New System.Windows.Forms.ToolStripSeparator()
        TSBLblPrj = New System.Windows.Forms.ToolStripLabel()
        TSBProjekt = New System.Windows.Forms.ToolStripButton()
        TSBLblProjekt = New System.Windows.Forms.ToolStripLabel()
        TSBPrjDelete = New System.Windows.Forms.ToolStripButton()
        TSBlbl5 = New System.Windows.Forms.ToolStripLabel()
        TSBSep12 = New System.Windows.Forms.ToolStripSeparator()
        TSBCalc = New System.Windows.Forms.ToolStripButton()
        TSBSep1 = New System.Windows.Forms.ToolStripSeparator()
        TSBlbl1 = New System.Windows.Forms.ToolStripLabel()
        TSBSep2 = New System.Windows.Forms.ToolStripSeparator()
        TSB10 = New System.Windows.Forms.ToolStripButton()
        TSB11 = New System.Windows.Forms.ToolStripButton()
        TSB12 = New System.Windows.Forms.ToolStripButton()
        TSB13 = New System.Windows.Forms.ToolStripButton()
        TSBSep4 = New System.Windows.Forms.ToolStripSeparator()
        TSBlbl2 = New System.Windows.Forms.ToolStripLabel()
        TSBSep5 = New System.Windows.Forms.ToolStripSeparator()
        TSB20 = New System.Windows.Forms.ToolStripButton()
        TSB21 = New System.Windows.Forms.ToolStripButton()
        TSB22 = New System.Windows.Forms.ToolStripButton()
        TSBSep6 = New System.Windows.Forms.ToolStripSeparator()
        TSBlbl3 = New System.Windows.Forms.ToolStripLabel()
        TSBSep7 = New System.Windows.Forms.ToolStripSeparator()
        TSB30 = New System.Windows.Forms.ToolStripButton()
        TSB31 = New System.Windows.Forms.ToolStripButton()
        TSB32 = New System.Windows.Forms.ToolStripButton()
        TSBSep8 = New System.Windows.Forms.ToolStripSeparator()
        TSBlbl4 = New System.Windows.Forms.ToolStripLabel()
        TSBSep9 = New System.Windows.Forms.ToolStripSeparator()
        TSBTab = New System.Windows.Forms.ToolStripButton()
        TSBSep10 = New System.Windows.Forms.ToolStripSeparator()
        TSBHilfe = New System.Windows.Forms.ToolStripButton()
        ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        MainMenu1 = New System.Windows.Forms.MainMenu(_components)
        M_Dat = New System.Windows.Forms.MenuItem()
        M_Lang = New System.Windows.Forms.MenuItem()
        MenuItem3 = New System.Windows.Forms.MenuItem()
        M_End = New System.Windows.Forms.MenuItem()
        M_Frage = New System.Windows.Forms.MenuItem()
        M_Info = New System.Windows.Forms.MenuItem()
        M_Help = New System.Windows.Forms.MenuItem()
        MenuItem2 = New System.Windows.Forms.MenuItem()
        MenuTypenvergleich = New System.Windows.Forms.MenuItem()
        MenuItem4 = New System.Windows.Forms.MenuItem()
        MenuItem1 = New System.Windows.Forms.MenuItem()
        _menuItem6 = New System.Windows.Forms.MenuItem()
        MenuItem5 = New System.Windows.Forms.MenuItem()
        M_About = New System.Windows.Forms.MenuItem()
        StatusBar1 = New System.Windows.Forms.StatusBar()
        StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel()
        StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel()
        _mainPanel.SuspendLayout()
        ToolStrip1.SuspendLayout()
        CType(_pictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        '
        'ImageList2: images 0-10 are the view buttons' ImageIndex values, which
        'OnToolbarItemClicked compares.
        '
        ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        For index As Integer = 0 To 10
            Dim placeholder As New System.Drawing.Bitmap(16, 16)
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(placeholder)
                g.DrawRectangle(System.Drawing.Pens.Gray, 1, 1, 13, 13)
            End Using
            ImageList2.Images.Add(placeholder)
        Next
        '
        'ToolStrip1: the action buttons carry the Tag values that OnToolbarItemClicked compares;
        'the view groups (TSB10-13, TSB20-22, TSB30-32) and TSBTab carry ImageIndex values.
        '
        ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
        ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        ToolStrip1.ImageList = ImageList2
        ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        ToolStrip1.Name = "ToolStrip1"
        ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {TSBEingabe, TSBDrucken, TSBSep3, TSBCAD, BtnRDE, ToolStripLabel4, TSBSep11, TSBLblPrj, TSBProjekt, TSBLblProjekt, TSBPrjDelete, TSBlbl5, TSBSep12, TSBCalc, TSBSep1, TSBlbl1, TSBSep2, TSB10, TSB11, TSB12, TSB13, TSBSep4, TSBlbl2, TSBSep5, TSB20, TSB21, TSB22, TSBSep6, TSBlbl3, TSBSep7, TSB30, TSB31, TSB32, TSBSep8, TSBlbl4, TSBSep9, TSBTab, TSBSep10, TSBHilfe, ToolStripLabel1})
        For Each button As System.Windows.Forms.ToolStripButton In New System.Windows.Forms.ToolStripButton() {TSBEingabe, TSBDrucken, TSBCAD, BtnRDE, TSBProjekt, TSBPrjDelete, TSBCalc, TSBHilfe}
            button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Next
        TSBEingabe.Name = "TSBEingabe"
        TSBEingabe.Text = "TSBEingabe"
        TSBEingabe.Tag = "1"
        TSBDrucken.Name = "TSBDrucken"
        TSBDrucken.Text = "TSBDrucken"
        TSBDrucken.Tag = "3"
        TSBSep3.Name = "TSBSep3"
        TSBCAD.Name = "TSBCAD"
        TSBCAD.Text = "TSBCAD"
        TSBCAD.Tag = "5"
        BtnRDE.Name = "BtnRDE"
        BtnRDE.Text = "BtnRDE"
        ToolStripLabel4.Name = "ToolStripLabel4"
        TSBSep11.Name = "TSBSep11"
        TSBLblPrj.Name = "TSBLblPrj"
        TSBProjekt.Name = "TSBProjekt"
        TSBProjekt.Text = "TSBProjekt"
        TSBLblProjekt.Name = "TSBLblProjekt"
        TSBPrjDelete.Name = "TSBPrjDelete"
        TSBPrjDelete.Text = "TSBPrjDelete"
        TSBlbl5.Name = "TSBlbl5"
        TSBSep12.Name = "TSBSep12"
        TSBCalc.Name = "TSBCalc"
        TSBCalc.Text = "TSBCalc"
        TSBCalc.Tag = "2"
        TSBSep1.Name = "TSBSep1"
        TSBlbl1.Name = "TSBlbl1"
        TSBSep2.Name = "TSBSep2"
        TSB10.Name = "TSB10"
        TSB10.ImageIndex = 0
        TSB11.Name = "TSB11"
        TSB11.ImageIndex = 1
        TSB12.Name = "TSB12"
        TSB12.ImageIndex = 2
        TSB13.Name = "TSB13"
        TSB13.ImageIndex = 10
        TSBSep4.Name = "TSBSep4"
        TSBlbl2.Name = "TSBlbl2"
        TSBSep5.Name = "TSBSep5"
        TSB20.Name = "TSB20"
        TSB20.ImageIndex = 3
        TSB21.Name = "TSB21"
        TSB21.ImageIndex = 4
        TSB22.Name = "TSB22"
        TSB22.ImageIndex = 5
        TSBSep6.Name = "TSBSep6"
        TSBlbl3.Name = "TSBlbl3"
        TSBSep7.Name = "TSBSep7"
        TSB30.Name = "TSB30"
        TSB30.ImageIndex = 6
        TSB31.Name = "TSB31"
        TSB31.ImageIndex = 7
        TSB32.Name = "TSB32"
        TSB32.ImageIndex = 8
        TSBSep8.Name = "TSBSep8"
        TSBlbl4.Name = "TSBlbl4"
        TSBSep9.Name = "TSBSep9"
        TSBTab.Name = "TSBTab"
        TSBTab.ImageIndex = 9
        TSBSep10.Name = "TSBSep10"
        TSBHilfe.Name = "TSBHilfe"
        TSBHilfe.Text = "TSBHilfe"
        ToolStripLabel1.Name = "ToolStripLabel1"
        For Each button As System.Windows.Forms.ToolStripButton In New System.Windows.Forms.ToolStripButton() {TSB10, TSB11, TSB12, TSB13, TSB20, TSB21, TSB22, TSB30, TSB31, TSB32, TSBTab}
            button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
            button.CheckOnClick = True
            button.ToolTipText = button.Name
        Next
        '
        '_pictureBox: the logo, set in HandleFormLoad.
        '
        _pictureBox.Dock = System.Windows.Forms.DockStyle.Right
        _pictureBox.Name = "_pictureBox"
        _pictureBox.Size = New System.Drawing.Size(160, 80)
        _pictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        _pictureBox.TabStop = False
        '
        '_mainPanel: the top panel; OnFormResize fits its width to the window.
        '
        _mainPanel.Controls.Add(ToolStrip1)
        _mainPanel.Controls.Add(_pictureBox)
        _mainPanel.Location = New System.Drawing.Point(0, 0)
        _mainPanel.Name = "_mainPanel"
        _mainPanel.Size = New System.Drawing.Size(1000, 80)
        '
        'MainMenu1
        '
        MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {M_Dat, M_Frage})
        M_Dat.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {M_Lang, MenuItem3, M_End})
        MenuItem3.Text = "-"
        M_Frage.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {M_Info, M_Help, MenuItem2, MenuTypenvergleich, MenuItem4, MenuItem1, _menuItem6, MenuItem5, M_About})
        MenuItem2.Text = "-"
        MenuItem5.Text = "-"
        '
        'StatusBar1
        '
        StatusBar1.Name = "StatusBar1"
        StatusBar1.ShowPanels = True
        StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {StatusBarPanel2, StatusBarPanel3, StatusBarPanel4})
        StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        StatusBarPanel3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        StatusBarPanel4.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        '
        'FrmAnzeige: its Name is the one its Settings.FrmInfo slot stores (see AppState).
        '
        ClientSize = New System.Drawing.Size(1000, 680)
        Controls.Add(_mainPanel)
        Controls.Add(StatusBar1)
        Menu = MainMenu1
        Name = Ventilation.TextResources.GetResource(6108)
        AddHandler Load, AddressOf HandleFormLoad
        AddHandler FormClosing, AddressOf OnFormClosing
        AddHandler FormClosed, AddressOf OnFormClosed
        AddHandler ToolStrip1.ItemClicked, AddressOf OnToolbarItemClicked
        AddHandler TSBProjekt.Click, AddressOf OnLoadCheckProject
        AddHandler TSBPrjDelete.Click, AddressOf InitProjectHeader
        AddHandler M_End.Click, AddressOf OnCloseClicked
        AddHandler M_Info.Click, AddressOf OnDialogButtonClick
        AddHandler _menuItem6.Click, AddressOf RestoreWindowLayout
        AddHandler BtnRDE.Click, AddressOf OnLaunchClick
        AddHandler M_Help.Click, AddressOf OnOpenFolderClick
        AddHandler TSBHilfe.Click, AddressOf OnOpenFolderClick
        CType(StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(_pictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        ToolStrip1.ResumeLayout(False)
        ToolStrip1.PerformLayout()
        _mainPanel.ResumeLayout(False)
        _mainPanel.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
        AddHandler Resize, AddressOf OnFormResize
    End Sub

End Class
End Namespace
