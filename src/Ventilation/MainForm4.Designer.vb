Namespace Ventilation
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm4
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents _confirmButton As System.Windows.Forms.Button
    Friend WithEvents _mainPanel As System.Windows.Forms.Panel
    Friend WithEvents _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _eighthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _nameLabel As System.Windows.Forms.Label
    Friend WithEvents _addressLabel As System.Windows.Forms.Label
    Friend WithEvents _phoneLabel As System.Windows.Forms.Label
    Friend WithEvents _fifthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _emailLabel As System.Windows.Forms.Label
    Friend WithEvents _emailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _cityLabel As System.Windows.Forms.Label
    Friend WithEvents _cityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _fourthLabel As System.Windows.Forms.Label
    Friend WithEvents _surnameLabel As System.Windows.Forms.Label
    Friend WithEvents _firstLabel As System.Windows.Forms.Label
    Friend WithEvents _ninthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _secondLabel As System.Windows.Forms.Label
    Friend WithEvents _notesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
    Friend WithEvents _secondRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _firstRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents _extraTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _eleventhTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _dateLabel As System.Windows.Forms.Label
    Friend WithEvents _amountLabel As System.Windows.Forms.Label
    Friend WithEvents _amountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _referenceLabel As System.Windows.Forms.Label
    Friend WithEvents _firstCheckedListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents _categoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _regionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _codeMaskedBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents _dateMaskedBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents _pictureTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents _firstPictureTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _fourteenthLabel As System.Windows.Forms.Label
    Friend WithEvents _firstComboBox As System.Windows.Forms.ComboBox

    Private _comboSyncing As Boolean
    Private _lastValue As String = ""
    Private _orderPrefix As String = ""
    Private _firmNumber As Integer = PayloadReader.ReadInt32(61116)
    Private _defaultText As String = ""
End Class
End Namespace
