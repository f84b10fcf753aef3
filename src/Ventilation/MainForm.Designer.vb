Imports System.Runtime.CompilerServices

Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form over-
    <DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            Dim hasComponents As Boolean
            If disposing Then
                hasComponents = components IsNot Nothing
            Else
                hasComponents = (PayloadReader.ReadInt32(56068) And &HFF) <> 0
            End If
            If hasComponents Then
                Sentinel018.Apply(components)
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'bevezetõbe Windows Form-tervezõvel szükséges
    Private components As System.ComponentModel.IContainer

    'MEGJEGYZÉS: a következõ eljárás nyomtatási forma-tervezõ számára szükséges
    'Módosítás itt Windows Form-tervezõ segítségével történhet.  
    'Ne módosítsa a kódszerkesztõben.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Summit.Invoke(Me)
        SentinelHolder099.Invoke(Me, New System.Drawing.SizeF(PayloadReader.ReadSingle(56072), PayloadReader.ReadSingle(56076)))
        InstanceHolder0112.Invoke(Me, CType(PayloadReader.ReadInt32(56080), System.Windows.Forms.AutoScaleMode))
        SingletonHolder0772.Invoke(Me, New System.Drawing.Size(PayloadReader.ReadInt32(56084), PayloadReader.ReadInt32(56088)))
        DualHolder02.Invoke(Me, TextResources.GetResource(22287))
        LumenToken.SetFormText(Me, TextResources.GetResource(7679))
        Anemone.Invoke(Me, PayloadReader.ReadInt32(56092) <> 0)

    End Sub

End Class
End Namespace
