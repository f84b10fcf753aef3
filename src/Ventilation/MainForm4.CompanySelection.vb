' Looks up the company whose name matches the first combo box text, ignoring case, and copies its
' number and two prefixes into fields. It fills the prefix text boxes based on the radio button,
' then reloads that firm's customers into two combo boxes. The _comboSyncing flag stops the
' handler from running again while it is already updating.
Namespace Ventilation
Partial Friend Class MainForm4
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _comboSyncing = False Then
            _comboSyncing = True

            Dim b As Integer

            ' If no name matches, the firm number and prefixes keep their earlier values, so
            ' customers load for the previous firm.
            For b = 0 To UBound(AppState.Companies)
                If String.Compare(AppState.Companies(b).FirmenName, _firstComboBox.Text, True) = 0 Then
                    _firmNumber = AppState.Companies(b).FirmaNr
                    _lastValue = AppState.Companies(b).PräfixAngebot
                    _orderPrefix = AppState.Companies(b).PräfixAuftrag
                    Exit For
                End If
            Next

            If _firstRadioButton.Checked Then
                _firstPictureTextBox.Text = _lastValue
            Else
                _firstPictureTextBox.Text = _defaultText
                _pictureTextBox2.Text = _orderPrefix
            End If

            _categoryComboBox.Items.Clear()
            _regionComboBox.Items.Clear()

            AppState.ProjectDataService.LoadCustomers(AppState.Customers, _firmNumber, AppState.PathSettings)

            ' The two combo boxes are filled in the same order, so index i in each refers to the
            ' same customer.
            For b = 0 To UBound(AppState.Customers)
                _categoryComboBox.Items.Add(AppState.Customers(b).Kunde)
                _regionComboBox.Items.Add(AppState.Customers(b).KundenNr)
            Next
            _comboSyncing = False

        End If
    End Sub

End Class
End Namespace
