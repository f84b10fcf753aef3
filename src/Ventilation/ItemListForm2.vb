' Lets the user pick a value from a list and append it to one of two text boxes on ItemListForm.
' PopulateList must be called first: it records the target box, fills the list through FillValues
' with that box's text as the first key, shows this form near the bottom-left of the design form
' and disables it. Double-clicking appends the selection and closes; closing re-enables the design
' form.
Namespace Ventilation
Partial Friend Class ItemListForm2
    ''' <summary>
    ''' Set by PopulateList: 1 targets TextBox1, 2 targets TextBox2, and any other value makes a
    ''' double-click only close the form.
    ''' </summary>
    Private mode As Integer

    Private Sub ItemListForm2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Re-enables the design form that PopulateList disabled.
        My.Forms.ItemListForm.Enabled = True
        Me.Dispose()
    End Sub

    Private Sub ItemListForm2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub List1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.DoubleClick
        If mode = 1 Then
            ' Appends after any existing text rather than replacing it.
            My.Forms.ItemListForm.TextBox1.AppendText(List1.Text)
        ElseIf mode = 2 Then
            My.Forms.ItemListForm.TextBox2.AppendText(List1.Text)
        End If
        Me.Close()
    End Sub

    Friend Sub PopulateList(ByVal Layout As Integer)
        mode = Layout
        ' Holds 85 entries (0 to 84), and every one of them, filled or not, is added to List1
        ' below.
        Dim keys(84) As String
        If mode = 1 Then
            keys(0) = My.Forms.ItemListForm.TextBox1.Text
            AppState.OutputService.FillValues(keys, AppState.ControlDataSet.Tables(""))
        ElseIf mode = 2 Then
            keys(0) = My.Forms.ItemListForm.TextBox2.Text
            AppState.OutputService.FillValues(keys, AppState.ControlDataSet.Tables(""))
        End If

        For i = 0 To UBound(keys)
            List1.Items.Add(keys(i))
        Next
        Me.Show()
        Me.Left = My.Forms.ItemListForm.Left + 5
        ' Bottom edge sits 5 px above the design form's bottom, e.g. Top 100, Height 700, list
        ' height 605 gives Top 190.
        Me.Top = My.Forms.ItemListForm.Top + My.Forms.ItemListForm.Height - Me.Height - 5
        My.Forms.ItemListForm.Enabled = False
    End Sub
End Class
End Namespace
