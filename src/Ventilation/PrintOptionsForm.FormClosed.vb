' Hooks the form's inputs to refresh handlers and, on closing, copies the text boxes into
' AppState.HeaderData's Kopftext and BPtext arrays before calling SaveToOptions and BeendeMe.
' Every array size, slot index, loop bound and stored number here comes from
' PayloadReader.ReadInt32 at fixed offsets rather than from literals. Edits made before
' InitializeControls runs trigger no refresh.
Option Strict On
Option Explicit On
Namespace Ventilation
Partial Friend Class PrintOptionsForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Validated fires only after focus leaves a box and validation passes, so typing alone does
	''' not call OnRefreshClick.
	''' </summary>
	Private Sub InitializeControls()
		AddHandler FirstTextBox.Validated, AddressOf OnRefreshClick
		AddHandler SecondTextBox.Validated, AddressOf OnRefreshClick
		AddHandler ThirdTextBox.Validated, AddressOf OnRefreshClick
		AddHandler FifthTextBox.Validated, AddressOf OnRefreshClick
		AddHandler SixthTextBox.Validated, AddressOf OnRefreshClick
		AddHandler SeventhTextBox.Validated, AddressOf OnRefreshClick
		AddHandler EighthTextBox.Validated, AddressOf OnRefreshClick
		AddHandler NinthTextBox.Validated, AddressOf OnRefreshClick
		AddHandler BP1TextBox.Validated, AddressOf OnRefreshClick
		AddHandler BP2TextBox.Validated, AddressOf OnRefreshClick
		AddHandler BP3TextBox.Validated, AddressOf OnRefreshClick
		AddHandler BP4TextBox.Validated, AddressOf OnRefreshClick
		AddHandler BP5TextBox.Validated, AddressOf OnRefreshClick
		AddHandler BP6TextBox.Validated, AddressOf OnRefreshClick
		' The combo box is hooked through Validated as well, so its text reaches OnRefreshClick
		' only once focus leaves it.
		AddHandler SecondComboBox.Validated, AddressOf OnRefreshClick
		' Check boxes refresh the status on Click, the code lists once an entry is chosen (a
		' combo's Click comes as it opens, before the choice that LoadParameters reads).
		AddHandler AtexOptionCheck.Click, AddressOf RefreshStatus
		AddHandler FepaOptionCheck.Click, AddressOf RefreshStatus
		AddHandler BlocklagerOptionCheck.Click, AddressOf RefreshStatus
		AddHandler Akz1ComboBox.SelectedIndexChanged, AddressOf RefreshStatus
		AddHandler Akz2ComboBox.SelectedIndexChanged, AddressOf RefreshStatus
	End Sub
	Private Overloads Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)

		With AppState.HeaderData
			' ReDim without Preserve drops all earlier entries, so any slot not assigned below
			' stays Nothing; a read value of 10 gives indices 0 to 9.
			ReDim .Kopftext(PayloadReader.ReadInt32(19764) - 1)

			.Kopftext(PayloadReader.ReadInt32(19768)) = FirstTextBox.Text
			.Kopftext(PayloadReader.ReadInt32(19772)) = SecondTextBox.Text
			.Kopftext(PayloadReader.ReadInt32(19776)) = ThirdTextBox.Text
			' This slot is always set to an empty string instead of from a text box.
			.Kopftext(PayloadReader.ReadInt32(19780)) = ""
			.Kopftext(PayloadReader.ReadInt32(19784)) = FifthTextBox.Text
			' Walks Companies with a start, dimension and step all read from the payload; each
			' company whose PräfixAuftrag begins one Kopftext entry writes that prefix into
			' another slot, so if several match, the last one in the loop wins.
			For i As Int32 = PayloadReader.ReadInt32(19792) To UBound(AppState.Companies, PayloadReader.ReadInt32(19788)) Step PayloadReader.ReadInt32(19812)
				If Strings.Left(.Kopftext(PayloadReader.ReadInt32(19796)),
					 Len(AppState.Companies(i).PräfixAuftrag)) = AppState.
					 Companies(i).PräfixAuftrag Then
					.Kopftext(PayloadReader.ReadInt32(19808)) = AppState.Companies(i).PräfixAuftrag
				End If
			Next
			.Kopftext(PayloadReader.ReadInt32(19816)) = SixthTextBox.Text
			.Kopftext(PayloadReader.ReadInt32(19820)) = SeventhTextBox.Text
			.Kopftext(PayloadReader.ReadInt32(19824)) = EighthTextBox.Text
			.Kopftext(PayloadReader.ReadInt32(19828)) = NinthTextBox.Text
			' BPtext is rebuilt the same way, losing its previous entries.
			ReDim .BPtext(PayloadReader.ReadInt32(19832) - 1)

			.BPtext(PayloadReader.ReadInt32(19836)) = BP1TextBox.Text
			.BPtext(PayloadReader.ReadInt32(19840)) = BP2TextBox.Text
			.BPtext(PayloadReader.ReadInt32(19844)) = BP3TextBox.Text
			.BPtext(PayloadReader.ReadInt32(19848)) = BP4TextBox.Text
			.BPtext(PayloadReader.ReadInt32(19852)) = BP5TextBox.Text
			.BPtext(PayloadReader.ReadInt32(19856)) = BP6TextBox.Text
		End With
		' The combo's Text is stored rather than its selected item, so a typed value is kept as
		' well.
		AppState.LastMessage = SecondComboBox.Text
		SaveToOptions()

		' True for any non-zero read value, False only for zero.
		AppState.PrintOptions.DocKenn_nReihe = PayloadReader.ReadInt32(19860) <> 0
		' Only the BP entry picked by ActiveFan.BP1 receives the read value.
		AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Kennlinienwerte.KennlinienwerteNReihe.nDrehz = PayloadReader.ReadInt32(19864)

		' BeendeMe is called only after every value above has been written.
		BeendeMe(Me)
	End Sub
End Class
End Namespace
