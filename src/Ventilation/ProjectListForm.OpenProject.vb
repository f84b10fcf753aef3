' Lists saved projects in a grid and loads or locates the output of the one the user picks,
' working through the shared AppState. Selecting a row copies its first two cells into the two
' text boxes. The PDF and mail buttons are enabled only when a matching file already exists on
' disk. The load handler passes those same text boxes as keys to ProjektLaden. If the load fails,
' it restores the data set, fan object and preview flag captured before loading.
Option Strict Off
Option Explicit On
Imports System.IO

Namespace Ventilation
Partial Friend Class ProjectListForm
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears both keys and disables the PDF and mail buttons, so nothing can be exported or loaded
    ''' by key until a row is picked again.
    ''' </summary>
    Private Sub SetupDataGrid()
        _firstTextBox.Text = ""
        _secondTextBox.Text = ""
        _createPdfButton.Enabled = False
        _mailButton.Enabled = False
        Dim i As Integer
        With _projectGrid
            .DataSource = _projectTable
            .CurrentCell = Nothing
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            Try
                ' Headers are translated only when the table has rows, and grid column i is
                ' assumed to match table column i.
                If _projectTable.Rows.Count > 0 Then
                    For i = 0 To .Columns.Count - 1
                        .Columns(i).HeaderText = AppState.TranslateText(_projectTable.Columns(i).ColumnName)
                    Next
                    ' Column 2 holds the project date, which ExportSelectedPdf also reads by the
                    ' same index.
                    .Columns(2).ValueType = GetType(DateTime)
                    .AutoResizeColumns()
                End If
                ' Deselects every row so the grid opens with no project chosen.
                For Each row As DataGridViewRow In .Rows
                    row.Selected = False
                Next
            Catch ex As Exception
                ' Any failure while formatting the grid is shown to the user instead of escaping
                ' the method.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, AppState.TranslateText(TextResources.GetResource(6680)))
            End Try
        End With
    End Sub

    Private Sub HandleProjectLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' DataSet.Copy snapshots structure and data; the fan and preview flag are only captured as
        ' values or references for rollback.
        Dim dsBackup As DataSet = AppState.FanDataSet.Copy()
        Dim fanBackup As RVent2.obj_ProjektVentilator = AppState.ProjectFan
        Dim previewBackup As Boolean = AppState.ShowPreview
        Dim ado As RVent2.RVent2ClsProjektADO = AppState.ProjectDataService
        Dim tbl As DataTable = AppState.FanDataSet.Tables(TextResources.GetResource(6545))
        ' The Boolean from ProjektLaden becomes the preview flag; when it is False the method ends
        ' here without restoring anything.
        AppState.ShowPreview = ado.ProjektLaden(tbl, _firstTextBox.Text, _secondTextBox.Text, AppState.PathSettings)
        If AppState.ShowPreview Then
            AppState.ProjectFan = Nothing
            AppState.ProjectService.VentilatorLaden(AppState.FanDataSet, AppState.ProjectFan, AppState.PathSettings, AppState.Settings.Einheiten, False)
            ' Empty fan data is handled like a failed ApplyOperatingPoints: the same message and
            ' rollback follow.
            If String.IsNullOrEmpty(AppState.ProjectFan.Sonstiges.StrDaten) = False Then
                If ProjectOperations.ApplyOperatingPoints() Then
                    AppState.IsCalculated = True
                    AppState.AllowEdit = True
                    AppState.IsFirstRun = False
                    ' Only a fully successful load marks the project calculated and editable and
                    ' closes the list.
                    Me.Close()
                Else
                    MsgBox(AppState.TranslateText(TextResources.GetResource(26230)), MsgBoxStyle.Exclamation, AppState.TranslateText(TextResources.GetResource(11016)))
                    ' A fresh copy is assigned, so later edits never touch the snapshot.
                    AppState.FanDataSet = dsBackup.Copy()
                    AppState.ProjectFan = fanBackup
                    ' Operating points are reapplied only when preview was on before and the
                    ' restored fan has data; otherwise preview is switched off.
                    If previewBackup Then
                        If String.IsNullOrEmpty(AppState.ProjectFan.Sonstiges.StrDaten) = False Then
                            ProjectOperations.ApplyOperatingPoints()
                        Else
                            AppState.ShowPreview = False
                        End If
                    Else
                        AppState.ShowPreview = False
                    End If
                End If
            Else
                MsgBox(AppState.TranslateText(TextResources.GetResource(26230)), MsgBoxStyle.Exclamation, AppState.TranslateText(TextResources.GetResource(11016)))
                AppState.FanDataSet = dsBackup.Copy()
                AppState.ProjectFan = fanBackup
                If previewBackup Then
                    If String.IsNullOrEmpty(AppState.ProjectFan.Sonstiges.StrDaten) = False Then
                        ProjectOperations.ApplyOperatingPoints()
                    Else
                        AppState.ShowPreview = False
                    End If
                Else
                    AppState.ShowPreview = False
                End If
            End If
        End If
    End Sub

    Private Sub ExportSelectedPdf(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim datum As String = Nothing
        If _projectGrid.SelectedRows.Count > 0 Then
            Try
                ' Only the first selected row is used.
                Dim wert As String = CStr(_projectGrid.SelectedRows(0).Cells(2).Value)
                Dim i As Integer
                Dim pfad As String
                ' Keeps the characters of the date cell before the first separator character, or
                ' the whole text if there is none.
                For i = 1 To Len(wert)
                    If Mid(wert, i, 1) = TextResources.GetResource(10752) Then
                        Exit For
                    End If
                    datum = datum & Mid(wert, i, 1)
                Next
                _firstTextBox.Text = CStr(_projectGrid.SelectedRows(0).Cells(0).Value)
                _secondTextBox.Text = CStr(_projectGrid.SelectedRows(0).Cells(1).Value)
                ' When _angebotChecked is set, the second key is left out of the path. Otherwise
                ' the path is PdfPath, the first four characters of the first key, the first key,
                ' the second key, then the date. For example, key "12345678" gives the folder part
                ' "1234".
                If _angebotChecked Then
                    pfad = AppState.PathSettings.PdfPath & Strings.Left(_firstTextBox.Text, 4) & TextResources.GetResource(26293) & _firstTextBox.Text & TextResources.GetResource(3343) & datum
                Else
                    pfad = AppState.PathSettings.PdfPath & Strings.Left(_firstTextBox.Text, 4) & TextResources.GetResource(26293) & _firstTextBox.Text & TextResources.GetResource(3343) & _secondTextBox.Text & TextResources.GetResource(3343) & datum
                End If
                ' The file name ending is appended only for this existence check.
                If File.Exists(pfad & TextResources.GetResource(10699)) Then
                    _createPdfButton.Enabled = True
                    _mailButton.Enabled = True
                Else
                    _createPdfButton.Enabled = False
                    _mailButton.Enabled = False
                End If
            Catch ex As Exception
                ' Any error reading the row resets the keys and buttons to the same state
                ' SetupDataGrid leaves.
                _firstTextBox.Text = ""
                _secondTextBox.Text = ""
                _createPdfButton.Enabled = False
                _mailButton.Enabled = False
            End Try
        End If
    End Sub

End Class
End Namespace
