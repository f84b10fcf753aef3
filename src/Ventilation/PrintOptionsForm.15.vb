Option Strict On
Option Explicit On
Namespace Ventilation
Partial Friend Class PrintOptionsForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Validated fires only after focus leaves a box and validation passes, so typing alone does
	''' not call HandleStateChanged.
	''' </summary>
	Private Sub InitializeControls()
		AddHandler HeaderTextBox1.Validated, AddressOf HandleStateChanged
		AddHandler HeaderTextBox2.Validated, AddressOf HandleStateChanged
		AddHandler HeaderTextBox3.Validated, AddressOf HandleStateChanged
		AddHandler HeaderTextBox4.Validated, AddressOf HandleStateChanged
		AddHandler HeaderTextBox5.Validated, AddressOf HandleStateChanged
		AddHandler HeaderTextBox6.Validated, AddressOf HandleStateChanged
		AddHandler HeaderTextBox7.Validated, AddressOf HandleStateChanged
		AddHandler HeaderTextBox8.Validated, AddressOf HandleStateChanged
		AddHandler PointTextBox1.Validated, AddressOf HandleStateChanged
		AddHandler PointTextBox2.Validated, AddressOf HandleStateChanged
		AddHandler PointTextBox3.Validated, AddressOf HandleStateChanged
		AddHandler PointTextBox4.Validated, AddressOf HandleStateChanged
		AddHandler PointTextBox5.Validated, AddressOf HandleStateChanged
		AddHandler PointTextBox6.Validated, AddressOf HandleStateChanged
		AddHandler MessageTextBox.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox1.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox2.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox3.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox4.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox5.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox6.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox7.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox8.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox9.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox10.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox11.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox12.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox13.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox14.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox15.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox16.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox17.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox18.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox19.Validated, AddressOf HandleStateChanged
		AddHandler SettingTextBox20.Validated, AddressOf HandleStateChanged
		' Check and combo boxes refresh the status on Click rather than on validation.
		AddHandler OptionCheckBox1.Click, AddressOf RefreshStatus
		AddHandler OptionCheckBox2.Click, AddressOf RefreshStatus
		AddHandler OptionCheckBox3.Click, AddressOf RefreshStatus
		AddHandler OptionComboBox1.Click, AddressOf RefreshStatus
		AddHandler OptionComboBox2.Click, AddressOf RefreshStatus
	End Sub
	''' <summary>
	''' The close reason is not checked, so every way of closing writes the entries back.
	''' </summary>
	Private Overloads Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)

		With AppState.HeaderData
			' ReDim without Preserve drops the old header texts, and any entry not assigned below
			' stays Nothing.
			ReDim .Kopftext(PayloadReader.ReadInt32(19764) - 1)

			.Kopftext(PayloadReader.ReadInt32(19768)) = HeaderTextBox1.Text
			.Kopftext(PayloadReader.ReadInt32(19772)) = HeaderTextBox2.Text
			.Kopftext(PayloadReader.ReadInt32(19776)) = HeaderTextBox3.Text
			.Kopftext(PayloadReader.ReadInt32(19780)) = ""
			.Kopftext(PayloadReader.ReadInt32(19784)) = HeaderTextBox4.Text
			' There is no Exit For, so when several prefixes match, the last matching company
			' wins. An empty prefix has length 0 and so always matches.
			For i As Int32 = PayloadReader.ReadInt32(19792) To UBound(AppState.Companies, PayloadReader.ReadInt32(19788)) Step PayloadReader.ReadInt32(19812)
				' Only entries assigned above this loop are seen by the prefix test.
				If Strings.Left(.Kopftext(PayloadReader.ReadInt32(19796)),
					 Len(AppState.Companies(i).PräfixAuftrag)) = AppState.
					 Companies(i).PräfixAuftrag Then
					.Kopftext(PayloadReader.ReadInt32(19808)) = AppState.Companies(i).PräfixAuftrag
				End If
			Next
			.Kopftext(PayloadReader.ReadInt32(19816)) = HeaderTextBox5.Text
			.Kopftext(PayloadReader.ReadInt32(19820)) = HeaderTextBox6.Text
			.Kopftext(PayloadReader.ReadInt32(19824)) = HeaderTextBox7.Text
			.Kopftext(PayloadReader.ReadInt32(19828)) = HeaderTextBox8.Text
			' The operating-point texts are rebuilt from scratch in the same way as the header.
			ReDim .BPtext(PayloadReader.ReadInt32(19832) - 1)

			.BPtext(PayloadReader.ReadInt32(19836)) = PointTextBox1.Text
			.BPtext(PayloadReader.ReadInt32(19840)) = PointTextBox2.Text
			.BPtext(PayloadReader.ReadInt32(19844)) = PointTextBox3.Text
			.BPtext(PayloadReader.ReadInt32(19848)) = PointTextBox4.Text
			.BPtext(PayloadReader.ReadInt32(19852)) = PointTextBox5.Text
			.BPtext(PayloadReader.ReadInt32(19856)) = PointTextBox6.Text
		End With
		AppState.LastMessage = MessageTextBox.Text
		SaveToOptions()

		' Any nonzero value sets the flag.
		AppState.PrintOptions.DocKenn_nReihe = PayloadReader.ReadInt32(19860) <> 0
		' Only the operating point selected by BP1 of the active fan is changed.
		AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Kennlinienwerte.KennlinienwerteNReihe.nDrehz = PayloadReader.ReadInt32(19864)

		' The form ends only after all values have been stored.
		BeendeMe(Me)
	End Sub
End Class
End Namespace
