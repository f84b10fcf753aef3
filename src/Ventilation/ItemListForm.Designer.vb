Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer
    Friend WithEvents _list As New TELSANIX.exMListe()
    Friend WithEvents _calculator As New RadialVentPanel()

#Region "Fermeture"
    Friend IsAdminMode As Boolean = PayloadReader.ReadInt32(43708) <> 0
#End Region

#Region "constructeur dispose"
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not _components Is Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

End Class
End Namespace
