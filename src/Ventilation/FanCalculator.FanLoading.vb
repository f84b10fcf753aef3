' Loads the active fan's setpoints from a chosen specification and the shared operating points,
' then sets each point's Regelung from which of four FrmAnzeige controls passes Sentinel1474.
' LoadSetpoints works through AppState: it points ActiveFan at ReferenceFan, attaches the
' specification and point list, and passes them to InstanceHolder110. Unless mode matches a stored
' value, it then rewrites Regelung over a stored index range and at MaxPointIndex, sets eleven
' FrmAnzeige controls, and calls InitializeCharacteristics. RefreshSetpoints chooses between this
' path and ApplyDesignPoint.
Namespace Ventilation
Partial Module FanCalculator

    Public Sub LoadSetpoints(specIndex As Integer, mode As Integer)
        ' Flags, bounds and Regelung codes here come from PayloadReader.ReadInt32 at fixed
        ' offsets, and a nonzero read counts as True.
        AppState.IsInitialized = PayloadReader.ReadInt32(73544) <> 0
        AppState.ActiveFan = AppState.ReferenceFan
        AppState.ActiveFan.Vorgabe = AppState.SpecificationList(specIndex)
        AppState.ActiveFan.BP = AppState.OperatingPoints
        AppState.ActiveFan.BP1 = AppState.MaxPointIndex
        InstanceHolder110.Invoke(AppState.OutputService, AppState.ActiveFan, AppState.AirData, Gravel.Invoke(SentinelHolder065.Invoke(AppState.CatalogDataSet), TextResources.GetResource(34)), AppState.PathSettings)
        ' On this early return the fan keeps its specification and points, but Regelung, the
        ' controls and the characteristics stay untouched.
        If mode = PayloadReader.ReadInt32(73548) Then Return
        AppState.ActiveFan.Berechnung = PayloadReader.ReadInt32(73552)

        Dim pointIndex As Integer = PayloadReader.ReadInt32(73556)
        ' Do ... Loop While runs the body before testing, so the start point is updated even if it
        ' lies past the stored end.
        Do
            With AppState.OperatingPoints(pointIndex).Vorgabe
                ' Branch order sets priority: when several controls pass Sentinel1474, only the
                ' first one in this order decides Regelung.
                If Sentinel1474.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige)) Then
                    .Regelung = PayloadReader.ReadInt32(73560)
                ElseIf Sentinel1474.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige)) Then
                    .Regelung = PayloadReader.ReadInt32(73564)
                ElseIf Sentinel1474.Invoke(Sentinel0183.Invoke(My.Forms.FrmAnzeige)) Then
                    .Regelung = PayloadReader.ReadInt32(73568)
                ElseIf Sentinel1474.Invoke(SelfHolder036.Invoke(My.Forms.FrmAnzeige)) Then
                    ' VB And does not short-circuit, so both Compare calls run even when D2VAR is
                    ' False. Masking with &HFFFFFFFF makes the test unsigned: a Compare result of
                    ' -1 becomes 4294967295 and exceeds any non-negative stored threshold, while 0
                    ' and 1 stay unchanged.
                    If AppState.ActiveFan.Vorgabe.D2VAR And (CLng(DecimalComparer.Compare(AppState.ActiveFan.Vorgabe.D2smax, Decimal.Zero)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73572)) And &HFFFFFFFFL) And (CLng(DecimalComparer.Compare(AppState.ActiveFan.Vorgabe.D2smin, Decimal.Zero)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73576)) And &HFFFFFFFFL) Then
                        .Regelung = PayloadReader.ReadInt32(73580)
                    Else
                        ' Resetting these two controls can change which branch later points in
                        ' this loop take.
                        CheckedSetter.Invoke(SelfHolder036.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73584) <> 0)
                        CheckedSetter.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73588) <> 0)
                        .Regelung = PayloadReader.ReadInt32(73592)
                    End If
                End If
            End With
            pointIndex = pointIndex + PayloadReader.ReadInt32(73596)
        Loop While pointIndex <= PayloadReader.ReadInt32(73600)

        ' firstIndex equals lastIndex, so with a positive stored step only the MaxPointIndex point
        ' is handled, using its own codes.
        Dim firstIndex As Integer = AppState.MaxPointIndex
        Dim lastIndex As Integer = AppState.MaxPointIndex
        pointIndex = firstIndex
        Do While pointIndex <= lastIndex
            With AppState.OperatingPoints(pointIndex).Vorgabe
                If Sentinel1474.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige)) Then
                    .Regelung = PayloadReader.ReadInt32(73604)
                ElseIf Sentinel1474.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige)) Then
                    .Regelung = PayloadReader.ReadInt32(73608)
                ElseIf Sentinel1474.Invoke(Sentinel0183.Invoke(My.Forms.FrmAnzeige)) Then
                    .Regelung = PayloadReader.ReadInt32(73612)
                ElseIf Sentinel1474.Invoke(SelfHolder036.Invoke(My.Forms.FrmAnzeige)) Then
                    If AppState.ActiveFan.Vorgabe.D2VAR And (CLng(DecimalComparer.Compare(AppState.ActiveFan.Vorgabe.D2smax, Decimal.Zero)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73616)) And &HFFFFFFFFL) And (CLng(DecimalComparer.Compare(AppState.ActiveFan.Vorgabe.D2smin, Decimal.Zero)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73620)) And &HFFFFFFFFL) Then
                        .Regelung = PayloadReader.ReadInt32(73624)
                    Else
                        .Regelung = PayloadReader.ReadInt32(73628)
                    End If
                End If
            End With
            pointIndex = pointIndex + PayloadReader.ReadInt32(73632)
        Loop

        AppState.ShowDetails = PayloadReader.ReadInt32(73636) <> 0
        AppState.IsValid = PayloadReader.ReadInt32(73640) <> 0
        ' Sentinel0672 receives a stored flag for each of eleven controls, including the four
        ' tested above, so this runs after both loops.
        Sentinel0672.Invoke(Sentinel1004.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73644) <> 0)
        Sentinel0672.Invoke(Sentinel1262.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73648) <> 0)
        Sentinel0672.Invoke(HandleSlot010.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73652) <> 0)
        Sentinel0672.Invoke(Wicket.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73656) <> 0)
        Sentinel0672.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73660) <> 0)
        Sentinel0672.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73664) <> 0)
        Sentinel0672.Invoke(Sentinel0183.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73668) <> 0)
        Sentinel0672.Invoke(SelfHolder036.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73672) <> 0)
        Sentinel0672.Invoke(Gale.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73676) <> 0)
        Sentinel0672.Invoke(ValueLocator.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73680) <> 0)
        Sentinel0672.Invoke(InstanceHolder125.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73684) <> 0)
        InitializeCharacteristics(specIndex)
        My.Forms.FrmAnzeige.DisplayPanel.VidriosPlanta_Click(PayloadReader.ReadInt32(73688))
    End Sub

    Public Sub RefreshSetpoints(specIndex As Integer, mode As Integer, forceDesign As Boolean)
        ' Or evaluates both sides. Without HasAdminRights, the design branch does nothing at all.
        If mode = PayloadReader.ReadInt32(73692) Or forceDesign Then
            If AppState.HasAdminRights Then
                ApplyDesignPoint(specIndex, mode)
            End If
        Else
            LoadSetpoints(specIndex, mode)
        End If
    End Sub

End Module
End Namespace
