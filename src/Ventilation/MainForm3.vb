' Edits the rotational-speed list stored for the active fan's current operating point. On load,
' the list box shows the stored speeds, or five defaults if none exist or only one is recorded.
' Enter adds a typed positive number and a double-click removes an entry. Closing writes the list
' back as the stored array and count.
Namespace Ventilation
Partial Friend Class MainForm3

    Private Sub MainForm3_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim i As Integer
        With AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Kennlinienwerte.KennlinienwerteNReihe
            ' If every entry was removed, nDrehz is 0 and N becomes an empty array.
            .nDrehz = CInt(ListBox1.Items.Count)
            ' ReDim without Preserve discards the old values: N holds the listed speeds.
            ReDim .N(.nDrehz - 1)
            For i = 0 To .nDrehz - 1
                ' Loaded entries are Singles and typed ones are strings; CSng converts both.
                .N(i) = CSng(ListBox1.Items(i))
            Next
            Me.Dispose()
        End With
    End Sub

    Private Sub MainForm3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        caption()
        '
        ListBox1.Enabled = True
        '
        Dim i As Integer
        With AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Kennlinienwerte.KennlinienwerteNReihe
            If .N Is Nothing OrElse .nDrehz = 1 Then
                ReDim .N(4)
                ' With Daten.N = 1500 the defaults are 750, 750, 1000, 1250 and 1875.
                .N(1) = CSng(Math.Round(CDec(AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Daten.N / 2), 0))
                .N(0) = CSng(Math.Round(CDec(AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Daten.N / 2), 0))
                .N(2) = CSng(Math.Round(CDec(AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Daten.N / 1.5), 0))
                .N(3) = CSng(Math.Round(CDec(AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Daten.N / 1.2), 0))
                .N(4) = CSng(Math.Round(CDec(AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Daten.N / 0.8), 0))
            End If
            ListBox1.Items.Clear()
            ' Every stored speed is listed.
            For i = 0 To UBound(.N)
                ListBox1.Items.Add(.N(i))
            Next
        End With
    End Sub

    Private Sub caption()
        With AppState.Settings
            Me.Text = .capt(93)
            Button1.Text = .capt(94)
        End With
    End Sub

    Private Sub ListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick
        ListBox1.Items.Remove(ListBox1.SelectedItem)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Backspace passes through so the user can correct the text.
        If e.KeyChar = ChrW(8) Then Exit Sub
        If e.KeyChar = ChrW(13) AndAlso IsNumeric(TextBox1.Text) AndAlso CDbl(TextBox1.Text) > 0 Then
            ListBox1.Items.Add(TextBox1.Text)
            TextBox1.Text = ""
        End If
        ' Every non-digit key, Enter included, is swallowed after the add check, so typed entries
        ' are whole numbers.
        If e.KeyChar < "0"c Or e.KeyChar > "9"c Or e.KeyChar = "."c Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing raises FormClosed, which saves the list.
        Me.Close()
    End Sub

End Class
End Namespace
