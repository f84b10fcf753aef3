' Filters typed characters for text boxes on the form. FilterNumericKeyPress reads a code from the
' sender text box through SelfHolder135 and ControlAccessor, then checks the event value from
' InstanceHolder022 against bounds that PayloadReader reads at fixed offsets. When the value falls
' outside them, it passes a flag to InstanceHolder023. UpdateInputState passes a flag to Hub for a
' member of the form. Both handlers cast the sender to TextBox, so the cast fails unless they are
' attached to text boxes.
Imports TELSANIX.clsDT.clsds_4elund_4elundbalk.dtb_fehlermeldungenDataTable
Imports TELSANIX.clsDT.clsds_lastdatei
Imports Ventilation


Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

    Private Sub FilterNumericKeyPress(ByVal sender As Object, ByVal ereignis As System.Windows.Forms.KeyPressEventArgs)

        Dim TastaturCode As Integer
        Dim ctxt As TextBox = CType(sender, TextBox)

        TastaturCode = SelfHolder135.Invoke(ControlAccessor.Invoke(ctxt))

        ' When the event value matches this one stored value, the method returns before any range
        ' check runs.
        If InstanceHolder022.Invoke(ereignis) = PayloadReader.ReadInt32(51180) Then Return

        If TastaturCode = PayloadReader.ReadInt32(51184) Or TastaturCode = PayloadReader.ReadInt32(51188) Then
            If InstanceHolder022.Invoke(ereignis) < PayloadReader.ReadInt32(51192) Or InstanceHolder022.Invoke(ereignis) > PayloadReader.ReadInt32(51196) Or InstanceHolder022.Invoke(ereignis) = PayloadReader.ReadInt32(51200) Then
                InstanceHolder023.Invoke(ereignis, PayloadReader.ReadInt32(51204) <> 0)
            End If
        ElseIf TastaturCode = PayloadReader.ReadInt32(51208) Or TastaturCode = PayloadReader.ReadInt32(51212) Then
            If InstanceHolder022.Invoke(ereignis) < PayloadReader.ReadInt32(51216) Or InstanceHolder022.Invoke(ereignis) > PayloadReader.ReadInt32(51220) Then
                InstanceHolder023.Invoke(ereignis, PayloadReader.ReadInt32(51224) <> 0)
            End If
        Else
            ' A text box whose code matches neither pair falls into this branch, which rejects
            ' values outside one range and two single values.
            If InstanceHolder022.Invoke(ereignis) < PayloadReader.ReadInt32(51228) Or InstanceHolder022.Invoke(ereignis) > PayloadReader.ReadInt32(51232) Or InstanceHolder022.Invoke(ereignis) = PayloadReader.ReadInt32(51236) Or InstanceHolder022.Invoke(ereignis) = PayloadReader.ReadInt32(51240) Then
                InstanceHolder023.Invoke(ereignis, PayloadReader.ReadInt32(51244) <> 0)
            End If
        End If
    End Sub

    Private Sub UpdateInputState(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim TastaturCode As Integer
        Dim ctxt As TextBox = CType(sender, TextBox)

        TastaturCode = SelfHolder135.Invoke(ControlAccessor.Invoke(ctxt))
        ' The flag is True only when the integer read at this offset is nonzero.
        Hub.Invoke(ToggleAccessor.Invoke(Me), PayloadReader.ReadInt32(51248) <> 0)
    End Sub

End Class
End Namespace
