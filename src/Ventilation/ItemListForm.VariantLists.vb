' Fills two sub-objects of the form, reached through Sentinel1444 and JasperAnchor, with entries
' from AppState.ExecutionList, and sets the state of one control. RefreshSelection runs the same
' steps on each sub-object in turn: remember a current value, call InstanceHolder0832, add the
' entries that pass a filter, reselect the entry matching the remembered value, then fall back to
' a stored position. UpdateButtonStates reads AK_Nr at a position taken from another sub-object.
' HandleMouseDown2 passes the default ItemListForm2 instance to a helper. Every number in these
' tests comes from PayloadReader and every text from TextResources, so behaviour depends on those
' stored values.
Imports System.Math
Imports System.Data.OleDb
Imports RVent1

Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Resources
Imports System.Security.Principal



Namespace Ventilation


Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

#Region "UI"



    Private Sub HandleMouseDown2(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try


            ' My.Forms.ItemListForm2 is the project's default instance of that form, created on
            ' first access.
            SingletonHolder135.Invoke(My.Forms.ItemListForm2)


        Catch ex As Exception
            ' Any exception is passed to ProjectErrorSetter and then Sentinel0833 runs, so the
            ' mouse event never raises out of this handler.
            ProjectErrorSetter.Apply(ex)
            Dim WS_ex As Exception = ex
            Sentinel0833.Apply()
        End Try
    End Sub

    Private Sub RefreshSelection(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim Wert As String
        With AppState.ExecutionList


            ' The value is captured only when the sub-object reports a count above the stored
            ' threshold and the index test passes; it is read before InstanceHolder0832 runs so it
            ' can be matched again after the entries are re-added.
            If InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel1444.Invoke(Me))) > PayloadReader.ReadInt32(38468) Then
                If If(Sentinel023.Invoke(Sentinel1444.Invoke(Me)) < PayloadReader.ReadInt32(38472), 1, 0) = PayloadReader.ReadInt32(38476) Then
                    Wert = CedarLedger.Invoke(Sentinel0312.Invoke(Sentinel1444.Invoke(Me)))
                End If
            End If
            InstanceHolder0832.Invoke(Sentinel0372.Invoke(Sentinel1444.Invoke(Me)))


            ' The parentheses make this (A Or B) And C. VB's Or and And do not short-circuit, so
            ' all three comparisons run every time. If C fails but A or B holds, the ElseIf below
            ' is true and the first loop runs instead of this single add.
            If (SingletonHolder0102.Apply(Jigsaw.Apply(ControlTextReader.Invoke(SentinelHolder103.Invoke(Me)), PayloadReader.ReadInt32(38480)), TextResources.GetResource(22078), PayloadReader.ReadInt32(38484) <> 0) = PayloadReader.ReadInt32(38488) Or SingletonHolder0102.Apply(Jigsaw.Apply(ControlTextReader.Invoke(SentinelHolder103.Invoke(Me)), PayloadReader.ReadInt32(38492)), TextResources.GetResource(13588), PayloadReader.ReadInt32(38496) <> 0) = PayloadReader.ReadInt32(38500)) And SingletonHolder0102.Apply(ControlTextReader.Invoke(Iris2.Invoke(Me)), TextResources.GetResource(22083), PayloadReader.ReadInt32(38504) <> 0) = PayloadReader.ReadInt32(38508) Then
                ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(Sentinel1444.Invoke(Me)), TextResources.GetResource(22094))
            ElseIf SingletonHolder0102.Apply(Jigsaw.Apply(ControlTextReader.Invoke(SentinelHolder103.Invoke(Me)), PayloadReader.ReadInt32(38512)), TextResources.GetResource(22078), PayloadReader.ReadInt32(38516) <> 0) = PayloadReader.ReadInt32(38520) Or SingletonHolder0102.Apply(Jigsaw.Apply(ControlTextReader.Invoke(SentinelHolder103.Invoke(Me)), PayloadReader.ReadInt32(38524)), TextResources.GetResource(13588), PayloadReader.ReadInt32(38528) <> 0) = PayloadReader.ReadInt32(38532) Then

                ' Each LVar entry is added only if both its Jigsaw-derived text and its LVarArt
                ' value match the resource texts.
                For i = PayloadReader.ReadInt32(38540) To SentinelHolder141.Apply(.LVar, PayloadReader.ReadInt32(38536)) Step PayloadReader.ReadInt32(38576)
                    If SingletonHolder0102.Apply(Jigsaw.Apply(.LVar(i), PayloadReader.ReadInt32(38544)), TextResources.GetResource(13420), PayloadReader.ReadInt32(38548) <> 0) = PayloadReader.ReadInt32(38552) And SingletonHolder0102.Apply(.LVarArt(i), TextResources.GetResource(13411), PayloadReader.ReadInt32(38556) <> 0) = PayloadReader.ReadInt32(38560) Then
                        ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(Sentinel1444.Invoke(Me)), .LVar(i))
                        ' The target position is the count read right after the add minus a stored
                        ' offset, so it depends on how many entries have been added so far.
                        If SingletonHolder0102.Apply(.LVar(i), Wert, PayloadReader.ReadInt32(38564) <> 0) = PayloadReader.ReadInt32(38568) Then InstanceHolder1142.Invoke(Sentinel1444.Invoke(Me), InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel1444.Invoke(Me))) - PayloadReader.ReadInt32(38572))
                    End If
                Next
            Else
                ' This branch has the same shape as the one above, but it filters LVar against a
                ' different resource text and uses its own stored bounds and step.
                For i = PayloadReader.ReadInt32(38584) To SentinelHolder141.Apply(.LVar, PayloadReader.ReadInt32(38580)) Step PayloadReader.ReadInt32(38620)
                    If SingletonHolder0102.Apply(Jigsaw.Apply(.LVar(i), PayloadReader.ReadInt32(38588)), TextResources.GetResource(22105), PayloadReader.ReadInt32(38592) <> 0) = PayloadReader.ReadInt32(38596) And SingletonHolder0102.Apply(.LVarArt(i), TextResources.GetResource(13411), PayloadReader.ReadInt32(38600) <> 0) = PayloadReader.ReadInt32(38604) Then
                        ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(Sentinel1444.Invoke(Me)), .LVar(i))
                        If SingletonHolder0102.Apply(.LVar(i), Wert, PayloadReader.ReadInt32(38608) <> 0) = PayloadReader.ReadInt32(38612) Then InstanceHolder1142.Invoke(Sentinel1444.Invoke(Me), InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel1444.Invoke(Me))) - PayloadReader.ReadInt32(38616))
                    End If
                Next
            End If

            If InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel1444.Invoke(Me))) > PayloadReader.ReadInt32(38624) Then
                ' This fallback applies only when entries exist and the current index is below the
                ' stored limit, for example when no remembered value matched.
                If Sentinel023.Invoke(Sentinel1444.Invoke(Me)) < PayloadReader.ReadInt32(38628) Then InstanceHolder1142.Invoke(Sentinel1444.Invoke(Me), PayloadReader.ReadInt32(38632))
            End If

            ' Wert is reset here so a value captured for the first sub-object cannot match entries
            ' of the second one when the capture test below fails.
            Wert = ""
            If InstanceHolder262.Invoke(Sentinel0372.Invoke(JasperAnchor.Invoke(Me))) > PayloadReader.ReadInt32(38636) Then
                If If(Sentinel023.Invoke(JasperAnchor.Invoke(Me)) < PayloadReader.ReadInt32(38640), 1, 0) = PayloadReader.ReadInt32(38644) Then
                    Wert = CedarLedger.Invoke(Sentinel0312.Invoke(JasperAnchor.Invoke(Me)))
                End If
            End If
            InstanceHolder0832.Invoke(Sentinel0372.Invoke(JasperAnchor.Invoke(Me)))

            If SingletonHolder0102.Apply(Jigsaw.Apply(ControlTextReader.Invoke(SentinelHolder103.Invoke(Me)), PayloadReader.ReadInt32(38648)), TextResources.GetResource(13588), PayloadReader.ReadInt32(38652) <> 0) = PayloadReader.ReadInt32(38656) Then
                ' Geh_Nr is indexed as a two-dimensional array: the first index is a fixed stored
                ' row and i walks the second dimension.
                For i = PayloadReader.ReadInt32(38664) To SentinelHolder141.Apply(.Geh_Nr, PayloadReader.ReadInt32(38660)) Step PayloadReader.ReadInt32(38696)
                    ' Only entries whose value is above the stored threshold are added.
                    If Sentinel065.Apply(.Geh_Nr, PayloadReader.ReadInt32(38668), i) > PayloadReader.ReadInt32(38672) Then
                        ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(JasperAnchor.Invoke(Me)), Sentinel065.Apply(.Geh_Nr, PayloadReader.ReadInt32(38676), i))
                        If SingletonHolder0102.Apply(ReferenceReader.Apply(.Geh_Nr(PayloadReader.ReadInt32(38680), i)), Wert, PayloadReader.ReadInt32(38684) <> 0) = PayloadReader.ReadInt32(38688) Then InstanceHolder1142.Invoke(JasperAnchor.Invoke(Me), InstanceHolder262.Invoke(Sentinel0372.Invoke(JasperAnchor.Invoke(Me))) - PayloadReader.ReadInt32(38692))
                    End If
                Next
            Else
                ' Both Geh_Nr branches filter and add entries the same way; they differ only in
                ' the stored numbers read from PayloadReader.
                For i = PayloadReader.ReadInt32(38704) To SentinelHolder141.Apply(.Geh_Nr, PayloadReader.ReadInt32(38700)) Step PayloadReader.ReadInt32(38736)
                    If Sentinel065.Apply(.Geh_Nr, PayloadReader.ReadInt32(38708), i) > PayloadReader.ReadInt32(38712) Then
                        ItemAdderWithIndex.Invoke(Sentinel0372.Invoke(JasperAnchor.Invoke(Me)), Sentinel065.Apply(.Geh_Nr, PayloadReader.ReadInt32(38716), i))
                        If SingletonHolder0102.Apply(ReferenceReader.Apply(.Geh_Nr(PayloadReader.ReadInt32(38720), i)), Wert, PayloadReader.ReadInt32(38724) <> 0) = PayloadReader.ReadInt32(38728) Then InstanceHolder1142.Invoke(JasperAnchor.Invoke(Me), InstanceHolder262.Invoke(Sentinel0372.Invoke(JasperAnchor.Invoke(Me))) - PayloadReader.ReadInt32(38732))
                    End If
                Next
            End If

            ' This is the same fallback position as for the first sub-object.
            If InstanceHolder262.Invoke(Sentinel0372.Invoke(JasperAnchor.Invoke(Me))) > PayloadReader.ReadInt32(38740) Then
                If Sentinel023.Invoke(JasperAnchor.Invoke(Me)) < PayloadReader.ReadInt32(38744) Then InstanceHolder1142.Invoke(JasperAnchor.Invoke(Me), PayloadReader.ReadInt32(38748))
            End If


        End With
    End Sub

    Public Sub UpdateButtonStates()
        ' The AK_Nr position is the other sub-object's Sentinel023 value plus a stored offset. It
        ' is read only when InstanceHolder0712 returns True.
        If InstanceHolder0712.Invoke(SingletonHolder0792.Invoke(Me)) Then
            If Sentinel065.Apply(AppState.ExecutionList.AK_Nr, Sentinel023.Invoke(SingletonHolder0792.Invoke(Me)) + PayloadReader.ReadInt32(38752), PayloadReader.ReadInt32(38756)) = PayloadReader.ReadInt32(38760) Then
                ' On a match, SingletonHolder1262 also runs before the state is set. Each path
                ' calls ControlChecker on HandleSlot119 exactly once, and its Boolean comes from a
                ' stored number that is not zero.
                SingletonHolder1262.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(38764) <> 0)
                ControlChecker.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(38768) <> 0)
            Else
                ControlChecker.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(38772) <> 0)
            End If
        Else
            ControlChecker.Invoke(HandleSlot119.Invoke(Me), PayloadReader.ReadInt32(38776) <> 0)
        End If
    End Sub
#End Region

End Class
End Namespace
