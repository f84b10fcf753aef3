' Five handlers each check one value on the form. Each first tests whether the value converts to
' Decimal. It then checks the value against a lower and an upper bound read through
' PayloadReader.ReadSingle. Any failure passes the checked element and a TextResources message to
' HandleSlot139. The handlers share no state beyond the form itself, so their order does not
' matter. ApplyDefaultValues sets one flag on two elements and, when the flag is set, also gives
' the second element an integer read through PayloadReader.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Try block builds a Decimal only to learn whether the conversion throws, and the result
    ''' is discarded. On any exception the message is reported and the range checks are skipped.
    ''' </summary>
    Private Sub ValidateSubtotalText(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim parsedValue As New Decimal(InstanceHolder452.Execute(ControlHost.Invoke(Ixora.Invoke(Me))))
        Catch ex As System.Exception
            HandleSlot139.Invoke(Ixora.Invoke(Me), TextResources.GetResource(21722))
            Exit Sub
        End Try
        ' The value is fetched again for each comparison rather than reused from the parse. Both
        ' tests are strict, so a value equal to a bound passes. With bounds of, say, 1 and 10, the
        ' value 10 raises nothing, while 10.5 takes the upper branch.
        If InstanceHolder452.Execute(ControlHost.Invoke(Ixora.Invoke(Me))) < PayloadReader.ReadSingle(38188) Then
            HandleSlot139.Invoke(Ixora.Invoke(Me), TextResources.GetResource(15937))
        ElseIf InstanceHolder452.Execute(ControlHost.Invoke(Ixora.Invoke(Me))) > PayloadReader.ReadSingle(38192) Then
            HandleSlot139.Invoke(Ixora.Invoke(Me), TextResources.GetResource(21731))
        End If
    End Sub

    Private Sub ValidateDiscountText(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim parsedValue As New Decimal(InstanceHolder452.Execute(ControlHost.Invoke(Sentinel0504.Invoke(Me))))
        Catch ex As System.Exception
            ' The same resource id is passed when the value falls below the lower bound, so both
            ' failures show one message.
            HandleSlot139.Invoke(Sentinel0504.Invoke(Me), TextResources.GetResource(16804))
            Exit Sub
        End Try
        If InstanceHolder452.Execute(ControlHost.Invoke(Sentinel0504.Invoke(Me))) < PayloadReader.ReadSingle(38196) Then
            HandleSlot139.Invoke(Sentinel0504.Invoke(Me), TextResources.GetResource(16804))
        ElseIf InstanceHolder452.Execute(ControlHost.Invoke(Sentinel0504.Invoke(Me))) > PayloadReader.ReadSingle(38200) Then
            HandleSlot139.Invoke(Sentinel0504.Invoke(Me), TextResources.GetResource(21742))
        End If
    End Sub

    Private Sub ValidateTaxText(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim parsedValue As New Decimal(InstanceHolder452.Execute(ControlHost.Invoke(InstanceHolder432.Invoke(Me))))
        Catch ex As System.Exception
            HandleSlot139.Invoke(InstanceHolder432.Invoke(Me), TextResources.GetResource(561))
            Exit Sub
        End Try
        If InstanceHolder452.Execute(ControlHost.Invoke(InstanceHolder432.Invoke(Me))) < PayloadReader.ReadSingle(38204) Then
            HandleSlot139.Invoke(InstanceHolder432.Invoke(Me), TextResources.GetResource(16804))
        ElseIf InstanceHolder452.Execute(ControlHost.Invoke(InstanceHolder432.Invoke(Me))) > PayloadReader.ReadSingle(38208) Then
            HandleSlot139.Invoke(InstanceHolder432.Invoke(Me), TextResources.GetResource(10202))
        End If
    End Sub

    ''' <summary>
    ''' This handler passes the same resource ids as ValidateTaxText in all three cases. The two
    ''' differ only in the element checked and the bound offsets.
    ''' </summary>
    Private Sub ValidateTotalText(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim parsedValue As New Decimal(InstanceHolder452.Execute(ControlHost.Invoke(InstanceHolder87.Invoke(Me))))
        Catch ex As System.Exception
            HandleSlot139.Invoke(InstanceHolder87.Invoke(Me), TextResources.GetResource(561))
            Exit Sub
        End Try
        If InstanceHolder452.Execute(ControlHost.Invoke(InstanceHolder87.Invoke(Me))) < PayloadReader.ReadSingle(38212) Then
            HandleSlot139.Invoke(InstanceHolder87.Invoke(Me), TextResources.GetResource(16804))
        ElseIf InstanceHolder452.Execute(ControlHost.Invoke(InstanceHolder87.Invoke(Me))) > PayloadReader.ReadSingle(38216) Then
            HandleSlot139.Invoke(InstanceHolder87.Invoke(Me), TextResources.GetResource(10202))
        End If
    End Sub

    Private Sub ValidateShippingText(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim parsedValue As New Decimal(InstanceHolder452.Execute(ControlHost.Invoke(Sentinel0034.Invoke(Me))))
        Catch ex As System.Exception
            HandleSlot139.Invoke(Sentinel0034.Invoke(Me), TextResources.GetResource(561))
            Exit Sub
        End Try
        If InstanceHolder452.Execute(ControlHost.Invoke(Sentinel0034.Invoke(Me))) < PayloadReader.ReadSingle(38220) Then
            HandleSlot139.Invoke(Sentinel0034.Invoke(Me), TextResources.GetResource(776))
        ElseIf InstanceHolder452.Execute(ControlHost.Invoke(Sentinel0034.Invoke(Me))) > PayloadReader.ReadSingle(38224) Then
            ' The upper-bound case here reuses a resource id that other handlers pass for parse or
            ' below-range failures.
            HandleSlot139.Invoke(Sentinel0034.Invoke(Me), TextResources.GetResource(16804))
        End If
    End Sub

    Private Sub ApplyDefaultValues(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The flag from SentinelHolder030.Invoke(Sentinel113.Invoke(Me)) goes to ControlChecker
        ' for both elements. It is evaluated anew for each use.
        ControlChecker.Invoke(SingletonHolder0792.Invoke(Me), SentinelHolder030.Invoke(Sentinel113.Invoke(Me)))
        ControlChecker.Invoke(Sentinel0424.Invoke(Me), SentinelHolder030.Invoke(Sentinel113.Invoke(Me)))
        ' Only when that flag is true does the second element also receive the Int32 read through
        ' PayloadReader. When the flag is false, this handler leaves that element unchanged.
        If SentinelHolder030.Invoke(Sentinel113.Invoke(Me)) Then InstanceHolder1142.Invoke(Sentinel0424.Invoke(Me), PayloadReader.ReadInt32(38228))
    End Sub

End Class
End Namespace
