' Holders of the project browser (ProjectListForm, SendMail) and the save-project dialog (MainForm4):
' each forwards one call, to a .NET/VB member, to a control of one of these forms or to an RVent member.
Namespace Ventilation

' ProjectListForm: The project number's label.
Friend NotInheritable Class Alpine
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As Label
        Return form._fifthLabel
    End Function
End Class

' MainForm4: The editor's label.
Friend NotInheritable Class Anvil
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._surnameLabel
    End Function
End Class

' MainForm4: The type's label.
Friend NotInheritable Class Brook
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._fourteenthLabel
    End Function
End Class

' MainForm4: The text of column 27202.
Friend NotInheritable Class CedarTide
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._cityTextBox
    End Function
End Class

' The character of a key code (ChrW).
Friend NotInheritable Class CharToStringConverter
    Friend Shared Function Execute(ByVal code As Integer) As String
        Return Microsoft.VisualBasic.Strings.ChrW(code).ToString()
    End Function
End Class

' MainForm4: The order option.
Friend NotInheritable Class SecondRadioButtonAccessor
    Friend Shared Function GetValue(ByVal form As MainForm4) As RadioButton
        Return form._secondRadioButton
    End Function
    Friend Shared Function Invoke(ByVal form As MainForm4) As RadioButton
        Return GetValue(form)
    End Function
End Class

' Opens the project settings (the lists the browser's filter offers) over the browser.
Friend NotInheritable Class FormHelper
    Friend Shared Sub OpenProjectSettings(ByVal owner As ProjectListForm)
        Using dialog As New ProjectSettingsForm
            dialog.ShowDialog(owner)
        End Using
    End Sub
End Class

' MainForm4: The date's label.
Friend NotInheritable Class HandleSlot030
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._dateLabel
    End Function
End Class

' MainForm4: The OK (save) button.
Friend NotInheritable Class HandleSlot084
    Friend Shared Function GetValue(ByVal form As MainForm4) As Button
        Return form._confirmButton
    End Function
    Friend Shared Function Invoke(ByVal form As MainForm4) As Button
        Return GetValue(form)
    End Function
End Class

' MainForm4: The order number.
Friend NotInheritable Class HandleSlot142
    Friend Shared Function Invoke(ByVal form As MainForm4) As MaskedTextBox
        Return form._dateMaskedBox
    End Function
End Class

' MainForm4: The company's label.
Friend NotInheritable Class Honeysuckle
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._statusLabel
    End Function
    Friend Shared Function Invoke(ByVal form As MainForm4) As Label
        Return GetValue(form)
    End Function
End Class

' MainForm4: The name's label.
Friend NotInheritable Class NameLabelAccessor
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._nameLabel
    End Function
End Class

' Empties a list's items.
Friend NotInheritable Class Inch
    Friend Shared Sub Invoke(ByVal items As System.Collections.IList)
        items.Clear()
    End Sub
End Class

' MainForm4: The customer's label.
Friend NotInheritable Class InstanceHolder0212
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._fourthLabel
    End Function
End Class

' ProjectListForm: The open-PDF button.
Friend NotInheritable Class InstanceHolder028
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As Button
        Return form._createPdfButton
    End Function
End Class

' MainForm4: The project name.
Friend NotInheritable Class InstanceHolder050
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._fifthTextBox
    End Function
End Class

' MainForm4: The offer prefix.
Friend NotInheritable Class InstanceHolder062
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._firstPictureTextBox
    End Function
End Class

' Sets a masked box's text.
Friend NotInheritable Class InstanceHolder065
    Friend Shared Sub Invoke(ByVal box As MaskedTextBox, ByVal text As String)
        box.Text = text
    End Sub
End Class

' MainForm4: The label of column 27219.
Friend NotInheritable Class InstanceHolder0762
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._phoneLabel
    End Function
End Class

' Whether a list entry is ticked.
Friend NotInheritable Class InstanceHolder09
    Friend Shared Function Invoke(ByVal list As CheckedListBox, ByVal index As Integer) As Boolean
        Return list.GetItemChecked(index)
    End Function
End Class

' ProjectListForm: The button for the selected project (delete).
Friend NotInheritable Class InstanceHolder124
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As Button
        Return form._deletePdfButton
    End Function
End Class

' MainForm4: The panel of the offer prefix and number.
Friend NotInheritable Class InstanceHolder1342
    Friend Shared Function Invoke(ByVal form As MainForm4) As Panel
        Return form._mainPanel
    End Function
End Class

' ProjectListForm: The heading.
Friend NotInheritable Class InstanceHolder42
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As Label
        Return form._thirdLabel
    End Function
End Class

' MainForm4: The text of column 27167.
Friend NotInheritable Class InstanceHolder61
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._extraTextBox
    End Function
End Class

' Attaches a handler to an option button's CheckedChanged.
Friend NotInheritable Class InstanceHolder85
    Friend Shared Sub Invoke(ByVal button As RadioButton, ByVal handler As EventHandler)
        AddHandler button.CheckedChanged, handler
    End Sub
End Class

