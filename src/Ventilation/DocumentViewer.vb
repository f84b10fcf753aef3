Namespace Ventilation
''' <summary>
''' Opens a document (a project's PDF) in the system's viewer. Mono on Linux cannot open a file by
''' itself (Process.Start of a document fails there), so the file then goes to xdg-open: the
''' desktop's opener where there is one, on a bare machine the stand-in stubs/Viewer/xdg-open.
''' </summary>
Friend Module DocumentViewer
    Friend Sub Open(ByVal fileName As String)
        Try
            Process.Start(fileName)
        Catch ex As System.ComponentModel.Win32Exception
            Process.Start("xdg-open", """" & fileName & """")
        End Try
    End Sub
End Module
End Namespace
