Namespace Ventilation
Partial Class ItemListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FormClosed fires after FormClosing, so the cancel and positioning steps have already run
    ''' when the form is disposed here. Once disposed, this instance cannot be shown again.
    ''' </summary>
    Private Sub HandleFormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Dispose()
    End Sub

    Private Sub HandleFormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)

        ' Any exception from cmdAvbryt is discarded so that closing always goes on to the
        ' positioning call below and is never stopped by a failed cancel.
        Try
            ' cmdAvbryt, the cancel routine this close step called, is not in the tree.
        Catch ex As Exception
        End Try

        ' This runs on every close, after the cancel step, whether or not that step threw.
        AppState.ClampFormToScreen(Me, PayloadReader.ReadInt32(37716))

    End Sub

End Class
End Namespace
