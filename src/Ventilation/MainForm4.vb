' When this form closes, the handler hands the form instance itself to SingletonHolder135.Invoke.
Namespace Ventilation
Partial Class MainForm4
    Inherits System.Windows.Forms.Form

    Private Overloads Sub OnFormClosed(sender As Object, unused As System.Windows.Forms.FormClosedEventArgs)
        SingletonHolder135.Invoke(Me)
    End Sub
End Class
End Namespace
