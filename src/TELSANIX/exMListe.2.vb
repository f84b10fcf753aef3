Option Strict Off
Option Explicit On

Namespace TELSANIX
Partial Public Class exMListe
    Inherits System.Windows.Forms.UserControl

End Class
End Namespace
