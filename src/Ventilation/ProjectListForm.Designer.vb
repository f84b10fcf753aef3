Imports System.ComponentModel

Namespace Ventilation
Partial Class ProjectListForm
	Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._projectGrid = New System.Windows.Forms.DataGridView
        Me._deletePdfButton = New System.Windows.Forms.Button
        Me._createPdfButton = New System.Windows.Forms.Button
        Me._openPdfButton = New System.Windows.Forms.Button
        Me._layoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me._leftPanel = New System.Windows.Forms.Panel
        Me._mailButton = New System.Windows.Forms.Button
        Me._rightPanel = New System.Windows.Forms.Panel
        Me._firstButton = New System.Windows.Forms.Button
        Me._bottomPanel = New System.Windows.Forms.Panel
        Me._fifthLabel = New System.Windows.Forms.Label
        Me._fourthLabel = New System.Windows.Forms.Label
        Me._firstTextBox = New System.Windows.Forms.TextBox
        Me._secondTextBox = New System.Windows.Forms.TextBox
        Me._secondLabel = New System.Windows.Forms.Label
        Me._secondButton = New System.Windows.Forms.Button
        Me._firstRadioButton = New System.Windows.Forms.RadioButton
        Me._secondRadioButton = New System.Windows.Forms.RadioButton
        Me._thirdComboBox = New System.Windows.Forms.ComboBox
        Me._firstLabel = New System.Windows.Forms.Label
        Me._thirdCheckBox = New System.Windows.Forms.CheckBox
        Me._secondComboBox = New System.Windows.Forms.ComboBox
        Me._secondCheckBox = New System.Windows.Forms.CheckBox
        Me._firstComboBox = New System.Windows.Forms.ComboBox
        Me._firstCheckBox = New System.Windows.Forms.CheckBox
        Me._thirdLabel = New System.Windows.Forms.Label
        Me._customerNumberLabel = New System.Windows.Forms.Label
        Me._customerNumberTextBox = New System.Windows.Forms.TextBox
        Me._projectTextLabel = New System.Windows.Forms.Label
        Me._projectTextBox = New System.Windows.Forms.TextBox
        CType(Me._projectGrid, ISupportInitialize).BeginInit()
        Me._layoutPanel.SuspendLayout()
        Me._leftPanel.SuspendLayout()
        Me._rightPanel.SuspendLayout()
        Me._bottomPanel.SuspendLayout()
        Me.SuspendLayout()
        Me._projectGrid.AllowUserToAddRows = PayloadReader.ReadInt32(57500) <> 0
        Me._projectGrid.AllowUserToDeleteRows = PayloadReader.ReadInt32(57504) <> 0
        Me._projectGrid.AllowUserToResizeRows = PayloadReader.ReadInt32(57508) <> 0
        Me._projectGrid.Anchor = CType(PayloadReader.ReadInt32(57512), System.Windows.Forms.AnchorStyles)
        Me._projectGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me._projectGrid.ClipboardCopyMode = CType(PayloadReader.ReadInt32(57516), System.Windows.Forms.DataGridViewClipboardCopyMode)
        Me._projectGrid.ColumnHeadersHeightSizeMode = CType(PayloadReader.ReadInt32(57520), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me._projectGrid.EditMode = CType(PayloadReader.ReadInt32(57524), System.Windows.Forms.DataGridViewEditMode)
        Me._projectGrid.GridColor = System.Drawing.SystemColors.Window
        Me._projectGrid.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57528), PayloadReader.ReadInt32(57532))
        Me._projectGrid.MultiSelect = PayloadReader.ReadInt32(57536) <> 0
        Me._projectGrid.Name = TextResources.GetResource(25920)
        Me._projectGrid.ReadOnly = PayloadReader.ReadInt32(57540) <> 0
        Me._projectGrid.SelectionMode = CType(PayloadReader.ReadInt32(57544), System.Windows.Forms.DataGridViewSelectionMode)
        Me._projectGrid.ShowCellErrors = PayloadReader.ReadInt32(57548) <> 0
        Me._projectGrid.ShowCellToolTips = PayloadReader.ReadInt32(57552) <> 0
        Me._projectGrid.ShowEditingIcon = PayloadReader.ReadInt32(57556) <> 0
        Me._projectGrid.ShowRowErrors = PayloadReader.ReadInt32(57560) <> 0
        Me._projectGrid.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57564), PayloadReader.ReadInt32(57568))
        Me._projectGrid.TabIndex = PayloadReader.ReadInt32(57572)
        Me._deletePdfButton.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57576), PayloadReader.ReadInt32(57580))
        Me._deletePdfButton.Name = TextResources.GetResource(25949)
        Me._deletePdfButton.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57584), PayloadReader.ReadInt32(57588))
        Me._deletePdfButton.TabIndex = PayloadReader.ReadInt32(57592)
        Me._deletePdfButton.Text = TextResources.GetResource(25964)
        Me._deletePdfButton.UseVisualStyleBackColor = PayloadReader.ReadInt32(57596) <> 0
        Me._createPdfButton.Anchor = CType(PayloadReader.ReadInt32(57600), System.Windows.Forms.AnchorStyles)
        Me._createPdfButton.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57604), PayloadReader.ReadInt32(57608))
        Me._createPdfButton.Name = TextResources.GetResource(26004)
        Me._createPdfButton.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57612), PayloadReader.ReadInt32(57616))
        Me._createPdfButton.TabIndex = PayloadReader.ReadInt32(57620)
        Me._createPdfButton.TextImageRelation = CType(PayloadReader.ReadInt32(57624), System.Windows.Forms.TextImageRelation)
        Me._createPdfButton.UseVisualStyleBackColor = PayloadReader.ReadInt32(57628) <> 0
        Me._openPdfButton.Anchor = CType(PayloadReader.ReadInt32(57632), System.Windows.Forms.AnchorStyles)
        Me._openPdfButton.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57636), PayloadReader.ReadInt32(57640))
        Me._openPdfButton.Name = TextResources.GetResource(26017)
        Me._openPdfButton.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57644), PayloadReader.ReadInt32(57648))
        Me._openPdfButton.TabIndex = PayloadReader.ReadInt32(57652)
        Me._openPdfButton.Text = TextResources.GetResource(26034)
        Me._openPdfButton.UseVisualStyleBackColor = PayloadReader.ReadInt32(57656) <> 0
        Me._layoutPanel.ColumnCount = PayloadReader.ReadInt32(57660)
        Me._layoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(CType(PayloadReader.ReadInt32(57664), System.Windows.Forms.SizeType), PayloadReader.ReadSingle(57668)))
        Me._layoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(CType(PayloadReader.ReadInt32(57672), System.Windows.Forms.SizeType), PayloadReader.ReadSingle(57676)))
        Me._layoutPanel.Controls.Add(Me._projectGrid, PayloadReader.ReadInt32(57680), PayloadReader.ReadInt32(57684))
        Me._layoutPanel.Controls.Add(Me._leftPanel, PayloadReader.ReadInt32(57688), PayloadReader.ReadInt32(57692))
        Me._layoutPanel.Controls.Add(Me._rightPanel, PayloadReader.ReadInt32(57696), PayloadReader.ReadInt32(57700))
        Me._layoutPanel.Controls.Add(Me._bottomPanel, PayloadReader.ReadInt32(57704), PayloadReader.ReadInt32(57708))
        Me._layoutPanel.Dock = CType(PayloadReader.ReadInt32(57712), System.Windows.Forms.DockStyle)
        Me._layoutPanel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57716), PayloadReader.ReadInt32(57720))
        Me._layoutPanel.Name = TextResources.GetResource(26047)
        Me._layoutPanel.RowCount = PayloadReader.ReadInt32(57724)
        Me._layoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(CType(PayloadReader.ReadInt32(57728), System.Windows.Forms.SizeType), PayloadReader.ReadSingle(57732)))
        Me._layoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(CType(PayloadReader.ReadInt32(57736), System.Windows.Forms.SizeType), PayloadReader.ReadSingle(57740)))
        Me._layoutPanel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57744), PayloadReader.ReadInt32(57748))
        Me._layoutPanel.TabIndex = PayloadReader.ReadInt32(57752)
        Me._leftPanel.Anchor = CType(PayloadReader.ReadInt32(57756), System.Windows.Forms.AnchorStyles)
        Me._leftPanel.Controls.Add(Me._mailButton)
        Me._leftPanel.Controls.Add(Me._deletePdfButton)
        Me._leftPanel.Controls.Add(Me._createPdfButton)
        Me._leftPanel.Controls.Add(Me._openPdfButton)
        Me._leftPanel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57760), PayloadReader.ReadInt32(57764))
        Me._leftPanel.Name = TextResources.GetResource(458)
        Me._leftPanel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57768), PayloadReader.ReadInt32(57772))
        Me._leftPanel.TabIndex = PayloadReader.ReadInt32(57776)
        Me._mailButton.Anchor = CType(PayloadReader.ReadInt32(57780), System.Windows.Forms.AnchorStyles)
        Me._mailButton.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57784), PayloadReader.ReadInt32(57788))
        Me._mailButton.Name = TextResources.GetResource(26109)
        Me._mailButton.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57792), PayloadReader.ReadInt32(57796))
        Me._mailButton.TabIndex = PayloadReader.ReadInt32(57800)
        Me._mailButton.TextImageRelation = CType(PayloadReader.ReadInt32(57804), System.Windows.Forms.TextImageRelation)
        Me._mailButton.UseVisualStyleBackColor = PayloadReader.ReadInt32(57808) <> 0
        Me._rightPanel.Anchor = CType(PayloadReader.ReadInt32(57812), System.Windows.Forms.AnchorStyles)
        Me._rightPanel.Controls.Add(Me._firstButton)
        Me._rightPanel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57816), PayloadReader.ReadInt32(57820))
        Me._rightPanel.Name = TextResources.GetResource(1431)
        Me._rightPanel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57824), PayloadReader.ReadInt32(57828))
        Me._rightPanel.TabIndex = PayloadReader.ReadInt32(57832)
        Me._firstButton.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57836), PayloadReader.ReadInt32(57840))
        Me._firstButton.Name = TextResources.GetResource(6722)
        Me._firstButton.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57844), PayloadReader.ReadInt32(57848))
        Me._firstButton.TabIndex = PayloadReader.ReadInt32(57852)
        Me._firstButton.Text = TextResources.GetResource(26124)
        Me._firstButton.UseVisualStyleBackColor = PayloadReader.ReadInt32(57856) <> 0
        Me._bottomPanel.Anchor = CType(PayloadReader.ReadInt32(57860), System.Windows.Forms.AnchorStyles)
        Me._bottomPanel.Controls.Add(Me._fifthLabel)
        Me._bottomPanel.Controls.Add(Me._fourthLabel)
        Me._bottomPanel.Controls.Add(Me._firstTextBox)
        Me._bottomPanel.Controls.Add(Me._secondTextBox)
        Me._bottomPanel.Controls.Add(Me._secondLabel)
        Me._bottomPanel.Controls.Add(Me._secondButton)
        Me._bottomPanel.Controls.Add(Me._firstRadioButton)
        Me._bottomPanel.Controls.Add(Me._secondRadioButton)
        Me._bottomPanel.Controls.Add(Me._thirdComboBox)
        Me._bottomPanel.Controls.Add(Me._firstLabel)
        Me._bottomPanel.Controls.Add(Me._thirdCheckBox)
        Me._bottomPanel.Controls.Add(Me._secondComboBox)
        Me._bottomPanel.Controls.Add(Me._secondCheckBox)
        Me._bottomPanel.Controls.Add(Me._firstComboBox)
        Me._bottomPanel.Controls.Add(Me._firstCheckBox)
        Me._bottomPanel.Controls.Add(Me._thirdLabel)
        Me._bottomPanel.Controls.Add(Me._customerNumberLabel)
        Me._bottomPanel.Controls.Add(Me._customerNumberTextBox)
        Me._bottomPanel.Controls.Add(Me._projectTextLabel)
        Me._bottomPanel.Controls.Add(Me._projectTextBox)
        Me._bottomPanel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57864), PayloadReader.ReadInt32(57868))
        Me._bottomPanel.Name = TextResources.GetResource(8652)
        Me._bottomPanel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57872), PayloadReader.ReadInt32(57876))
        Me._bottomPanel.TabIndex = PayloadReader.ReadInt32(57880)
        Me._fifthLabel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57884), PayloadReader.ReadInt32(57888))
        Me._fifthLabel.Name = TextResources.GetResource(2912)
        Me._fifthLabel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57892), PayloadReader.ReadInt32(57896))
        Me._fifthLabel.TabIndex = PayloadReader.ReadInt32(57900)
        Me._fifthLabel.Text = TextResources.GetResource(6562)
        Me._fifthLabel.TextAlign = CType(PayloadReader.ReadInt32(57904), System.Drawing.ContentAlignment)
        Me._fourthLabel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57908), PayloadReader.ReadInt32(57912))
        Me._fourthLabel.Name = TextResources.GetResource(2899)
        Me._fourthLabel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57916), PayloadReader.ReadInt32(57920))
        Me._fourthLabel.TabIndex = PayloadReader.ReadInt32(57924)
        Me._fourthLabel.Text = TextResources.GetResource(26145)
        Me._fourthLabel.TextAlign = CType(PayloadReader.ReadInt32(57928), System.Drawing.ContentAlignment)
        Me._firstTextBox.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57932), PayloadReader.ReadInt32(57936))
        Me._firstTextBox.Name = TextResources.GetResource(7490)
        Me._firstTextBox.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57940), PayloadReader.ReadInt32(57944))
        Me._firstTextBox.TabIndex = PayloadReader.ReadInt32(57948)
        Me._secondTextBox.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57952), PayloadReader.ReadInt32(57956))
        Me._secondTextBox.Name = TextResources.GetResource(7507)
        Me._secondTextBox.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57960), PayloadReader.ReadInt32(57964))
        Me._secondTextBox.TabIndex = PayloadReader.ReadInt32(57968)
        Me._secondLabel.Anchor = CType(PayloadReader.ReadInt32(57972), System.Windows.Forms.AnchorStyles)
        Me._secondLabel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(57976), PayloadReader.ReadInt32(57980))
        Me._secondLabel.Name = TextResources.GetResource(1444)
        Me._secondLabel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(57984), PayloadReader.ReadInt32(57988))
        Me._secondLabel.TabIndex = PayloadReader.ReadInt32(57992)
        Me._secondLabel.Text = TextResources.GetResource(26170)
        Me._secondLabel.TextAlign = CType(PayloadReader.ReadInt32(57996), System.Drawing.ContentAlignment)
        Me._secondButton.Anchor = CType(PayloadReader.ReadInt32(58000), System.Windows.Forms.AnchorStyles)
        Me._secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58004), System.Windows.Forms.FlatStyle)
        Me._secondButton.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58008), PayloadReader.ReadInt32(58012))
        Me._secondButton.Name = TextResources.GetResource(9475)
        Me._secondButton.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58016), PayloadReader.ReadInt32(58020))
        Me._secondButton.TabIndex = PayloadReader.ReadInt32(58024)
        Me._secondButton.Text = TextResources.GetResource(26173)
        Me._secondButton.UseCompatibleTextRendering = PayloadReader.ReadInt32(58028) <> 0
        Me._secondButton.UseVisualStyleBackColor = PayloadReader.ReadInt32(58032) <> 0
        Me._firstRadioButton.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58036), PayloadReader.ReadInt32(58040))
        Me._firstRadioButton.Name = TextResources.GetResource(7200)
        Me._firstRadioButton.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58044), PayloadReader.ReadInt32(58048))
        Me._firstRadioButton.TabIndex = PayloadReader.ReadInt32(58052)
        Me._firstRadioButton.TabStop = PayloadReader.ReadInt32(58056) <> 0
        Me._firstRadioButton.Text = TextResources.GetResource(10684)
        Me._firstRadioButton.UseVisualStyleBackColor = PayloadReader.ReadInt32(58060) <> 0
        Me._secondRadioButton.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58064), PayloadReader.ReadInt32(58068))
        Me._secondRadioButton.Name = TextResources.GetResource(7248)
        Me._secondRadioButton.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58072), PayloadReader.ReadInt32(58076))
        Me._secondRadioButton.TabIndex = PayloadReader.ReadInt32(58080)
        Me._secondRadioButton.TabStop = PayloadReader.ReadInt32(58084) <> 0
        Me._secondRadioButton.Text = TextResources.GetResource(26200)
        Me._secondRadioButton.UseVisualStyleBackColor = PayloadReader.ReadInt32(58088) <> 0
        Me._thirdComboBox.FormattingEnabled = PayloadReader.ReadInt32(58092) <> 0
        Me._thirdComboBox.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58096), PayloadReader.ReadInt32(58100))
        Me._thirdComboBox.Name = TextResources.GetResource(7373)
        Me._thirdComboBox.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58104), PayloadReader.ReadInt32(58108))
        Me._thirdComboBox.Sorted = PayloadReader.ReadInt32(58112) <> 0
        Me._thirdComboBox.TabIndex = PayloadReader.ReadInt32(58116)
        Me._thirdComboBox.Visible = PayloadReader.ReadInt32(58120) <> 0
        Me._firstLabel.Anchor = CType(PayloadReader.ReadInt32(58124), System.Windows.Forms.AnchorStyles)
        Me._firstLabel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58128), PayloadReader.ReadInt32(58132))
        Me._firstLabel.Name = TextResources.GetResource(1418)
        Me._firstLabel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58136), PayloadReader.ReadInt32(58140))
        Me._firstLabel.TabIndex = PayloadReader.ReadInt32(58144)
        Me._firstLabel.Text = TextResources.GetResource(1418)
        Me._firstLabel.TextAlign = CType(PayloadReader.ReadInt32(58148), System.Drawing.ContentAlignment)
        Me._thirdCheckBox.CheckAlign = CType(PayloadReader.ReadInt32(58152), System.Drawing.ContentAlignment)
        Me._thirdCheckBox.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58156), PayloadReader.ReadInt32(58160))
        Me._thirdCheckBox.Name = TextResources.GetResource(12637)
        Me._thirdCheckBox.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58164), PayloadReader.ReadInt32(58168))
        Me._thirdCheckBox.TabIndex = PayloadReader.ReadInt32(58172)
        Me._thirdCheckBox.Text = TextResources.GetResource(6562)
        Me._thirdCheckBox.TextAlign = CType(PayloadReader.ReadInt32(58176), System.Drawing.ContentAlignment)
        Me._thirdCheckBox.UseVisualStyleBackColor = PayloadReader.ReadInt32(58180) <> 0
        Me._thirdCheckBox.Visible = PayloadReader.ReadInt32(58184) <> 0
        Me._secondComboBox.DropDownStyle = CType(PayloadReader.ReadInt32(58188), System.Windows.Forms.ComboBoxStyle)
        Me._secondComboBox.FormattingEnabled = PayloadReader.ReadInt32(58192) <> 0
        Me._secondComboBox.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58196), PayloadReader.ReadInt32(58200))
        Me._secondComboBox.Name = TextResources.GetResource(7329)
        Me._secondComboBox.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58204), PayloadReader.ReadInt32(58208))
        Me._secondComboBox.Sorted = PayloadReader.ReadInt32(58212) <> 0
        Me._secondComboBox.TabIndex = PayloadReader.ReadInt32(58216)
        Me._secondCheckBox.CheckAlign = CType(PayloadReader.ReadInt32(58220), System.Drawing.ContentAlignment)
        Me._secondCheckBox.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58224), PayloadReader.ReadInt32(58228))
        Me._secondCheckBox.Name = TextResources.GetResource(11857)
        Me._secondCheckBox.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58232), PayloadReader.ReadInt32(58236))
        Me._secondCheckBox.TabIndex = PayloadReader.ReadInt32(58240)
        Me._secondCheckBox.Text = TextResources.GetResource(15499)
        Me._secondCheckBox.TextAlign = CType(PayloadReader.ReadInt32(58244), System.Drawing.ContentAlignment)
        Me._secondCheckBox.UseVisualStyleBackColor = PayloadReader.ReadInt32(58248) <> 0
        Me._firstComboBox.DropDownStyle = CType(PayloadReader.ReadInt32(58252), System.Windows.Forms.ComboBoxStyle)
        Me._firstComboBox.FormattingEnabled = PayloadReader.ReadInt32(58256) <> 0
        Me._firstComboBox.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58260), PayloadReader.ReadInt32(58264))
        Me._firstComboBox.Name = TextResources.GetResource(7181)
        Me._firstComboBox.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58268), PayloadReader.ReadInt32(58272))
        Me._firstComboBox.Sorted = PayloadReader.ReadInt32(58276) <> 0
        Me._firstComboBox.TabIndex = PayloadReader.ReadInt32(58280)
        Me._firstCheckBox.CheckAlign = CType(PayloadReader.ReadInt32(58284), System.Drawing.ContentAlignment)
        Me._firstCheckBox.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58288), PayloadReader.ReadInt32(58292))
        Me._firstCheckBox.Name = TextResources.GetResource(11759)
        Me._firstCheckBox.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58296), PayloadReader.ReadInt32(58300))
        Me._firstCheckBox.TabIndex = PayloadReader.ReadInt32(58304)
        Me._firstCheckBox.Text = TextResources.GetResource(14393)
        Me._firstCheckBox.TextAlign = CType(PayloadReader.ReadInt32(58308), System.Drawing.ContentAlignment)
        Me._firstCheckBox.UseVisualStyleBackColor = PayloadReader.ReadInt32(58312) <> 0
        Me._thirdLabel.AutoSize = PayloadReader.ReadInt32(58316) <> 0
        Me._thirdLabel.Font = New System.Drawing.Font(TextResources.GetResource(507), PayloadReader.ReadSingle(58320), CType(PayloadReader.ReadInt32(58324), System.Drawing.FontStyle), CType(PayloadReader.ReadInt32(58328), System.Drawing.GraphicsUnit), CByte(PayloadReader.ReadInt32(58332)))
        Me._thirdLabel.Location = New System.Drawing.Point(PayloadReader.ReadInt32(58336), PayloadReader.ReadInt32(58340))
        Me._thirdLabel.Name = TextResources.GetResource(2344)
        Me._thirdLabel.Size = New System.Drawing.Size(PayloadReader.ReadInt32(58344), PayloadReader.ReadInt32(58348))
        Me._thirdLabel.TabIndex = PayloadReader.ReadInt32(58352)
        Me._thirdLabel.Text = TextResources.GetResource(26215)
        ' The filter by customer number and by project text (number or name), which ApplyFilter
        ' reads; they take the row of the hidden third filter, labelled by their columns' ids.
        Me._customerNumberLabel.Location = New System.Drawing.Point(3, 82)
        Me._customerNumberLabel.Name = "customerNumberLabel"
        Me._customerNumberLabel.Size = New System.Drawing.Size(110, 21)
        Me._customerNumberLabel.Text = TextResources.GetResource(27123)
        Me._customerNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._customerNumberTextBox.Location = New System.Drawing.Point(116, 82)
        Me._customerNumberTextBox.Name = "customerNumberTextBox"
        Me._customerNumberTextBox.Size = New System.Drawing.Size(160, 20)
        Me._customerNumberTextBox.TabIndex = 17
        Me._projectTextLabel.Location = New System.Drawing.Point(420, 82)
        Me._projectTextLabel.Name = "projectTextLabel"
        Me._projectTextLabel.Size = New System.Drawing.Size(80, 21)
        Me._projectTextLabel.Text = TextResources.GetResource(6589)
        Me._projectTextLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._projectTextBox.Location = New System.Drawing.Point(503, 82)
        Me._projectTextBox.Name = "projectTextBox"
        Me._projectTextBox.Size = New System.Drawing.Size(155, 20)
        Me._projectTextBox.TabIndex = 18
        ' The PDF and mail buttons had images only; until the captions are loaded a button shows
        ' its name.
        Me._mailButton.Text = TextResources.GetResource(26109)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(PayloadReader.ReadSingle(58356), PayloadReader.ReadSingle(58360))
        Me.AutoScaleMode = CType(PayloadReader.ReadInt32(58364), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(PayloadReader.ReadInt32(58368), PayloadReader.ReadInt32(58372))
        Me.Controls.Add(Me._layoutPanel)
        Me.MaximizeBox = PayloadReader.ReadInt32(58376) <> 0
        Me.MinimumSize = New System.Drawing.Size(PayloadReader.ReadInt32(58380), PayloadReader.ReadInt32(58384))
        Me.Name = TextResources.GetResource(6516)
        Me.ShowIcon = PayloadReader.ReadInt32(58388) <> 0
        Me.ShowInTaskbar = PayloadReader.ReadInt32(58392) <> 0
        Me.Text = TextResources.GetResource(6545)
        CType(Me._projectGrid, ISupportInitialize).EndInit()
        Me._layoutPanel.ResumeLayout(PayloadReader.ReadInt32(58396) <> 0)
        Me._leftPanel.ResumeLayout(PayloadReader.ReadInt32(58400) <> 0)
        Me._rightPanel.ResumeLayout(PayloadReader.ReadInt32(58404) <> 0)
        Me._bottomPanel.ResumeLayout(PayloadReader.ReadInt32(58408) <> 0)
        Me._bottomPanel.PerformLayout()
        Me.ResumeLayout(PayloadReader.ReadInt32(58412) <> 0)

        ' The handlers of the pieces: load and close; the filter's controls (each change marks the
        ' search button, the Enter key searches); a click on a row of the grid; the buttons (the
        ' mail button's handler carries its own Handles clause in ProjectListForm.SendMail).
        AddHandler Load, AddressOf HandleFormLoad
        AddHandler FormClosing, AddressOf OnFormClosing
        AddHandler FormClosed, AddressOf OnFormClosed
        AddHandler _firstCheckBox.CheckedChanged, AddressOf UpdateSbFilterStyle
        AddHandler _secondCheckBox.CheckedChanged, AddressOf HandleSbFilterChanged
        AddHandler _firstComboBox.TextChanged, AddressOf ApplySbButtonStyle
        AddHandler _secondComboBox.TextChanged, AddressOf ApplyKundeButtonStyle
        AddHandler _customerNumberTextBox.TextChanged, AddressOf HandleKundenNrTextChanged
        AddHandler _customerNumberTextBox.TextChanged, AddressOf ApplyKundenNrStyle
        AddHandler _projectTextBox.TextChanged, AddressOf HandleProjektTextChanged
        AddHandler _projectTextBox.TextChanged, AddressOf ApplyProjektStyle
        AddHandler _firstRadioButton.CheckedChanged, AddressOf ApplyPrimaryButtonStyle
        AddHandler _secondRadioButton.CheckedChanged, AddressOf ApplySecondaryButtonStyle
        AddHandler _firstComboBox.KeyPress, AddressOf HandleEnterKeyPress
        AddHandler _secondComboBox.KeyPress, AddressOf HandleEnterKeyPress
        AddHandler _customerNumberTextBox.KeyPress, AddressOf HandleEnterKeyPress
        AddHandler _projectTextBox.KeyPress, AddressOf HandleEnterKeyPress
        AddHandler _firstButton.Click, AddressOf HandleSettingsClick
        AddHandler _secondButton.Click, AddressOf HandleSearchClick
        ' On mouse up: Mono raises CellClick before it selects the clicked row.
        AddHandler _projectGrid.CellMouseUp, AddressOf ExportSelectedPdf
        AddHandler _openPdfButton.Click, AddressOf HandleProjectLoad
        AddHandler _deletePdfButton.Click, AddressOf CheckUserAccess
        AddHandler _createPdfButton.Click, AddressOf ExportToPdf
    End Sub

    Friend WithEvents _customerNumberLabel As System.Windows.Forms.Label
    Friend WithEvents _customerNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _projectTextLabel As System.Windows.Forms.Label
    Friend WithEvents _projectTextBox As System.Windows.Forms.TextBox
End Class
End Namespace
