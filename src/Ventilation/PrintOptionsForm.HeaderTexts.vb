' Fills a print-options form with header values from the active fan's header data. Each text is
' read from an index taken from PayloadReader and passed, with an object obtained from the form,
' to HandleSlot139. The header record's Bauform, Typ and Baureihe are refreshed from the fan's
' defaults and the specification list. When AppState.LoadSucceeded matches a stored flag, two of
' the form targets are written again from user-derived text.
Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on the With target in place, so the header record itself is changed, not a copy.
    ''' </summary>
    Private Sub ApplyHeaderValues()
        With AppState.ActiveFan.Kopfdaten
            ' The first nine calls take Kopftext entries; the next six take BPtext entries, each
            ' at the index read just before it.
            HandleSlot139.Invoke(ProxySlot01.Invoke(Me), .Kopftext(PayloadReader.ReadInt32(18384)))
            HandleSlot139.Invoke(HandleSlot101.Invoke(Me), .Kopftext(PayloadReader.ReadInt32(18388)))
            HandleSlot139.Invoke(ProxySlot02.Invoke(Me), .Kopftext(PayloadReader.ReadInt32(18392)))
            HandleSlot139.Invoke(Sentinel0112.Invoke(Me), .Kopftext(PayloadReader.ReadInt32(18396)))
            HandleSlot139.Invoke(Sentinel0484.Invoke(Me), .Kopftext(PayloadReader.ReadInt32(18400)))
            HandleSlot139.Invoke(Sentinel1312.Invoke(Me), .Kopftext(PayloadReader.ReadInt32(18404)))
            HandleSlot139.Invoke(ProxySlot03.Invoke(Me), .Kopftext(PayloadReader.ReadInt32(18408)))
            HandleSlot139.Invoke(Sentinel0642.Invoke(Me), .Kopftext(PayloadReader.ReadInt32(18412)))
            HandleSlot139.Invoke(Sentinel025.Invoke(Me), .Kopftext(PayloadReader.ReadInt32(18416)))
            HandleSlot139.Invoke(InstanceHolder33.Invoke(Me), .BPtext(PayloadReader.ReadInt32(18420)))
            HandleSlot139.Invoke(ProxySlot04.Invoke(Me), .BPtext(PayloadReader.ReadInt32(18424)))
            HandleSlot139.Invoke(Sentinel1523.Invoke(Me), .BPtext(PayloadReader.ReadInt32(18428)))
            HandleSlot139.Invoke(Sentinel0193.Invoke(Me), .BPtext(PayloadReader.ReadInt32(18432)))
            HandleSlot139.Invoke(HandleSlot036.Invoke(Me), .BPtext(PayloadReader.ReadInt32(18436)))
            HandleSlot139.Invoke(SingletonHolder0292.Invoke(Me), .BPtext(PayloadReader.ReadInt32(18440)))
            .Bauform = AppState.ActiveFan.Vorgabe.BAUFORM
            .Typ = AppState.ActiveFan.Vorgabe.TYP
            ' The specification list index also comes from PayloadReader, so it must be within the
            ' list's range.
            .Baureihe = AppState.SpecificationList(PayloadReader.ReadInt32(18444)).BAUREIHE
            ' The Boolean is turned into 1 or 0 so that it can be compared with the stored
            ' integer.
            If If(AppState.LoadSucceeded, 1, 0) = PayloadReader.ReadInt32(18448) Then
                Dim t_Text As String
                ' If the search result is above the stored threshold, t_Text is built from the
                ' user value and its measured length minus that position; otherwise the whole user
                ' value is used.
                If TextPositionFinder.Call(ProxySlot05.Invoke(My.User), TextResources.GetResource(6208), CType(PayloadReader.ReadInt32(18452), CompareMethod)) > PayloadReader.ReadInt32(18456) Then
                    t_Text = Sentinel053.Call(ProxySlot05.Invoke(My.User), SingletonHolder1232.Call(ProxySlot05.Invoke(My.User)) - TextPositionFinder.Call(ProxySlot05.Invoke(My.User), TextResources.GetResource(6208), CType(PayloadReader.ReadInt32(18460), CompareMethod)))
                Else
                    t_Text = ProxySlot05.Invoke(My.User)
                End If
                ' This block runs after the earlier writes, so its values replace those set for
                ' the ProxySlot02 and Sentinel0112 targets.
                If SingletonHolder0102.Call(ControlHost.Invoke(ProxySlot02.Invoke(Me)), "", PayloadReader.ReadInt32(18464) <> 0) = PayloadReader.ReadInt32(18468) Then HandleSlot139.Invoke(ProxySlot02.Invoke(Me), HandleSlot012.Call(ObjectConverter.Call(Sentinel091.Call(), TextResources.GetResource(6607)), TextResources.GetResource(6610), t_Text))
                HandleSlot139.Invoke(Sentinel0112.Invoke(Me), AppState.ActiveFan.Vorgabe.TYP)
            End If
        End With
    End Sub
End Class
End Namespace
