' Builds the Boolean array Rho with one slot per candidate entry and fills it from the states of
' up to seven form controls. It reads a scaled, converted density of the first marked operating
' point of AppState.ActiveFan and compares each later marked point against it. The result,
' gefunden, then sets the states of two paired controls and of a third control that follows the
' first. Every bound, step, slot and flag comes from PayloadReader at fixed offsets, so their
' values cannot be read from this code.
Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    Private Sub RefreshLayout()

        Dim gefunden As Boolean
        Dim index As Integer
        Dim Rho() As Boolean
        Dim diff As Long
        ' Rho's length is one less than the value read, which matches VB's inclusive upper bound
        ' for ReDim. Any index used below must fall inside that range.
        ReDim Rho(PayloadReader.ReadInt32(19180) - 1)

        gefunden = PayloadReader.ReadInt32(19184) <> 0

        ' Which branch runs decides the starting index that all three loops below use. Only the
        ' first branch also presets one slot of Rho.
        If SentinelHolder030.Invoke(ControlFlags.Invoke(Me)) Then
            index = PayloadReader.ReadInt32(19188)
            Rho(PayloadReader.ReadInt32(19192)) = PayloadReader.ReadInt32(19196) <> 0
        Else
            index = PayloadReader.ReadInt32(19200)
        End If

        ' The loops run only when the states of three controls all equal their expected values.
        ' Otherwise Rho keeps only what was set above, and gefunden keeps its starting value.
        If If(SentinelHolder030.Invoke(Flint.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(19204) And If(SentinelHolder030.Invoke(SelfHolder002.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(19208) And If(SentinelHolder030.Invoke(Dusk.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(19212) Then
            ' Each pass can set at most those slots whose trigger value equals the current i. A
            ' given control fills its slot only if its trigger lies within the loop's range.
            For i = index To PayloadReader.ReadInt32(19276) Step PayloadReader.ReadInt32(19272)
                If i = PayloadReader.ReadInt32(19216) Then Rho(PayloadReader.ReadInt32(19220)) = SentinelHolder030.Invoke(HandleSlot105.Invoke(Me))
                If i = PayloadReader.ReadInt32(19224) Then Rho(PayloadReader.ReadInt32(19228)) = SentinelHolder030.Invoke(MapleLantern.Invoke(Me))
                If i = PayloadReader.ReadInt32(19232) Then Rho(PayloadReader.ReadInt32(19236)) = SentinelHolder030.Invoke(Sentinel0343.Invoke(Me))
                If i = PayloadReader.ReadInt32(19240) Then Rho(PayloadReader.ReadInt32(19244)) = SentinelHolder030.Invoke(SingletonHolder0332.Invoke(Me))
                If i = PayloadReader.ReadInt32(19248) Then Rho(PayloadReader.ReadInt32(19252)) = SentinelHolder030.Invoke(Thyme.Invoke(Me))
                If i = PayloadReader.ReadInt32(19256) Then Rho(PayloadReader.ReadInt32(19260)) = SentinelHolder030.Invoke(Sentinel0794.Invoke(Me))
                If i = PayloadReader.ReadInt32(19264) Then Rho(PayloadReader.ReadInt32(19268)) = SentinelHolder030.Invoke(FormPartSeven.Invoke(Me))
            Next i
            For i = index To PayloadReader.ReadInt32(19292) Step PayloadReader.ReadInt32(19288)
                If Rho(i) Then
                    ' The value of the first marked point becomes the reference diff. Exit For
                    ' keeps later marked points from replacing it.
                    diff = CLng(SingletonHolder1222.Apply(AppState.ActiveFan.BP(i).Daten.Rho(PayloadReader.ReadInt32(19280)) * PayloadReader.ReadSingle(19284)))
                    Exit For
                End If
            Next i
            ' The scan starts after index, so it looks at later points and compares them against
            ' diff.
            For i = index + PayloadReader.ReadInt32(19296) To PayloadReader.ReadInt32(19320) Step PayloadReader.ReadInt32(19316)
                If Rho(i) Then
                    ' The comparer's result on the two Decimal values is checked against a
                    ' threshold. The first point that goes past it sets gefunden and ends the
                    ' scan.
                    If DecimalComparer.Apply(Petunia.Apply(New Decimal(CLng(SingletonHolder1222.Apply(AppState.ActiveFan.BP(i).Daten.Rho(PayloadReader.ReadInt32(19300)) * PayloadReader.ReadSingle(19304))))), New Decimal(diff)) > PayloadReader.ReadInt32(19308) Then
                        gefunden = PayloadReader.ReadInt32(19312) <> 0
                        Exit For
                    End If
                End If
            Next
        End If
        ControlChecker.Invoke(Sentinel1492.Invoke(Me), PayloadReader.ReadInt32(19324) <> 0)
        ControlChecker.Invoke(SingletonHolder114.Invoke(Me), PayloadReader.ReadInt32(19328) <> 0)
        ' These two conditional calls come after both unconditional ones, so each control's state
        ' is set using the other's state after both have been reset.
        If SentinelHolder030.Invoke(Sentinel1492.Invoke(Me)) Then ControlChecker.Invoke(SingletonHolder114.Invoke(Me), PayloadReader.ReadInt32(19332) <> 0)
        If SentinelHolder030.Invoke(SingletonHolder114.Invoke(Me)) Then ControlChecker.Invoke(Sentinel1492.Invoke(Me), PayloadReader.ReadInt32(19336) <> 0)
        ' When gefunden equals the value read, both controls get further flags. This overrides the
        ' paired settings made above.
        If If(gefunden, 1, 0) = PayloadReader.ReadInt32(19340) Then
            ControlChecker.Invoke(Sentinel1492.Invoke(Me), PayloadReader.ReadInt32(19344) <> 0)
            SingletonHolder1262.Invoke(Sentinel1492.Invoke(Me), PayloadReader.ReadInt32(19348) <> 0)
            ControlChecker.Invoke(SingletonHolder114.Invoke(Me), PayloadReader.ReadInt32(19352) <> 0)
            SingletonHolder1262.Invoke(SingletonHolder114.Invoke(Me), PayloadReader.ReadInt32(19356) <> 0)
        End If
        ' The third control's settings depend on the first control's final state, so this check
        ' must stay after every change made above.
        If SentinelHolder030.Invoke(Sentinel1492.Invoke(Me)) Then
            ControlChecker.Invoke(Sentinel0824.Invoke(Me), PayloadReader.ReadInt32(19360) <> 0)
        Else
            SingletonHolder1262.Invoke(Sentinel0824.Invoke(Me), PayloadReader.ReadInt32(19364) <> 0)
            ControlChecker.Invoke(Sentinel0824.Invoke(Me), PayloadReader.ReadInt32(19368) <> 0)
        End If
    End Sub


End Class
End Namespace