' Ticks or clears a list entry.
Friend NotInheritable Class ItemStateSetter
    Friend Shared Sub Invoke(ByVal list As CheckedListBox, ByVal index As Integer, ByVal value As Boolean)
        list.SetItemChecked(index, value)
    End Sub
End Class

' The items of a checked list.
Friend NotInheritable Class Lilac
    Friend Shared Function Invoke(ByVal list As CheckedListBox) As CheckedListBox.ObjectCollection
        Return list.Items
    End Function
End Class

' Attaches a handler to a control's TextChanged.
Friend NotInheritable Class TextChangedHandlerAdder
    Friend Shared Sub Invoke(ByVal control As Control, ByVal handler As EventHandler)
        AddHandler control.TextChanged, handler
    End Sub
End Class

' A masked box's text.
Friend NotInheritable Class NectarMarker
    Friend Shared Function Invoke(ByVal box As MaskedTextBox) As String
        Return box.Text
    End Function
End Class

' MainForm4: The text of column 27219.
Friend NotInheritable Class EmailBoxAccessor
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._emailTextBox
    End Function
End Class

' ProjectListForm: The offers option.
Friend NotInheritable Class ProxyHolder1
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As RadioButton
        Return form._firstRadioButton
    End Function
End Class

' ProjectListForm: The orders option.
Friend NotInheritable Class ProxyHolder2
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As RadioButton
        Return form._secondRadioButton
    End Function
End Class

' ProjectListForm: The open-project button.
Friend NotInheritable Class Quartz
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As Button
        Return form._openPdfButton
    End Function
End Class

' The project service's serialization of the current fan (RVent2ClsProjekt.ProjektSerialisieren).
Friend NotInheritable Class ReportSerializer
    Friend Shared Function Invoke(ByVal service As RVent2.RVent2ClsProjekt, ByRef project As RVent2.obj_ProjektVentilator, ByVal paths As RVent2.obj_Daten, ByRef data() As Byte, ByVal fan As RVent2.obj_Ventilator, ByVal screen As RVent2.obj_ScreenOptionen, ByVal print As RVent2.obj_DruckOptionen) As Boolean
        Return service.ProjektSerialisieren(project, paths, data, fan, screen, print)
    End Function
End Class

' Writes a column of a data row.
Friend NotInheritable Class RowWriter
    Friend Shared Sub Invoke(ByVal row As DataRow, ByVal column As String, ByVal value As Object)
        row(column) = value
    End Sub
End Class

' ProjectListForm: The clerk filter's check box.
Friend NotInheritable Class SelfHolder044
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As CheckBox
        Return form._firstCheckBox
    End Function
End Class

' MainForm4: The editor (column 14393).
Friend NotInheritable Class SelfHolder070
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._ninthTextBox
    End Function
End Class

' A text as a date (CDate).
Friend NotInheritable Class SelfHolder082
    Friend Shared Function Run(ByVal text As String) As Date
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(text)
    End Function
End Class

' The number of a list's items.
Friend NotInheritable Class SelfHolder107
    Friend Shared Function Invoke(ByVal items As System.Collections.IList) As Integer
        Return items.Count
    End Function
End Class

' One of a grid's selected rows.
Friend NotInheritable Class SelfHolder112
    Friend Shared Function Fetch(ByVal rows As DataGridViewSelectedRowCollection, ByVal index As Integer) As DataGridViewRow
        Return rows(index)
    End Function
End Class

' MainForm4: The order prefix.
Friend NotInheritable Class SelfHolder137
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._pictureTextBox2
    End Function
End Class

' ProjectListForm: The project-settings button.
Friend NotInheritable Class SelfHolder152
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As Button
        Return form._firstButton
    End Function
End Class

' ProjectListForm: The selected project's number.
Friend NotInheritable Class Sentinel0172
    Friend Shared Function Fetch(ByVal form As ProjectListForm) As TextBox
        Return form._firstTextBox
    End Function
End Class

' MainForm4: The author (column 6617).
Friend NotInheritable Class Sentinel029
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._eleventhTextBox
    End Function
End Class

' MainForm4: The customer name combo.
Friend NotInheritable Class Sentinel0334
    Friend Shared Function Invoke(ByVal form As MainForm4) As ComboBox
        Return form._categoryComboBox
    End Function
End Class

' ProjectListForm: The selected project's name.
Friend NotInheritable Class Sentinel0353
    Friend Shared Function Fetch(ByVal form As ProjectListForm) As TextBox
        Return form._secondTextBox
    End Function
End Class

' MainForm4: The label of column 27202.
Friend NotInheritable Class Sentinel0464
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._cityLabel
    End Function
End Class

' Whether the project is stored, and its author (RVent2ClsProjektADO.ProjektVorhanden).
Friend NotInheritable Class Sentinel0544
    Friend Shared Function Invoke(ByVal service As RVent2.RVent2ClsProjektADO, ByVal number As String, ByVal name As String, ByVal paths As RVent2.obj_Daten, ByRef author As String) As Boolean
        Return service.ProjektVorhanden(number, name, paths, author)
    End Function
End Class

' ProjectListForm: The customer filter's check box.
Friend NotInheritable Class Sentinel0643
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As CheckBox
        Return form._secondCheckBox
    End Function
