Imports System.Data.OleDb
Imports System.Math
Imports PdfSharp
Imports RVent1

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

End Class
End Namespace
