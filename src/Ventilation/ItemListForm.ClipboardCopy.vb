' Lays out and drives a form built around a data grid. On load, the grid's panel takes the place
' of a second panel, which is then hidden. A checkbox enables or disables the selection controls.
' A right-click opens the clicked control's context menu. The copy handler puts the selected grid
' cells on the clipboard as text.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        LabelResultat.Visible = False
        LabelResultat.Width = 0
        ' The panel moves to the hidden panel's position and stretches to the right edge of the
        ' client area. The grid is placed at the panel's left offset.
        With PanelCmbB4
            DataGridView1.Visible = True
            DataGridView1.Top = 0
            .Left = PanelCmbB4sui.Left
            DataGridView1.Left = .Left
            .Top = PanelCmbB4sui.Top
            .Width = ClientSize.Width - .Left
            .BorderStyle = BorderStyle.FixedSingle
        End With
        PanelCmbB4sui.Visible = False
    End Sub
    Private Sub UpdateLayout(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The combo box and this button can be used only while CheckBox12 is checked.
        ComboBox1.Enabled = CheckBox12.Checked
        ButtonScreenPr.Enabled = CheckBox12.Checked
    End Sub
    Private Sub OpenHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Forms.ImpellerVariantsForm.Show()
    End Sub
    Private Sub HandleNoOp(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub InitializeSettings()
        ' The array has 45 entries, indexes 0 to 44, and all of them are set to True before being
        ' passed to ApplyControlStates.
        Dim b(44) As Boolean
        ' LectureDonnees, a data-reading routine of another product, is not in the tree.
        For i = 0 To 39 : b(i) = True : Next
        b(40) = True
        b(41) = True
        b(42) = True
        b(43) = True
        b(44) = True
        ApplyControlStates(b)
        ConsoleMaterials.ConfigureGrid()
        ConsoleMaterials.select_courbes()
        ' R0101.GAPAGE1.calcul_debit_de_fuite, a leak-flow routine of another product, is not in the tree.
    End Sub
    Private Sub HandleMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim g As Control = CType(sender, Control)
        If e.Button = MouseButtons.Right Then
            ' The menu opens at the click point, in the control's own coordinates. The control
            ' must have a ContextMenuStrip assigned.
            g.ContextMenuStrip.Show(g, New Point(e.X, e.Y))
        End If
    End Sub
    Private Sub CopySelectionToClipboard(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g As DataGridView
        g = DataGridView1
        ' The grid is editable only for the duration of the copy and is returned to read-only at
        ' the end.
        g.ReadOnly = False
        g.BeginEdit(True)
        ' The copy runs only when at least one cell is selected. If the clipboard raises an
        ' ExternalException, it is ignored and nothing is copied.
        If DataGridView1.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                g.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
                Clipboard.SetDataObject(DataGridView1.GetClipboardContent())
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
        End If
        g.EndEdit()
        g.ReadOnly = True
        g = Nothing
    End Sub
    Private Sub HandleRefresh(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadSelection(ComboBox1.Text)
    End Sub
    Friend Sub DrawContent()
        Dim g As Graphics
        ' This only clears the _calculator control's surface to its background color.
        g = _calculator.CreateGraphics()
        g.Clear(_calculator.BackColor)
    End Sub

End Class
End Namespace
