' Closing handlers for the form. Before it closes, it passes the form to
' AppState.ClampFormToScreen, applies screen options from a flag and may call
' AppState.SaveUserData. After it closes, AppState.ShutdownApplication runs. Each choice rests on
' integers that PayloadReader reads at fixed offsets.
Option Strict Off
Option Explicit On
#Region "Imports"

Imports Ventilation
Imports System.Windows.Forms

#End Region
Namespace TELSANIX
Partial Public Class FrmAnzeige
    Inherits System.Windows.Forms.Form

    Friend WithEvents M_Help As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents M_About As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuTypenvergleich As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel

    Private Sub OnFormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs)
        AppState.ShutdownApplication()
    End Sub

    Private Sub OnFormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs)
        AppState.ClampFormToScreen(Me, PayloadReader.ReadInt32(8408))

        ' Any nonzero value counts as true, and this one flag drives both ApplyScreenOptions and
        ' the save check.
        Dim nCancel As Boolean = PayloadReader.ReadInt32(8412) <> 0
        ApplyScreenOptions(nCancel)
        ' The flag becomes 1 or 0 and must equal the integer at 8416 exactly, so a value of 2
        ' there never saves.
        If If(nCancel, 1, 0) = PayloadReader.ReadInt32(8416) Then
            AppState.SaveUserData()
        End If

    End Sub

End Class
End Namespace
