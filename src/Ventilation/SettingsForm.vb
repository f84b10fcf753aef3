' Shows a form for choosing a series, viewing its "LRVO" table and saving the active fan's
' specification under that series with a typed type name. Loading sets the captions and fills both
' combo boxes from RVent1.Laufrad1 using AppState.PathSettings. Choosing a series reloads the
' grid. Button1 copies the form values into AppState.ActiveFan, builds a dataset and writes it
' with sql_write_Typen. A result code of 4 from that write asks the user before a second write
' with the flag set to True.
Namespace Ventilation
''' <summary>
''' Es werden für die Tabellendarstellung Daten aus der DB aufbereitet und zur Anzeige gebracht
''' </summary>
Partial Class SettingsForm
  Private Sub Form2_Fixed_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    Call Form_aufbereiten()
    LStCombo1.Items.Clear()
    Dim j As Integer = LStCombo1.Items.Add(AppState.PathSettings.DBPath & AppState.PathSettings.ListData)
    LStCombo1.SelectedIndex = 0
    AppState.PathSettings.TempPfad = ""
    Dim idx As Integer
    ' x_list(3) gives four slots, 0 to 3, and the loop copies each one into LStCombo2.
    Dim x_list(3) As String
    Dim obj_Laufrad1 As New RVent1.Laufrad1
    obj_Laufrad1.FillArray(x_list, AppState.PathSettings)
    LStCombo2.Items.Clear()
    For idx = 0 To UBound(x_list)
      LStCombo2.Items.Add(x_list(idx))
    Next
    TextBox1.Text = AppState.ActiveFan.Vorgabe.TYP
  End Sub

  Private Sub Form1_closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Me.Dispose()
  End Sub

  Private Sub LStCombo2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LStCombo2.SelectedIndexChanged
    Dim tmpds As New DataSet
    AppState.PathSettings.TempPfad = ""
    Me.Cursor = Cursors.WaitCursor
    Dim obj_Laufrad1 As New RVent1.Laufrad1
    obj_Laufrad1.sql_read_into_dataset(tmpds, LStCombo2.Text, AppState.PathSettings)
    With DataGridView1
      .DataSource = tmpds
      ' The grid shows only the table named "LRVO" from the dataset filled for the chosen series.
      .DataMember = "LRVO"
    End With
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
    ' This tests TextBox1, whose trimmed text replaces the stored type below.
    If LStCombo2.Text <> "" And Trim(TextBox1.Text) <> "" Then
      Me.Cursor = Cursors.WaitCursor
      AppState.ActiveFan.Vorgabe.BAUREIHE = Trim(LStCombo2.Text)
      ' BAUFORM comes from AppState.CompareFan, not from any control on this form.
      AppState.ActiveFan.Vorgabe.BAUFORM = Trim(AppState.CompareFan.Vorgabe.BAUFORM)
      AppState.ActiveFan.Vorgabe.TYP = Trim(TextBox1.Text)
      If CheckBox1.Checked Then
        AppState.ActiveFan.Freigabe = 1
      Else
        AppState.ActiveFan.Freigabe = 0
      End If
      Dim idx As Integer
      Dim x_result As MsgBoxResult
      Dim tmpds As New DataSet
      Dim obj_Laufrad1 As New RVent1.Laufrad1
      obj_Laufrad1.FillSelectedData(tmpds, AppState.LookupTable, AppState.PathSettings)
      ' The user tag joins department and user name with an underscore, for example
      ' "Abteilung_Benutzername".
      obj_Laufrad1.FillDataTable(tmpds, AppState.ActiveFan, AppState.LookupTable, AppState.CurrentUserData.Abteilung & "_" & AppState.CurrentUserData.Benutzername)
      idx = obj_Laufrad1.sql_write_Typen(tmpds, Trim(AppState.ActiveFan.Vorgabe.ID), False, AppState.PathSettings)
      With AppState.Settings
        ' If the first write returns 4 and the user answers Yes, the second write's code replaces
        ' idx. If that code is 5, both messages below appear.
        If idx = 4 Then
          x_result = MsgBox(.capt(6198), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, .capt(6199))
          If x_result = MsgBoxResult.Yes Then
            idx = obj_Laufrad1.sql_write_Typen(tmpds, Trim(AppState.ActiveFan.Vorgabe.ID), True, AppState.PathSettings)
            If idx <> 0 Then
              MsgBox(.capt(6200) & ": " & idx.ToString, MsgBoxStyle.Information, .capt(6200))
            End If
          End If
        End If
        If idx = 5 Then
          Dim ar As MsgBoxResult = MsgBox(.capt(6200), MsgBoxStyle.Information, .capt(6201))
        End If
      End With
      Me.Cursor = Cursors.Default
    End If
  End Sub

  Private Sub Form_aufbereiten()
    ' Captions come from Settings.capt entries 6190 to 6195. Form load calls this before filling
    ' the lists.
    With AppState.Settings
      Me.Text = .capt(6190)
      Label1.Text = .capt(6191)
      FirstListLabel.Text = .capt(6192)
      SecondListLabel.Text = .capt(6193)
      CheckBox1.Text = .capt(6194)
      Button1.Text = .capt(6195)
    End With
  End Sub
End Class
End Namespace