End Class

' MainForm4: The label of column 27167.
Friend NotInheritable Class Sentinel069
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._addressLabel
    End Function
End Class

' MainForm4: The label of column 27140.
Friend NotInheritable Class Sentinel0753
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._amountLabel
    End Function
End Class

' MainForm4: The offer number.
Friend NotInheritable Class Sentinel0944
    Friend Shared Function Invoke(ByVal form As MainForm4) As MaskedTextBox
        Return form._codeMaskedBox
    End Function
End Class

' MainForm4: The report languages.
Friend NotInheritable Class Sentinel1323
    Friend Shared Function Invoke(ByVal form As MainForm4) As CheckedListBox
        Return form._firstCheckedListBox
    End Function
End Class

' The next free offer or order number (RVent2ClsProjektADO.NaechsteNummer).
Friend NotInheritable Class Sentinel1542
    Friend Shared Function Invoke(ByVal service As RVent2.RVent2ClsProjektADO, ByVal offer As Boolean, ByVal paths As RVent2.obj_Daten) As String
        Return service.NaechsteNummer(offer, paths)
    End Function
End Class

' ProjectListForm: The search button.
Friend NotInheritable Class SentinelHolder037
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As Button
        Return form._secondButton
    End Function
End Class

' ProjectListForm: The project grid.
Friend NotInheritable Class SentinelHolder047
    Friend Shared Function Fetch(ByVal form As ProjectListForm) As DataGridView
        Return form._projectGrid
    End Function
End Class

' Adds an item to a list.
Friend NotInheritable Class SentinelHolder132
    Friend Shared Function Invoke(ByVal items As System.Collections.IList, ByVal item As Object) As Integer
        Return items.Add(item)
    End Function
End Class

' MainForm4: The author's label.
Friend NotInheritable Class SentinelHolder135
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._secondLabel
    End Function
End Class

' MainForm4: The offer option.
Friend NotInheritable Class SentinelHolder145
    Friend Shared Function GetValue(ByVal form As MainForm4) As RadioButton
        Return form._firstRadioButton
    End Function
    Friend Shared Function Invoke(ByVal form As MainForm4) As RadioButton
        Return GetValue(form)
    End Function
End Class

' MainForm4: The text of column 27140.
Friend NotInheritable Class NotesBoxAccessor
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._notesTextBox
    End Function
End Class

' A grid's selected rows.
Friend NotInheritable Class SingletonHolder0012
    Friend Shared Function Fetch(ByVal grid As DataGridView) As DataGridViewSelectedRowCollection
        Return grid.SelectedRows
    End Function
End Class

' MainForm4: The type text (column 11324).
Friend NotInheritable Class SingletonHolder020
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._amountTextBox
    End Function
End Class

' Reads the customers of a company (RVent2ClsProjektADO.LoadCustomers).
Friend NotInheritable Class SingletonHolder0242
    Friend Shared Sub Invoke(ByVal service As RVent2.RVent2ClsProjektADO, ByRef customers() As RVent2.obj_Kunde, ByVal firm As Integer, ByVal paths As RVent2.obj_Daten)
        service.LoadCustomers(customers, firm, paths)
    End Sub
End Class

' MainForm4: The number row's label (offer or order).
Friend NotInheritable Class SingletonHolder034
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._firstLabel
    End Function
    Friend Shared Function Invoke(ByVal form As MainForm4) As Label
        Return GetValue(form)
    End Function
End Class

' MainForm4: The company combo.
Friend NotInheritable Class SingletonHolder0742
    Friend Shared Function Invoke(ByVal form As MainForm4) As ComboBox
        Return form._firstComboBox
    End Function
End Class

' MainForm4: The date.
Friend NotInheritable Class SingletonHolder097
    Friend Shared Function Invoke(ByVal form As MainForm4) As TextBox
        Return form._eighthTextBox
    End Function
End Class

' ProjectListForm: The project name's label.
Friend NotInheritable Class SingletonHolder1132
    Friend Shared Function GetTarget(ByVal form As ProjectListForm) As Label
        Return form._fourthLabel
    End Function
End Class

' MainForm4: The customer number's label.
Friend NotInheritable Class SingletonHolder130
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._referenceLabel
    End Function
End Class

' MainForm4: The languages' label.
Friend NotInheritable Class SingletonHolder1392
    Friend Shared Function GetValue(ByVal form As MainForm4) As Label
        Return form._emailLabel
    End Function
End Class

' MainForm4: The customer number combo.
Friend NotInheritable Class SingletonHolder145
    Friend Shared Function Invoke(ByVal form As MainForm4) As ComboBox
        Return form._regionComboBox
    End Function
End Class

' Selects a list entry.
Friend NotInheritable Class SingletonHolder1512
    Friend Shared Sub Invoke(ByVal list As CheckedListBox, ByVal item As Object)
        list.SelectedItem = item
    End Sub
End Class

' A date as a number (OLE date).
Friend NotInheritable Class OADateReader
    Friend Shared Function InvokeStatic(ByVal value As Date) As Double
        Return value.ToOADate()
    End Function
End Class

End Namespace
