' Passes Boolean flags read through PayloadReader to ControlChecker.Invoke, choosing which value
' each control receives by comparing the formatted text of three controls. UpdateControlStates
' first works out one flag for the InstanceHolder0502 control, then sets flags for four more
' controls. The load handler sets flags on three other controls, and the close handler passes the
' CadPromptForm instance to InstanceHolder078.
Namespace Ventilation
    Partial Class MainForm2
        Inherits System.Windows.Forms.Form

        Public Sub UpdateControlStates()
            ' canProceed starts from a payload value, and the two tests below can only overwrite
            ' it, so that value is what ControlChecker receives when neither test holds.
            Dim canProceed As Boolean = CBool(PayloadReader.ReadInt32(28240))
            ' VB And binds tighter than Or, so the parentheses make this test the first comparison
            ' combined with either of the other two; And and Or do not short-circuit, so all three
            ' Apply chains run every time.
            If SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.Invoke(SelfHolder122.Invoke(Me))), "", CBool(PayloadReader.ReadInt32(28244))) = PayloadReader.ReadInt32(28248) And (SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.Invoke(OfferBoxAccessor.Invoke(Me))), "", CBool(PayloadReader.ReadInt32(28252))) = PayloadReader.ReadInt32(28256) Or SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.Invoke(Sentinel1483.Invoke(Me))), "", CBool(PayloadReader.ReadInt32(28260))) = PayloadReader.ReadInt32(28264)) Then
                canProceed = CBool(PayloadReader.ReadInt32(28268))
            End If
            ' Checked after the previous test, so when both hold this assignment wins.
            If SingletonHolder0102.Apply(SingletonHolder100.Invoke(HandleSlot103.Invoke(Me)), "", CBool(PayloadReader.ReadInt32(28272))) = PayloadReader.ReadInt32(28276) Or Sentinel023.Invoke(InstanceHolder65.Invoke(Me)) < PayloadReader.ReadInt32(28280) Or Sentinel023.Invoke(SingletonHolder1452.Invoke(Me)) < PayloadReader.ReadInt32(28284) Then
                canProceed = CBool(PayloadReader.ReadInt32(28288))
            End If

            ControlChecker.Invoke(InstanceHolder0502.Invoke(Me), canProceed)

            ' The comparisons in this whole branch use different payload offsets from the
            ' canProceed tests, so the same control can be compared against a different value
            ' here.
            If SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.Invoke(SelfHolder122.Invoke(Me))), "", CBool(PayloadReader.ReadInt32(28292))) = PayloadReader.ReadInt32(28296) And SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.Invoke(OfferBoxAccessor.Invoke(Me))), "", CBool(PayloadReader.ReadInt32(28300))) = PayloadReader.ReadInt32(28304) And SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.Invoke(Sentinel1483.Invoke(Me))), "", CBool(PayloadReader.ReadInt32(28308))) = PayloadReader.ReadInt32(28312) Then
                ControlChecker.Invoke(HandleSlot006.Invoke(Me), CBool(PayloadReader.ReadInt32(28316)))
                ControlChecker.Invoke(SelfHolder122.Invoke(Me), CBool(PayloadReader.ReadInt32(28320)))
                ControlChecker.Invoke(OfferBoxAccessor.Invoke(Me), CBool(PayloadReader.ReadInt32(28324)))
                ControlChecker.Invoke(Sentinel1483.Invoke(Me), CBool(PayloadReader.ReadInt32(28328)))
            Else
                If SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.Invoke(SelfHolder122.Invoke(Me))), "", CBool(PayloadReader.ReadInt32(28332))) = PayloadReader.ReadInt32(28336) Then
                    ControlChecker.Invoke(OfferBoxAccessor.Invoke(Me), CBool(PayloadReader.ReadInt32(28340)))
                    ControlChecker.Invoke(Sentinel1483.Invoke(Me), CBool(PayloadReader.ReadInt32(28344)))
                Else
                    ControlChecker.Invoke(OfferBoxAccessor.Invoke(Me), CBool(PayloadReader.ReadInt32(28348)))
                    ControlChecker.Invoke(Sentinel1483.Invoke(Me), CBool(PayloadReader.ReadInt32(28352)))
                End If

                ' This decision is separate from the one above, and it runs after OfferBoxAccessor
                ' and Sentinel1483 have already been set.
                If SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.Invoke(OfferBoxAccessor.Invoke(Me))), "", CBool(PayloadReader.ReadInt32(28356))) = PayloadReader.ReadInt32(28360) And SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.Invoke(Sentinel1483.Invoke(Me))), "", CBool(PayloadReader.ReadInt32(28364))) = PayloadReader.ReadInt32(28368) Then
                    ControlChecker.Invoke(HandleSlot006.Invoke(Me), CBool(PayloadReader.ReadInt32(28372)))
                    ControlChecker.Invoke(SelfHolder122.Invoke(Me), CBool(PayloadReader.ReadInt32(28376)))
                Else
                    ControlChecker.Invoke(HandleSlot006.Invoke(Me), CBool(PayloadReader.ReadInt32(28380)))
                    ControlChecker.Invoke(SelfHolder122.Invoke(Me), CBool(PayloadReader.ReadInt32(28384)))
                End If
            End If

        End Sub

        Private Sub OnDialogLoad(ByVal sender As Object, ByVal e As System.EventArgs)
            ControlChecker.Invoke(Glen.Invoke(Me), CBool(PayloadReader.ReadInt32(28388)))
            ControlChecker.Invoke(Sentinel0022.Invoke(Me), CBool(PayloadReader.ReadInt32(28392)))
            Hub.Invoke(HelpBox.Invoke(Me), CBool(PayloadReader.ReadInt32(28396)))
        End Sub

        Private Sub OnCloseClicked(ByVal sender As Object, ByVal e As System.EventArgs)

            ' My.Forms.CadPromptForm is the project's default instance of that form, created on
            ' first access.
            Dim result As System.Windows.Forms.DialogResult = InstanceHolder078.Invoke(My.Forms.CadPromptForm)

        End Sub

    End Class
End Namespace
