' Click handlers of the display form that start an external program and open a document, each
' located by joining the application path from AppState with a resource string; a failed launch
' shows an informational message box, while a failed open is ignored.
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmAnzeige
    Inherits Form

    Private Sub OnLaunchClick(sender As Object, e As EventArgs)

        Try
            Dim PathR         As String
            Dim FileTyp       As String = My.Resources.Resource1.String7

            PathR = IO.Path.Combine(AppState.PathSettings.AppPath, FileTyp)
            ' With Wait set to False, Shell returns at once instead of waiting for the started
            ' program to exit.
            Dim ProcId As Integer = Shell(PathR, AppWinStyle.NormalFocus, False, False)

        Catch ex As Exception
            MsgBox(My.Resources.Resource1.String3, MsgBoxStyle.Information, My.Resources.Resource1.String49)
        End Try


    End Sub


    Private Sub OnOpenFolderClick(sender As Object, e As EventArgs)
        Try
            DocumentViewer.Open(IO.Path.Combine(AppState.PathSettings.AppPath, My.Resources.Resource1.String13))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OnSecondaryClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub OnTertiaryClick(sender As Object, e As EventArgs)

    End Sub

End Class
End Namespace
