' Two handlers on the project list form, both working from the first selected grid row and the two
' text boxes. The save handler checks that the row's owner is the current user, asks for
' confirmation, saves the project under the two text box values, then refreshes the search. The
' PDF handler builds a file path from the PDF folder, the first text box, optionally the second,
' and a prefix cut from the row's third cell, and opens that file only if it exists.
Namespace Ventilation
    Partial Class ProjectListForm
        Inherits Form

        Private Sub CheckUserAccess(sender As Object, e As EventArgs)
            ' Nothing happens unless a row is selected and both text boxes are non-empty; `And`
            ' evaluates all three conditions rather than short-circuiting.
            If _projectGrid.SelectedRows.Count > 0 And _firstTextBox.Text <> "" And _secondTextBox.Text <> "" Then
                ' The owner in column 3 is trimmed, then must match the user name exactly,
                ' including case.
                If _projectGrid.SelectedRows(0).Cells(3).Value.ToString.Trim = AppState.CurrentUserData.Benutzername Then
                    ' When the preview is active and the first row of the fan data table already
                    ' holds the same two keys, the user is only informed and no save takes place.
                    If AppState.ShowPreview And AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(0)(TextResources.GetResource(6562)) = _firstTextBox.Text And AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(0)(TextResources.GetResource(6589)) = _secondTextBox.Text Then
                        MsgBox(AppState.TranslateText(TextResources.GetResource(26302)), MsgBoxStyle.Information, AppState.TranslateText(TextResources.GetResource(11016)))
                    Else
                        Dim result As Integer
                        If MsgBox(AppState.TranslateText(TextResources.GetResource(26417)) & TextResources.GetResource(6188) & _firstTextBox.Text & TextResources.GetResource(3343) & _secondTextBox.Text & TextResources.GetResource(6188) & AppState.TranslateText(TextResources.GetResource(26462)), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, AppState.TranslateText(TextResources.GetResource(11016))) = MsgBoxResult.Yes Then
                            ' Only a converted result of exactly 1 counts as success; any other
                            ' value shows the error message.
                            result = CInt(AppState.ProjectDataService.SaveProject(_firstTextBox.Text, _secondTextBox.Text, AppState.PathSettings))
                            If result = 1 Then
                                ' The search is re-run before the success message, so the grid
                                ' already shows the saved project.
                                HandleSearchClick(sender, e)
                                MsgBox(AppState.TranslateText(TextResources.GetResource(26497)) & TextResources.GetResource(6188) & _firstTextBox.Text & TextResources.GetResource(3343) & _secondTextBox.Text & TextResources.GetResource(6188) & AppState.TranslateText(TextResources.GetResource(26520)), MsgBoxStyle.Information, AppState.TranslateText(TextResources.GetResource(11345)))
                            Else
                                MsgBox(AppState.TranslateText(TextResources.GetResource(26547)), MsgBoxStyle.Critical, AppState.TranslateText(TextResources.GetResource(6680)))
                            End If
                        End If
                    End If
                Else
                    ' This branch is reached when the trimmed owner does not match the current
                    ' user.
                    MsgBox(AppState.TranslateText(TextResources.GetResource(26610)), MsgBoxStyle.Exclamation, AppState.TranslateText(TextResources.GetResource(11016)))
                End If
            End If
        End Sub

        Private Sub ExportToPdf(sender As Object, e As EventArgs)
            Dim prefix As String
            Try
                ' With no selected row this throws, and the empty Catch below ends the handler
                ' silently.
                Dim cellText As String = _projectGrid.SelectedRows(0).Cells(2).Value.ToString.Trim
                Dim i As Integer
                Dim fileName As String
                ' The prefix collects the cell's characters up to, but not including, the first
                ' separator character; for example, "AB", separator, "X" gives "AB", and text
                ' without the separator is taken whole.
                For i = 1 To Len(cellText)
                    If Mid(cellText, i, 1) = TextResources.GetResource(10752) Then
                        Exit For
                    End If
                    prefix = prefix & Mid(cellText, i, 1)
                Next
                ' In offer mode the second text box is left out of the file name.
                If _angebotChecked Then
                    ' The subfolder is the first four characters of the first text box;
                    ' `Strings.Left` returns the whole text if it is shorter.
                    fileName = AppState.PathSettings.PdfPath & Strings.Left(_firstTextBox.Text, 4) & TextResources.GetResource(26293) & _firstTextBox.Text & TextResources.GetResource(3343) & prefix
                Else
                    fileName = AppState.PathSettings.PdfPath & Strings.Left(_firstTextBox.Text, 4) & TextResources.GetResource(26293) & _firstTextBox.Text & TextResources.GetResource(3343) & _secondTextBox.Text & TextResources.GetResource(3343) & prefix
                End If
                ' The extension is appended for both the check and the open, so a missing file
                ' does nothing.
                If IO.File.Exists(fileName & TextResources.GetResource(10699)) Then DocumentViewer.Open(fileName & TextResources.GetResource(10699))
            Catch ex As Exception
            End Try
        End Sub

    End Class
End Namespace
