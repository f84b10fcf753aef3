' Holds three event handlers of ItemListForm. They switch two controls on or off according to a
' toggle and a user right, turn a numeric input into a level written to a field, and show a ratio
' of two integer inputs or clear it. All of them reach controls through accessor delegates and
' take every constant from PayloadReader, so the thresholds and flags live in stored data rather
' than in this code.
Namespace Ventilation
Partial Friend Class ItemListForm

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Eaves control's state chooses the branch. When it tests true, the user-right check at 12
    ''' gates the last two flag calls. When it tests false, all five calls run unconditionally with
    ''' their own stored constants.
    ''' </summary>
    Private Sub UpdateRightsCheckboxes(ByVal sender As Object, ByVal e As System.EventArgs)
        If SentinelHolder030.Invoke(Eaves.Invoke(Me)) Then
            Hub.Invoke(Label17Accessor.Invoke(Me), PayloadReader.ReadInt32(43540) <> 0)
            Hub.Invoke(Sentinel0034.Invoke(Me), PayloadReader.ReadInt32(43544) <> 0)
            HandleSlot139.Invoke(Sentinel0034.Invoke(Me), SingletonHolder133.Execute(PayloadReader.ReadInt32(43548)))
            ' The Boolean right is mapped to 1 or 0 so it can be compared with a stored integer.
            If If(AppState.CurrentUserData.UserRechte(PayloadReader.ReadInt32(43552)), 1, 0) = PayloadReader.ReadInt32(43556) Then
                ControlChecker.Invoke(Label17Accessor.Invoke(Me), PayloadReader.ReadInt32(43560) <> 0)
                ControlChecker.Invoke(Sentinel0034.Invoke(Me), PayloadReader.ReadInt32(43564) <> 0)
            End If
        Else
            Hub.Invoke(Label17Accessor.Invoke(Me), PayloadReader.ReadInt32(43568) <> 0)
            Hub.Invoke(Sentinel0034.Invoke(Me), PayloadReader.ReadInt32(43572) <> 0)
            HandleSlot139.Invoke(Sentinel0034.Invoke(Me), SingletonHolder133.Execute(PayloadReader.ReadInt32(43576)))
            ControlChecker.Invoke(Label17Accessor.Invoke(Me), PayloadReader.ReadInt32(43580) <> 0)
            ControlChecker.Invoke(Sentinel0034.Invoke(Me), PayloadReader.ReadInt32(43584) <> 0)
        End If
    End Sub

    Private Sub SaveFrequencyValue(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Plain And evaluates both sides, so both accessor chains run even when the first
        ' comparison fails.
        If InstanceHolder262.Invoke(Sentinel0372.Invoke(SingletonHolder0952.Invoke(Me))) > PayloadReader.ReadInt32(43588) And SentinelHolder030.Invoke(Sentinel152.Invoke(Me)) Then
            Try
                ' A stored value is written before the calculation. The catch at 47 writes a
                ' different stored value if any step throws, for example when the input cannot be
                ' converted to Decimal.
                InstanceHolder1142.Invoke(SingletonHolder0952.Invoke(Me), PayloadReader.ReadInt32(43592))
                Dim level As Integer
                Dim value As Decimal = New Decimal(InstanceHolder452.Execute(ControlHost.Invoke(Ixora.Invoke(Me))))
                ' When the operating point at MaxPointIndex has the stored frequency, the value is
                ' rescaled by two stored constants before the threshold tests.
                If AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.Freq = PayloadReader.ReadInt32(43596) Then value = Sentinel0454.Execute(DecimalArithmetic.Execute(value, New Decimal(CLng(PayloadReader.ReadInt32(43600)))), New Decimal(CLng(PayloadReader.ReadInt32(43604))))
                ' The branches are tested in order and the first comparison that passes sets the
                ' level; later thresholds are not checked. If none passes, the Else level applies.
                If DecimalComparer.Execute(value, New Decimal(CLng(PayloadReader.ReadInt32(43608)))) > PayloadReader.ReadInt32(43612) Then
                    level = PayloadReader.ReadInt32(43616)
                ElseIf DecimalComparer.Execute(value, New Decimal(CLng(PayloadReader.ReadInt32(43620)))) > PayloadReader.ReadInt32(43624) Then
                    level = PayloadReader.ReadInt32(43628)
                ElseIf DecimalComparer.Execute(value, New Decimal(CLng(PayloadReader.ReadInt32(43632)))) > PayloadReader.ReadInt32(43636) Then
                    level = PayloadReader.ReadInt32(43640)
                ElseIf DecimalComparer.Execute(value, New Decimal(CLng(PayloadReader.ReadInt32(43644)))) > PayloadReader.ReadInt32(43648) Then
                    level = PayloadReader.ReadInt32(43652)
                ElseIf DecimalComparer.Execute(value, New Decimal(CLng(PayloadReader.ReadInt32(43656)))) > PayloadReader.ReadInt32(43660) Then
                    level = PayloadReader.ReadInt32(43664)
                Else
                    level = PayloadReader.ReadInt32(43668)
                End If
                InstanceHolder50.Invoke(SingletonHolder0952.Invoke(Me), TextFormatter.Execute(SingletonHolder133.Execute(level)))
            Catch ex As System.Exception
                InstanceHolder1142.Invoke(SingletonHolder0952.Invoke(Me), PayloadReader.ReadInt32(43672))
            End Try
        End If
    End Sub

    Private Sub CalculateRatio(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Masking with &HFFFFFFFF keeps only the low 32 bits as a non-negative Long, so CUInt
        ' never overflows, even for a negative Integer.
        If InstanceHolder262.Invoke(Sentinel0372.Invoke(SingletonHolder0952.Invoke(Me))) > PayloadReader.ReadInt32(43676) And CUInt(SingletonHolder0102.Execute(ControlTextReader.Invoke(SingletonHolder0952.Invoke(Me)), "", PayloadReader.ReadInt32(43680) <> 0) And &HFFFFFFFFL) > CUInt(PayloadReader.ReadInt32(43684) And &HFFFFFFFFL) Then
            Dim akzValue As Integer = Sentinel0802.Execute(ControlTextReader.Invoke(SingletonHolder0952.Invoke(Me)))
            Dim inputValue As Integer = Sentinel0802.Execute(ControlHost.Invoke(FlowInputRef.Invoke(Me)))
            If SentinelHolder030.Invoke(Sentinel152.Invoke(Me)) Then
                ControlChecker.Invoke(Ixora.Invoke(Me), PayloadReader.ReadInt32(43688) <> 0)
                ' The product is converted to Double before dividing, so an akzValue of zero
                ' yields infinity or NaN rather than an exception.
                HandleSlot139.Invoke(Ixora.Invoke(Me), NumberFormatter.Execute(CDbl(inputValue * PayloadReader.ReadInt32(43692)) / CDbl(akzValue) * PayloadReader.ReadDouble(43696)))
            Else
                ControlChecker.Invoke(Ixora.Invoke(Me), PayloadReader.ReadInt32(43704) <> 0)
                ' The field is disabled and cleared when the toggle is off, so no stale ratio
                ' remains shown.
                HandleSlot139.Invoke(Ixora.Invoke(Me), "")
            End If
        End If
    End Sub

End Class
End Namespace
