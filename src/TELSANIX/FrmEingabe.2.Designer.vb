Namespace TELSANIX
Partial Class FrmEingabe
    Inherits System.Windows.Forms.Form

End Class
End Namespace
