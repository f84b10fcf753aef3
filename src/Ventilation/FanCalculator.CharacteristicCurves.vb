' Fills controls of ItemListForm from a design operating point, and builds the active fan's
' characteristic curves from stored characteristic records. ApplyDesignPoint either computes
' display values from the operating point at AppState.MaxPointIndex or shows the stored fields of
' a specification entry. InitializeCharacteristics picks matching characteristic records, copies
' the operating points onto AppState.ActiveFan, runs the curve routines through
' AppState.OutputService and stores the outcome in AppState.IsValid. Both routines work through
' shared AppState rather than return values.
Option Strict Off
Option Explicit On
Namespace Ventilation
Partial Module FanCalculator
    Public Sub ApplyDesignPoint(ByVal specIndex As Integer, ByVal mode As Integer)
    Dim density As Single
    Dim designValue As Single
    Dim referenceValue As Single
    With AppState.SpecificationList(specIndex)
    ' The first branch computes its values from the max operating point, while the Else branch
    ' copies stored fields of the specification entry.
    If mode = PayloadReader.ReadInt32(73696) Then
        HandleSlot139.Invoke(VolumeControlSlot.Invoke(My.Forms.ItemListForm), NumberFormatter.Apply(Sentinel004.Apply(AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.Vol * PayloadReader.ReadSingle(73700), PayloadReader.ReadInt32(73704))))
        ' Density is the point's pressure P, reduced by SS times dP over a stored divisor, then
        ' divided by R and by T plus a stored offset. It must be set before referenceValue and the
        ' displayed pressure, because both divide by it.
        density = (AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.P - AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.SS / PayloadReader.ReadSingle(73708) * AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.dP) / AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.R / (AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.T + PayloadReader.ReadSingle(73712))
        ' Both values come from Sentinel1283, first with the actual dP, P and Kappa, then with a
        ' density-scaled dP and stored arguments. Only their ratio is used.
        designValue = Sentinel1283.Invoke(AppState.OutputService, AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.dP, PayloadReader.ReadSingle(73716), PayloadReader.ReadSingle(73720), PayloadReader.ReadSingle(73724), AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.P, AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.Kappa, PayloadReader.ReadInt32(73728) <> 0)
        referenceValue = Sentinel1283.Invoke(AppState.OutputService, AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.dP * PayloadReader.ReadSingle(73732) / density, PayloadReader.ReadSingle(73736), PayloadReader.ReadSingle(73740), PayloadReader.ReadSingle(73744), PayloadReader.ReadSingle(73748), PayloadReader.ReadSingle(73752), PayloadReader.ReadInt32(73756) <> 0)
        ' The displayed pressure is dP scaled by a stored factor over density and by
        ' designValue/referenceValue. When the two values are equal, the ratio is 1 and only the
        ' density scaling applies.
        HandleSlot139.Invoke(NectarAnchor.Invoke(My.Forms.ItemListForm), NumberFormatter.Apply(Sentinel004.Apply(AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.dP / PayloadReader.ReadSingle(73760) * (PayloadReader.ReadSingle(73764) / density) * (designValue / referenceValue), PayloadReader.ReadInt32(73768))))
        HandleSlot139.Invoke(InstanceHolder0910.Invoke(My.Forms.ItemListForm), SingletonHolder133.Apply(PayloadReader.ReadInt32(73772)))
        HandleSlot139.Invoke(Sentinel0504.Invoke(My.Forms.ItemListForm), SingletonHolder133.Apply(PayloadReader.ReadInt32(73776)))
        ControlChecker.Invoke(Ixora.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73780) <> 0)
        ControlChecker.Invoke(Sentinel152.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73784) <> 0)
        ControlChecker.Invoke(SingletonHolder0952.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73788) <> 0)
        HandleSlot139.Invoke(FrequencyControlSlot.Invoke(My.Forms.ItemListForm), SingletonHolder133.Apply(AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.Freq))
        HandleSlot139.Invoke(Ixora.Invoke(My.Forms.ItemListForm), DecimalToText.Apply(.NV))
    Else
        HandleSlot139.Invoke(VolumeControlSlot.Invoke(My.Forms.ItemListForm), DecimalToText.Apply(.VOL))
        HandleSlot139.Invoke(NectarAnchor.Invoke(My.Forms.ItemListForm), DecimalToText.Apply(.DR))
        HandleSlot139.Invoke(InstanceHolder0910.Invoke(My.Forms.ItemListForm), SingletonHolder133.Apply(PayloadReader.ReadInt32(73792)))
        HandleSlot139.Invoke(Sentinel0504.Invoke(My.Forms.ItemListForm), DecimalToText.Apply(.TBmax))
        HandleSlot139.Invoke(FrequencyControlSlot.Invoke(My.Forms.ItemListForm), SingletonHolder133.Apply(AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.Freq))
        HandleSlot139.Invoke(Ixora.Invoke(My.Forms.ItemListForm), DecimalToText.Apply(.NV))
        ' Both branches set check states on the same three controls, each from its own stored
        ' flag.
        ControlChecker.Invoke(Ixora.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73796) <> 0)
        ControlChecker.Invoke(Sentinel152.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73800) <> 0)
        ControlChecker.Invoke(SingletonHolder0952.Invoke(My.Forms.ItemListForm), PayloadReader.ReadInt32(73804) <> 0)
    End If
    End With
    End Sub
    Public Sub InitializeCharacteristics(ByVal index As Integer)
    Dim i As Integer
    Dim sideFactor As Single
    Dim kennwerte(PayloadReader.ReadInt32(73808) - 1) As RVent2.obj_Kennwerte
    Dim capAnzahlKennwerte As Integer = SentinelHolder141.Apply(AppState.CharacteristicValues, PayloadReader.ReadInt32(73812))
    ' When several records match the same curve number, a later record in scan order overwrites
    ' the earlier one, so the last match wins.
    For i = PayloadReader.ReadInt32(73816) To capAnzahlKennwerte Step PayloadReader.ReadInt32(73828)
        If AppState.ActiveFan.Kennlinie.Knr_dp = AppState.CharacteristicValues(i).Kenntyp Then kennwerte(PayloadReader.ReadInt32(73820)) = AppState.CharacteristicValues(i)
        If AppState.ActiveFan.Kennlinie.Knr_Pw = AppState.CharacteristicValues(i).Kenntyp Then kennwerte(PayloadReader.ReadInt32(73824)) = AppState.CharacteristicValues(i)
    Next
    ' Doppelseitig is turned into 1 or 0 to compare against a stored value. This picks the side
    ' factor passed to each Jetty call.
    If If(AppState.ActiveFan.Vorgabe.Ausführung.Doppelseitig, 1, 0) = PayloadReader.ReadInt32(73832) Then
        sideFactor = PayloadReader.ReadSingle(73836)
    Else
        sideFactor = PayloadReader.ReadSingle(73840)
    End If
    ' The Regelung test below reads the points through BP and BP1, so they must be assigned first.
    AppState.ActiveFan.nBP = AppState.PointCount
    AppState.ActiveFan.BP = AppState.OperatingPoints
    AppState.ActiveFan.BP1 = AppState.MaxPointIndex
    ' Curve work runs only when both selected slots have a Kenntyp above the stored thresholds.
    If (kennwerte(PayloadReader.ReadInt32(73844)).Kenntyp > PayloadReader.ReadInt32(73848)) And (kennwerte(PayloadReader.ReadInt32(73852)).Kenntyp > PayloadReader.ReadInt32(73856)) Then
        AppState.ActiveFan.Kennlinie.nWINKELBP = AppState.PointCount
        AppState.ActiveFan.dphi = PayloadReader.ReadSingle(73860)
        AppState.ActiveFan.dpsi = PayloadReader.ReadSingle(73864)
        ' For this Regelung value, a pass that also calls Sentinel1524 and InstanceHolder110 runs
        ' first. Regelung is then overwritten before the common pass.
        If AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Vorgabe.Regelung = PayloadReader.ReadInt32(73868) Then
            Jetty.Invoke(AppState.OutputService, kennwerte, AppState.AirData, sideFactor, AppState.ActiveFan.Kennlinie, AppState.ActiveFan.dphi, AppState.ActiveFan.dpsi)
            HandleSlot079.Invoke(AppState.OutputService, AppState.ActiveFan)
            Sentinel1524.Invoke(AppState.OutputService, AppState.ActiveFan, AppState.MaxPointIndex)
            InstanceHolder110.Invoke(AppState.OutputService, AppState.ActiveFan, AppState.AirData, Gravel.Invoke(SentinelHolder065.Invoke(AppState.CatalogDataSet), TextResources.GetResource(34)), AppState.PathSettings)
            AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Vorgabe.Regelung = PayloadReader.ReadInt32(73872)
        End If
        ' The common pass repeats Jetty and HandleSlot079, then calls HandleSlot024. IsValid is
        ' set only after it.
        Jetty.Invoke(AppState.OutputService, kennwerte, AppState.AirData, sideFactor, AppState.ActiveFan.Kennlinie, AppState.ActiveFan.dphi, AppState.ActiveFan.dpsi)
        HandleSlot079.Invoke(AppState.OutputService, AppState.ActiveFan)
        HandleSlot024.Invoke(AppState.OutputService, AppState.ActiveFan)
        AppState.IsValid = PayloadReader.ReadInt32(73876) <> 0
    Else
        ' Without both records, no curve routine runs and IsValid takes a separate stored flag.
        AppState.IsValid = PayloadReader.ReadInt32(73880) <> 0
    End If
    End Sub
End Module
End Namespace
