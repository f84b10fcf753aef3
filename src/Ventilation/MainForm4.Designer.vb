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

    ''' <summary>
    ''' Builds the save-project dialog: offer or order (two option buttons) and the company; the
    ''' number row (offer prefix and number in _mainPanel, order prefix and number beside it); name;
    ''' date and editor; author and type; customer name and number; four address lines; the
    ''' report languages; OK and cancel. The captions come from InitializeComponent2 at load; the
    ''' customer-name combo and the order option carry the names the handlers compare with.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._confirmButton = New System.Windows.Forms.Button
        Me._mainPanel = New System.Windows.Forms.Panel
        Me._statusLabel = New System.Windows.Forms.Label
        Me._eighthTextBox = New System.Windows.Forms.TextBox
        Me._nameLabel = New System.Windows.Forms.Label
        Me._addressLabel = New System.Windows.Forms.Label
        Me._phoneLabel = New System.Windows.Forms.Label
        Me._fifthTextBox = New System.Windows.Forms.TextBox
        Me._emailLabel = New System.Windows.Forms.Label
        Me._emailTextBox = New System.Windows.Forms.TextBox
        Me._cityLabel = New System.Windows.Forms.Label
        Me._cityTextBox = New System.Windows.Forms.TextBox
        Me._fourthLabel = New System.Windows.Forms.Label
        Me._surnameLabel = New System.Windows.Forms.Label
        Me._firstLabel = New System.Windows.Forms.Label
        Me._ninthTextBox = New System.Windows.Forms.TextBox
        Me._secondLabel = New System.Windows.Forms.Label
        Me._notesTextBox = New System.Windows.Forms.TextBox
        Me._cancelButton = New System.Windows.Forms.Button
        Me._secondRadioButton = New System.Windows.Forms.RadioButton
        Me._firstRadioButton = New System.Windows.Forms.RadioButton
        Me._extraTextBox = New System.Windows.Forms.TextBox
        Me._eleventhTextBox = New System.Windows.Forms.TextBox
        Me._dateLabel = New System.Windows.Forms.Label
        Me._amountLabel = New System.Windows.Forms.Label
        Me._amountTextBox = New System.Windows.Forms.TextBox
        Me._referenceLabel = New System.Windows.Forms.Label
        Me._firstCheckedListBox = New System.Windows.Forms.CheckedListBox
        Me._categoryComboBox = New System.Windows.Forms.ComboBox
        Me._regionComboBox = New System.Windows.Forms.ComboBox
        Me._codeMaskedBox = New System.Windows.Forms.MaskedTextBox
        Me._dateMaskedBox = New System.Windows.Forms.MaskedTextBox
        Me._pictureTextBox2 = New System.Windows.Forms.TextBox
        Me._firstPictureTextBox = New System.Windows.Forms.TextBox
        Me._fourteenthLabel = New System.Windows.Forms.Label
        Me._firstComboBox = New System.Windows.Forms.ComboBox
        Me._mainPanel.SuspendLayout()
        Me.SuspendLayout()
        Me._firstRadioButton.Location = New System.Drawing.Point(12, 12)
        Me._firstRadioButton.Name = TextResources.GetResource(7200)
        Me._firstRadioButton.Size = New System.Drawing.Size(120, 20)
        Me._firstRadioButton.TabIndex = 0
        Me._secondRadioButton.Location = New System.Drawing.Point(140, 12)
        Me._secondRadioButton.Name = TextResources.GetResource(7248)
        Me._secondRadioButton.Size = New System.Drawing.Size(120, 20)
        Me._secondRadioButton.TabIndex = 1
        Me._statusLabel.Location = New System.Drawing.Point(300, 14)
        Me._statusLabel.Name = "statusLabel"
        Me._statusLabel.Size = New System.Drawing.Size(80, 20)
        Me._statusLabel.TabIndex = 2
        Me._firstComboBox.Location = New System.Drawing.Point(384, 12)
        Me._firstComboBox.Name = "firstComboBox"
        Me._firstComboBox.Size = New System.Drawing.Size(202, 21)
        Me._firstComboBox.TabIndex = 3
        Me._firstLabel.Location = New System.Drawing.Point(12, 46)
        Me._firstLabel.Name = "firstLabel"
        Me._firstLabel.Size = New System.Drawing.Size(110, 20)
        Me._firstLabel.TabIndex = 4
        Me._pictureTextBox2.Location = New System.Drawing.Point(300, 44)
        Me._pictureTextBox2.Name = "pictureTextBox2"
        Me._pictureTextBox2.Size = New System.Drawing.Size(40, 20)
        Me._pictureTextBox2.TabIndex = 5
        Me._dateMaskedBox.Location = New System.Drawing.Point(344, 44)
        Me._dateMaskedBox.Name = "dateMaskedBox"
        Me._dateMaskedBox.Size = New System.Drawing.Size(120, 20)
        Me._dateMaskedBox.TabIndex = 6
        Me._nameLabel.Location = New System.Drawing.Point(12, 76)
        Me._nameLabel.Name = "nameLabel"
        Me._nameLabel.Size = New System.Drawing.Size(110, 20)
        Me._nameLabel.TabIndex = 7
        Me._fifthTextBox.Location = New System.Drawing.Point(126, 74)
        Me._fifthTextBox.Name = "fifthTextBox"
        Me._fifthTextBox.Size = New System.Drawing.Size(460, 20)
        Me._fifthTextBox.TabIndex = 8
        Me._dateLabel.Location = New System.Drawing.Point(12, 106)
        Me._dateLabel.Name = "dateLabel"
        Me._dateLabel.Size = New System.Drawing.Size(110, 20)
        Me._dateLabel.TabIndex = 9
        Me._eighthTextBox.Location = New System.Drawing.Point(126, 104)
        Me._eighthTextBox.Name = "eighthTextBox"
        Me._eighthTextBox.Size = New System.Drawing.Size(150, 20)
        Me._eighthTextBox.TabIndex = 10
        Me._surnameLabel.Location = New System.Drawing.Point(300, 106)
        Me._surnameLabel.Name = "surnameLabel"
        Me._surnameLabel.Size = New System.Drawing.Size(110, 20)
        Me._surnameLabel.TabIndex = 11
        Me._ninthTextBox.Location = New System.Drawing.Point(414, 104)
        Me._ninthTextBox.Name = "ninthTextBox"
        Me._ninthTextBox.Size = New System.Drawing.Size(172, 20)
        Me._ninthTextBox.TabIndex = 12
        Me._secondLabel.Location = New System.Drawing.Point(12, 136)
        Me._secondLabel.Name = "secondLabel"
        Me._secondLabel.Size = New System.Drawing.Size(110, 20)
        Me._secondLabel.TabIndex = 13
        Me._eleventhTextBox.Location = New System.Drawing.Point(126, 134)
        Me._eleventhTextBox.Name = "eleventhTextBox"
        Me._eleventhTextBox.Size = New System.Drawing.Size(150, 20)
        Me._eleventhTextBox.TabIndex = 14
        Me._fourteenthLabel.Location = New System.Drawing.Point(300, 136)
        Me._fourteenthLabel.Name = "fourteenthLabel"
        Me._fourteenthLabel.Size = New System.Drawing.Size(110, 20)
        Me._fourteenthLabel.TabIndex = 15
        Me._amountTextBox.Location = New System.Drawing.Point(414, 134)
        Me._amountTextBox.Name = "amountTextBox"
        Me._amountTextBox.Size = New System.Drawing.Size(172, 20)
        Me._amountTextBox.TabIndex = 16
        Me._fourthLabel.Location = New System.Drawing.Point(12, 166)
        Me._fourthLabel.Name = "fourthLabel"
        Me._fourthLabel.Size = New System.Drawing.Size(110, 20)
        Me._fourthLabel.TabIndex = 17
        Me._categoryComboBox.Location = New System.Drawing.Point(126, 164)
        Me._categoryComboBox.Name = TextResources.GetResource(9998)
        Me._categoryComboBox.Size = New System.Drawing.Size(150, 21)
        Me._categoryComboBox.TabIndex = 18
        Me._referenceLabel.Location = New System.Drawing.Point(300, 166)
        Me._referenceLabel.Name = "referenceLabel"
        Me._referenceLabel.Size = New System.Drawing.Size(110, 20)
        Me._referenceLabel.TabIndex = 19
        Me._regionComboBox.Location = New System.Drawing.Point(414, 164)
        Me._regionComboBox.Name = "regionComboBox"
        Me._regionComboBox.Size = New System.Drawing.Size(172, 21)
        Me._regionComboBox.TabIndex = 20
        Me._amountLabel.Location = New System.Drawing.Point(12, 196)
        Me._amountLabel.Name = "amountLabel"
        Me._amountLabel.Size = New System.Drawing.Size(110, 20)
        Me._amountLabel.TabIndex = 21
        Me._notesTextBox.Location = New System.Drawing.Point(126, 194)
        Me._notesTextBox.Name = "notesTextBox"
        Me._notesTextBox.Size = New System.Drawing.Size(460, 20)
        Me._notesTextBox.TabIndex = 22
        Me._addressLabel.Location = New System.Drawing.Point(12, 226)
        Me._addressLabel.Name = "addressLabel"
        Me._addressLabel.Size = New System.Drawing.Size(110, 20)
        Me._addressLabel.TabIndex = 23
        Me._extraTextBox.Location = New System.Drawing.Point(126, 224)
        Me._extraTextBox.Name = "extraTextBox"
        Me._extraTextBox.Size = New System.Drawing.Size(460, 20)
        Me._extraTextBox.TabIndex = 24
        Me._cityLabel.Location = New System.Drawing.Point(12, 256)
        Me._cityLabel.Name = "cityLabel"
        Me._cityLabel.Size = New System.Drawing.Size(110, 20)
        Me._cityLabel.TabIndex = 25
        Me._cityTextBox.Location = New System.Drawing.Point(126, 254)
        Me._cityTextBox.Name = "cityTextBox"
        Me._cityTextBox.Size = New System.Drawing.Size(460, 20)
        Me._cityTextBox.TabIndex = 26
        Me._phoneLabel.Location = New System.Drawing.Point(12, 286)
        Me._phoneLabel.Name = "phoneLabel"
        Me._phoneLabel.Size = New System.Drawing.Size(110, 20)
        Me._phoneLabel.TabIndex = 27
        Me._emailTextBox.Location = New System.Drawing.Point(126, 284)
        Me._emailTextBox.Name = "emailTextBox"
        Me._emailTextBox.Size = New System.Drawing.Size(460, 20)
        Me._emailTextBox.TabIndex = 28
        Me._emailLabel.Location = New System.Drawing.Point(12, 316)
        Me._emailLabel.Name = "emailLabel"
        Me._emailLabel.Size = New System.Drawing.Size(110, 20)
        Me._emailLabel.TabIndex = 29
        Me._firstCheckedListBox.Location = New System.Drawing.Point(126, 314)
        Me._firstCheckedListBox.Name = "firstCheckedListBox"
        Me._firstCheckedListBox.Size = New System.Drawing.Size(460, 94)
        Me._firstCheckedListBox.TabIndex = 30
        Me._confirmButton.Location = New System.Drawing.Point(404, 420)
        Me._confirmButton.Name = "confirmButton"
        Me._confirmButton.Size = New System.Drawing.Size(88, 26)
        Me._confirmButton.TabIndex = 31
        Me._cancelButton.Location = New System.Drawing.Point(498, 420)
        Me._cancelButton.Name = "cancelButton"
        Me._cancelButton.Size = New System.Drawing.Size(88, 26)
        Me._cancelButton.TabIndex = 32
        Me._mainPanel.Controls.Add(Me._firstPictureTextBox)
        Me._mainPanel.Controls.Add(Me._codeMaskedBox)
        Me._mainPanel.Location = New System.Drawing.Point(122, 42)
        Me._mainPanel.Name = "mainPanel"
        Me._mainPanel.Size = New System.Drawing.Size(170, 26)
        Me._mainPanel.TabIndex = 4
        Me._firstPictureTextBox.Location = New System.Drawing.Point(4, 2)
        Me._firstPictureTextBox.Name = "firstPictureTextBox"
        Me._firstPictureTextBox.Size = New System.Drawing.Size(40, 20)
        Me._firstPictureTextBox.TabIndex = 0
        Me._codeMaskedBox.Location = New System.Drawing.Point(48, 2)
        Me._codeMaskedBox.Name = "codeMaskedBox"
        Me._codeMaskedBox.Size = New System.Drawing.Size(120, 20)
        Me._codeMaskedBox.TabIndex = 1
        Me._firstRadioButton.Checked = True
        Me._firstComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' The company shows only with the right to choose it (FormLoad); OK waits for valid input.
        Me._firstComboBox.Visible = False
        Me._statusLabel.Visible = False
        Me._confirmButton.Enabled = False
        Me._firstCheckedListBox.CheckOnClick = True
        Me._cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cancelButton.Text = "cancelButton"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me._cancelButton
        Me.ClientSize = New System.Drawing.Size(600, 458)
        Me.Controls.Add(Me._confirmButton)
        Me.Controls.Add(Me._mainPanel)
        Me.Controls.Add(Me._statusLabel)
        Me.Controls.Add(Me._eighthTextBox)
        Me.Controls.Add(Me._nameLabel)
        Me.Controls.Add(Me._addressLabel)
        Me.Controls.Add(Me._phoneLabel)
        Me.Controls.Add(Me._fifthTextBox)
        Me.Controls.Add(Me._emailLabel)
        Me.Controls.Add(Me._emailTextBox)
        Me.Controls.Add(Me._cityLabel)
        Me.Controls.Add(Me._cityTextBox)
        Me.Controls.Add(Me._fourthLabel)
        Me.Controls.Add(Me._surnameLabel)
        Me.Controls.Add(Me._firstLabel)
        Me.Controls.Add(Me._ninthTextBox)
        Me.Controls.Add(Me._secondLabel)
        Me.Controls.Add(Me._notesTextBox)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._secondRadioButton)
        Me.Controls.Add(Me._firstRadioButton)
        Me.Controls.Add(Me._extraTextBox)
        Me.Controls.Add(Me._eleventhTextBox)
        Me.Controls.Add(Me._dateLabel)
        Me.Controls.Add(Me._amountLabel)
        Me.Controls.Add(Me._amountTextBox)
        Me.Controls.Add(Me._referenceLabel)
        Me.Controls.Add(Me._firstCheckedListBox)
        Me.Controls.Add(Me._categoryComboBox)
        Me.Controls.Add(Me._regionComboBox)
        Me.Controls.Add(Me._dateMaskedBox)
        Me.Controls.Add(Me._pictureTextBox2)
        Me.Controls.Add(Me._fourteenthLabel)
        Me.Controls.Add(Me._firstComboBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm4"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MainForm4"
        Me._mainPanel.ResumeLayout(False)
        Me._mainPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

        ' The handlers of the pieces: at load a new offer number and the defaults, then the stored
        ' project; the offer/order switch; the company; the customer name and number; the number
        ' fields' key filter; disposing when closed. ValidateInputs is attached at load; the OK
        ' button's handler (saving) carries its own Handles clause in MainForm4.SaveProject.
        AddHandler Load, AddressOf InitializeControls
        AddHandler Load, AddressOf FormLoad
        AddHandler FormClosed, AddressOf OnFormClosed
        AddHandler _firstRadioButton.CheckedChanged, AddressOf RadioButtonChanged
        AddHandler _secondRadioButton.CheckedChanged, AddressOf RadioButtonChanged
        AddHandler _firstComboBox.SelectedIndexChanged, AddressOf HandleFormLoad2
        AddHandler _categoryComboBox.SelectedIndexChanged, AddressOf ComboSelectionChanged
        AddHandler _regionComboBox.SelectedIndexChanged, AddressOf ComboSelectionChanged
        AddHandler _codeMaskedBox.KeyPress, AddressOf KeyPressFilter
        AddHandler _dateMaskedBox.KeyPress, AddressOf KeyPressFilter
    End Sub

    Private _comboSyncing As Boolean
    Private _lastValue As String = ""
    Private _orderPrefix As String = ""
    Private _firmNumber As Integer = PayloadReader.ReadInt32(61116)
    Private _defaultText As String = ""
End Class
End Namespace
