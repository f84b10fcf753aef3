Namespace Ventilation
Partial Friend Class ItemListForm2
    Private mode As Integer

    Private Sub ItemListForm2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Re-enables the main window that PopulateList disabled.
        Form1.Enabled = True
        Me.Dispose()
    End Sub

    Private Sub ItemListForm2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub List1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.DoubleClick
        If mode = 1 Then
            Form1.TextBox1.AppendText(List1.Text)
        ElseIf mode = 2 Then
            Form1.TextBox2.AppendText(List1.Text)
        End If
        Me.Close()
    End Sub

    Friend Sub PopulateList(ByVal Layout As Integer)
        mode = Layout
        ' Indices 0 to 84 give 85 slots, and slot 0 passes the field's current text to FillValues.
        Dim keys(84) As String
        If mode = 1 Then
            keys(0) = Form1.TextBox1.Text
            AppState.OutputService.FillValues(keys, AppState.ControlDataSet.Tables(""))
        ElseIf mode = 2 Then
            keys(0) = Form1.TextBox2.Text
            AppState.OutputService.FillValues(keys, AppState.ControlDataSet.Tables(""))
        End If

        For i = 0 To UBound(keys)
            List1.Items.Add(keys(i))
        Next
        Me.Show()
        Me.Left = Form1.Left + 5
        ' Bottom edge sits 5 px above Form1's bottom, e.g. Top 100, Height 700, list height 605
        ' gives Top 190.
        Me.Top = Form1.Top + Form1.Height - Me.Height - 5
        Form1.Enabled = False
    End Sub
End Class
End Namespace
