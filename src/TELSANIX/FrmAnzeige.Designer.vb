Option Strict Off
Option Explicit On

Namespace TELSANIX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmAnzeige
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Friend WithEvents _imageListIcons As System.Windows.Forms.ImageList
    Friend WithEvents _mainPanel As System.Windows.Forms.Panel
    Friend WithEvents _titleLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents _mainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _separatorAfterInput As ToolStripSeparator
    Friend WithEvents _inputButton As ToolStripButton
    Friend WithEvents _printButton As ToolStripButton
    Friend WithEvents _separatorAfterPrint As ToolStripSeparator
    Friend WithEvents _cadButton As ToolStripButton
    Friend WithEvents _rdeButton As ToolStripButton
    Friend WithEvents _rdeLabel As ToolStripLabel
    Friend WithEvents _projectButton As ToolStripButton
    Friend WithEvents _projectLabel As ToolStripLabel
    Friend WithEvents _projectShortLabel As ToolStripLabel
    Friend WithEvents _deleteProjectButton As ToolStripButton
    Friend WithEvents _deleteLabel As ToolStripLabel
    Friend WithEvents _separatorAfterCalc As ToolStripSeparator
    Friend WithEvents _calcButton As ToolStripButton
    Friend WithEvents _separatorBeforeLabels As ToolStripSeparator
    Friend WithEvents _firstLabel As ToolStripLabel
    Friend WithEvents _separatorAfterFirstLabel As ToolStripSeparator
    Friend WithEvents _button10 As ToolStripButton
    Friend WithEvents _button11 As ToolStripButton
    Friend WithEvents _button12 As ToolStripButton
    Friend WithEvents _button13 As ToolStripButton
    Friend WithEvents _separatorAfterButton13 As ToolStripSeparator
    Friend WithEvents _secondLabel As ToolStripLabel
    Friend WithEvents _separatorAfterSecondLabel As ToolStripSeparator
    Friend WithEvents _button20 As ToolStripButton
    Friend WithEvents _button21 As ToolStripButton
    Friend WithEvents _button22 As ToolStripButton
    Friend WithEvents _separatorAfterButton22 As ToolStripSeparator
    Friend WithEvents _thirdLabel As ToolStripLabel
    Friend WithEvents _separatorAfterThirdLabel As ToolStripSeparator
    Friend WithEvents _button30 As ToolStripButton
    Friend WithEvents _button31 As ToolStripButton
    Friend WithEvents _button32 As ToolStripButton
    Friend WithEvents _separatorAfterButton32 As ToolStripSeparator
    Friend WithEvents _fourthLabel As ToolStripLabel
    Friend WithEvents _separatorAfterFourthLabel As ToolStripSeparator
    Friend WithEvents _tabButton As ToolStripButton
    Friend WithEvents _separatorAfterTab As ToolStripSeparator
    Friend WithEvents _helpButton As ToolStripButton
    Friend WithEvents _pictureBox As PictureBox
    Friend WithEvents _mainMenu As MainMenu
    Friend WithEvents _fileMenu As MenuItem
    Friend WithEvents _fileMenuSeparator As MenuItem
    Friend WithEvents _languageMenu As MenuItem
    Friend WithEvents _menuItem5 As MenuItem
    Friend WithEvents _endMenu As MenuItem
    Friend WithEvents _questionMenu As MenuItem
    Friend WithEvents _menuItem4 As MenuItem
    Friend WithEvents _menuItem6 As MenuItem
    Friend WithEvents _infoMenu As MenuItem
    Friend WithEvents _helpMenu As MenuItem
    Friend WithEvents _menuItem1 As MenuItem
    Friend WithEvents _aboutMenu As MenuItem
    Friend WithEvents _menuItem2 As MenuItem
    Friend WithEvents _menuTypeComparison As MenuItem
    Friend WithEvents _statusBar As StatusBar
    Friend WithEvents _statusBarPanel2 As StatusBarPanel
    Friend WithEvents _statusBarPanel3 As StatusBarPanel
    Friend WithEvents _statusBarPanel4 As StatusBarPanel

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

End Class
End Namespace
