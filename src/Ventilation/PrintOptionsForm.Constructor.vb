' Builds the print options form through InitializeComponent and frees its component container on
' explicit disposal, before the base form cleans up.
Namespace Ventilation
Partial Friend Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private _characteristicEditor As RadialVentPanel = New RadialVentPanel
    Friend Akz3Text As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A finalizer call passes False, so the components are released only on explicit disposal.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
