' Declares a Windows Forms window, marked as designer-generated, built around a project grid with
' buttons to create, open and delete PDFs and to send mail. It also holds three panels of option
' controls (combo boxes, check boxes, radio buttons, labels and text boxes) and a data table. The
' constructor builds the controls, and Dispose releases the designer's component container before
' the base form cleans up.
Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProjectListForm
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets any method bind to their events with a Handles
    ''' clause, and assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents _projectGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _deletePdfButton As System.Windows.Forms.Button
    Friend WithEvents _createPdfButton As System.Windows.Forms.Button
    Friend WithEvents _openPdfButton As System.Windows.Forms.Button
    Friend WithEvents _layoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents _leftPanel As System.Windows.Forms.Panel
    Friend WithEvents _rightPanel As System.Windows.Forms.Panel
    Friend WithEvents _firstComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _firstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _firstLabel As System.Windows.Forms.Label
    Friend WithEvents _secondRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _firstRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _thirdComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _thirdCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _secondComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _secondCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _bottomPanel As System.Windows.Forms.Panel
    Friend WithEvents _firstButton As System.Windows.Forms.Button
    Friend WithEvents _secondButton As System.Windows.Forms.Button
    Friend WithEvents _secondLabel As System.Windows.Forms.Label
    Friend WithEvents _thirdLabel As System.Windows.Forms.Label
    Friend WithEvents _mailButton As System.Windows.Forms.Button
    Friend WithEvents _fifthLabel As System.Windows.Forms.Label
    Friend WithEvents _fourthLabel As System.Windows.Forms.Label
    Friend WithEvents _secondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _firstTextBox As System.Windows.Forms.TextBox

    Private _angebotChecked As Boolean
    ''' <summary>
    ''' The table is created with the form, so it is never Nothing.
    ''' </summary>
    Private _projectTable As New Data.DataTable

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents fields hold controls before anything
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose, and may be Nothing when the
            ' form holds no components.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
