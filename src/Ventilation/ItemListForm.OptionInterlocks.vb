' Event handlers on ItemListForm that keep groups of controls in step with each other.
' ApplyAccessState and RefreshActionButtons read the text of one control, compare it with resource
' strings, and choose which stored flag values to push onto a fixed set of controls through
' ControlChecker, SingletonHolder1262, Hub and HandleSlot139. SyncFirstOptionState and
' SyncSecondOptionState form a pair: each tests its own control and, only when that test is true,
' updates the other one. None of the handlers read sender or e, so each can also be called
' directly.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both branches call ControlChecker on the same five controls in the same order, and only the
    ''' flag values differ. Only the Else branch also passes all five through SingletonHolder1262.
    ''' When the first test matches, whatever SingletonHolder1262 last set on them is left
    ''' untouched.
    ''' </summary>
    Private Sub ApplyAccessState(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The text from Sentinel1444 is first passed through Jigsaw with a numeric argument. The
        ' transformed text, not the raw text, is compared with resource 13420, and the comparison
        ' result is checked for equality with a stored integer.
        If SingletonHolder0102.Execute(Jigsaw.Execute(ControlTextReader.Invoke(Sentinel1444.Invoke(Me)), PayloadReader.ReadInt32(37924)), TextResources.GetResource(13420), PayloadReader.ReadInt32(37928) <> 0) = PayloadReader.ReadInt32(37932) Then
            ControlChecker.Invoke(SentinelHolder058.Invoke(Me), PayloadReader.ReadInt32(37936) <> 0)
            ControlChecker.Invoke(SecondCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37940) <> 0)
            ControlChecker.Invoke(BasaltLedger.Invoke(Me), PayloadReader.ReadInt32(37944) <> 0)
            ControlChecker.Invoke(FourthCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37948) <> 0)
            ControlChecker.Invoke(FifthCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37952) <> 0)
        Else
            ControlChecker.Invoke(SentinelHolder058.Invoke(Me), PayloadReader.ReadInt32(37956) <> 0)
            ControlChecker.Invoke(SecondCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37960) <> 0)
            ControlChecker.Invoke(BasaltLedger.Invoke(Me), PayloadReader.ReadInt32(37964) <> 0)
            ControlChecker.Invoke(FourthCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37968) <> 0)
            ControlChecker.Invoke(FifthCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37972) <> 0)
            SingletonHolder1262.Invoke(SentinelHolder058.Invoke(Me), PayloadReader.ReadInt32(37976) <> 0)
            SingletonHolder1262.Invoke(SecondCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37980) <> 0)
            SingletonHolder1262.Invoke(BasaltLedger.Invoke(Me), PayloadReader.ReadInt32(37984) <> 0)
            SingletonHolder1262.Invoke(FourthCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37988) <> 0)
            SingletonHolder1262.Invoke(FifthCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37992) <> 0)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when SentinelHolder030 is true for SentinelHolder058; otherwise SecondCheckBoxRef
    ''' is left as it is. SyncSecondOptionState is the mirror image, with the roles of the two
    ''' controls swapped.
    ''' </summary>
    Private Sub SyncFirstOptionState(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If SentinelHolder030.Invoke(SentinelHolder058.Invoke(Me)) Then
            SingletonHolder1262.Invoke(SecondCheckBoxRef.Invoke(Me), PayloadReader.ReadInt32(37996) <> 0)
        End If
    End Sub

    Private Sub SyncSecondOptionState(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If SentinelHolder030.Invoke(SecondCheckBoxRef.Invoke(Me)) Then
            SingletonHolder1262.Invoke(SentinelHolder058.Invoke(Me), PayloadReader.ReadInt32(38000) <> 0)
        End If
    End Sub

    ''' <summary>
    ''' The first test uses VB Or rather than OrElse. All three comparisons of InstanceHolder047's
    ''' text, against resources 13497, 13550 and 13537, are therefore evaluated every time, and the
    ''' branch is taken if any one of them matches.
    ''' </summary>
    Private Sub RefreshActionButtons(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If SingletonHolder0102.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), TextResources.GetResource(13497), PayloadReader.ReadInt32(38004) <> 0) = PayloadReader.ReadInt32(38008) Or SingletonHolder0102.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), TextResources.GetResource(13550), PayloadReader.ReadInt32(38012) <> 0) = PayloadReader.ReadInt32(38016) Or SingletonHolder0102.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), TextResources.GetResource(13537), PayloadReader.ReadInt32(38020) <> 0) = PayloadReader.ReadInt32(38024) Then
            Hub.Invoke(DriftBeacon.Invoke(Me), PayloadReader.ReadInt32(38028) <> 0)
            Hub.Invoke(Label16Accessor.Invoke(Me), PayloadReader.ReadInt32(38032) <> 0)
            Hub.Invoke(Label17Accessor.Invoke(Me), PayloadReader.ReadInt32(38036) <> 0)
            Hub.Invoke(InstanceHolder432.Invoke(Me), PayloadReader.ReadInt32(38040) <> 0)
            Hub.Invoke(InstanceHolder87.Invoke(Me), PayloadReader.ReadInt32(38044) <> 0)
            Hub.Invoke(Sentinel0034.Invoke(Me), PayloadReader.ReadInt32(38048) <> 0)
            ' HandleSlot139 receives a value that SingletonHolder133 builds from a stored integer.
            ' It is applied after the Hub calls on the same control.
            HandleSlot139.Invoke(InstanceHolder432.Invoke(Me), SingletonHolder133.Execute(PayloadReader.ReadInt32(38052)))
            ' Repeats the 13537 comparison from the outer test to choose what InstanceHolder87
            ' gets: resource 13510 or a SingletonHolder133 value, with a different ControlChecker
            ' flag in each case.
            If SingletonHolder0102.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), TextResources.GetResource(13537), PayloadReader.ReadInt32(38056) <> 0) = PayloadReader.ReadInt32(38060) Then
                HandleSlot139.Invoke(InstanceHolder87.Invoke(Me), TextResources.GetResource(13510))
                ControlChecker.Invoke(InstanceHolder87.Invoke(Me), PayloadReader.ReadInt32(38064) <> 0)
            Else
                HandleSlot139.Invoke(InstanceHolder87.Invoke(Me), SingletonHolder133.Execute(PayloadReader.ReadInt32(38068)))
                ControlChecker.Invoke(InstanceHolder87.Invoke(Me), PayloadReader.ReadInt32(38072) <> 0)
            End If
            HandleSlot139.Invoke(Sentinel0034.Invoke(Me), SingletonHolder133.Execute(PayloadReader.ReadInt32(38076)))
            ' Matches only on 13550 or 13537, so text that matched 13497 alone in the outer test
            ' falls to the Else here. In every path, including the outer Else, InstanceHolder092
            ' gets one Hub call followed by one SingletonHolder1262 call.
            If SingletonHolder0102.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), TextResources.GetResource(13550), PayloadReader.ReadInt32(38080) <> 0) = PayloadReader.ReadInt32(38084) Or SingletonHolder0102.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), TextResources.GetResource(13537), PayloadReader.ReadInt32(38088) <> 0) = PayloadReader.ReadInt32(38092) Then
                Hub.Invoke(InstanceHolder092.Invoke(Me), PayloadReader.ReadInt32(38096) <> 0)
                SingletonHolder1262.Invoke(InstanceHolder092.Invoke(Me), PayloadReader.ReadInt32(38100) <> 0)
            Else
                Hub.Invoke(InstanceHolder092.Invoke(Me), PayloadReader.ReadInt32(38104) <> 0)
                SingletonHolder1262.Invoke(InstanceHolder092.Invoke(Me), PayloadReader.ReadInt32(38108) <> 0)
            End If
        Else
            ' In this path all seven controls, including InstanceHolder092, go through Hub. No
            ' HandleSlot139 or ControlChecker call is made, so these controls keep the text and
            ' ControlChecker state they already had.
            Hub.Invoke(DriftBeacon.Invoke(Me), PayloadReader.ReadInt32(38112) <> 0)
            Hub.Invoke(Label16Accessor.Invoke(Me), PayloadReader.ReadInt32(38116) <> 0)
            Hub.Invoke(Label17Accessor.Invoke(Me), PayloadReader.ReadInt32(38120) <> 0)
            Hub.Invoke(InstanceHolder432.Invoke(Me), PayloadReader.ReadInt32(38124) <> 0)
            Hub.Invoke(InstanceHolder87.Invoke(Me), PayloadReader.ReadInt32(38128) <> 0)
            Hub.Invoke(Sentinel0034.Invoke(Me), PayloadReader.ReadInt32(38132) <> 0)
            Hub.Invoke(InstanceHolder092.Invoke(Me), PayloadReader.ReadInt32(38136) <> 0)
            SingletonHolder1262.Invoke(InstanceHolder092.Invoke(Me), PayloadReader.ReadInt32(38140) <> 0)
        End If
        ' Runs after either branch above. IsAdminMode is turned into 1 or 0 and compared with a
        ' stored integer before the text tests below choose a resource for InstanceHolder50.
        If If(IsAdminMode, 1, 0) = PayloadReader.ReadInt32(38144) Then
            ' The first two tests compare the raw text with resources 21633 and 21661, and the
            ' last two compare the Jigsaw-transformed text with 21689 and 21713. Tests one and
            ' four both pass resource 21646, test two and the final Else both pass 21678, and only
            ' test three passes 21698.
            If SingletonHolder0102.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), TextResources.GetResource(21633), PayloadReader.ReadInt32(38148) <> 0) = PayloadReader.ReadInt32(38152) Then
                Try
                    ' Any exception from this call is caught and dropped, so the handler still
                    ' returns normally and the control updates made above stay in place.
                    InstanceHolder50.Invoke(Iris2.Invoke(Me), TextResources.GetResource(21646))
                Catch ex As Exception
                End Try
            ElseIf SingletonHolder0102.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), TextResources.GetResource(21661), PayloadReader.ReadInt32(38156) <> 0) = PayloadReader.ReadInt32(38160) Then
                Try
                    InstanceHolder50.Invoke(Iris2.Invoke(Me), TextResources.GetResource(21678))
                Catch ex As Exception
                End Try
            ElseIf SingletonHolder0102.Execute(Jigsaw.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), PayloadReader.ReadInt32(38164)), TextResources.GetResource(21689), PayloadReader.ReadInt32(38168) <> 0) = PayloadReader.ReadInt32(38172) Then
                Try
                    InstanceHolder50.Invoke(Iris2.Invoke(Me), TextResources.GetResource(21698))
                Catch ex As Exception
                End Try
            ElseIf SingletonHolder0102.Execute(Jigsaw.Execute(ControlTextReader.Invoke(InstanceHolder047.Invoke(Me)), PayloadReader.ReadInt32(38176)), TextResources.GetResource(21713), PayloadReader.ReadInt32(38180) <> 0) = PayloadReader.ReadInt32(38184) Then
                Try
                    InstanceHolder50.Invoke(Iris2.Invoke(Me), TextResources.GetResource(21646))
                Catch ex As Exception
                End Try
            Else
                Try
                    InstanceHolder50.Invoke(Iris2.Invoke(Me), TextResources.GetResource(21678))
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub
End Class
End Namespace
