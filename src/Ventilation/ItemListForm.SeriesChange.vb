' Keeps a set of six controls on the item list form in step with one controlling control
' (Sentinel0863) and with the series-related state in AppState. OnSeriesChanged switches to a
' series: it resets the specification and fan data, stores the two input values in _limitValueA
' and _heightScale, updates the chart and recalculates. OnFormLoad later writes those two stored
' fields back into the input controls. It also re-applies the same control states and chart
' update, but only when the controlling control's state matches a stored flag.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores control states when the form loads, then conditionally restores the two inputs and
    ''' redraws the chart.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' When NVent already holds the stored series value, the six controls follow the state read
        ' from Sentinel0863 through SentinelHolder030, as OnSeriesChanged leaves them.
        If AppState.FanList.NVent = PayloadReader.ReadInt32(43176) Then
            ControlChecker.Invoke(OptionSlot.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
            ControlChecker.Invoke(SentinelHolder140.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
            ControlChecker.Invoke(HandleSlot033.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
            ControlChecker.Invoke(HandleSlot013.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
            ControlChecker.Invoke(Sentinel0832.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
            ControlChecker.Invoke(HandleSlot058.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
        Else
            ' Otherwise each of the six controls gets its own stored flag, where any non-zero
            ' stored integer means True.
            ControlChecker.Invoke(OptionSlot.Invoke(Me), PayloadReader.ReadInt32(43180) <> 0)
            ControlChecker.Invoke(SentinelHolder140.Invoke(Me), PayloadReader.ReadInt32(43184) <> 0)
            ControlChecker.Invoke(HandleSlot033.Invoke(Me), PayloadReader.ReadInt32(43188) <> 0)
            ControlChecker.Invoke(HandleSlot013.Invoke(Me), PayloadReader.ReadInt32(43192) <> 0)
            ControlChecker.Invoke(Sentinel0832.Invoke(Me), PayloadReader.ReadInt32(43196) <> 0)
            ControlChecker.Invoke(HandleSlot058.Invoke(Me), PayloadReader.ReadInt32(43200) <> 0)
        End If

        ' The Boolean state is mapped to 1 or 0 so it can be compared with a stored integer.
        If If(SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(43204) Then
            ' Writes back the values that OnSeriesChanged captured, formatted by DecimalToText.
            HandleSlot139.Invoke(ValueSlot.Invoke(Me), DecimalToText.Apply(_limitValueA))
            AppState.PriceMatrix(PayloadReader.ReadInt32(43208), PayloadReader.ReadInt32(43212)) = 0
            HandleSlot139.Invoke(NectarAnchor.Invoke(Me), DecimalToText.Apply(_heightScale))

            AppState.WeightMatrix(PayloadReader.ReadInt32(43216), PayloadReader.ReadInt32(43220)) = 0
            ' The control values go into XPunkt and YPunkt before UpdateChart and Render, so the
            ' chart draws the current inputs.
            With My.Forms.FrmAnzeige.DisplayPanel
                Sentinel1314.Apply(AppState.FanList.XPunkt, PayloadReader.ReadInt32(43224), PayloadReader.ReadInt32(43228), InstanceHolder452.Apply(ControlHost.Invoke(ValueSlot.Invoke(Me))))
                AppState.FanList.YPunkt(PayloadReader.ReadInt32(43232)) = InstanceHolder452.Apply(ControlHost.Invoke(NectarAnchor.Invoke(Me)))
                .UpdateChart(PayloadReader.ReadInt32(43236))
                .Render(PayloadReader.ReadInt32(43240))
            End With

        End If
    End Sub
    ''' <summary>
    ''' Switches to a series: it resets the fan and specification data, captures the inputs, updates
    ''' the chart and recalculates.
    ''' </summary>
    Private Sub OnSeriesChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Forms.FrmAnzeige.DisplayPanel.LoadSettings(PayloadReader.ReadInt32(43244) <> 0)

        ' The reference fan is copied into the comparison slot before NVent and the specification
        ' slot are overwritten.
        AppState.CompareFan = AppState.ReferenceFan
        AppState.FanList.NVent = PayloadReader.ReadInt32(43248)
        ' The slot at ActivePointCount receives another entry, and then only that slot's BAUREIHE
        ' is blanked.
        AppState.SpecificationList(AppState.ActivePointCount) = AppState.SpecificationList(PayloadReader.ReadInt32(43252))
        AppState.SpecificationList(AppState.ActivePointCount).BAUREIHE = ""

        ' These two fields are what OnFormLoad later writes back into ValueSlot and NectarAnchor.
        _limitValueA = SelfHolder113.Apply(ControlHost.Invoke(ValueSlot.Invoke(Me)))
        _heightScale = SelfHolder113.Apply(ControlHost.Invoke(NectarAnchor.Invoke(Me)))

        ' Larch receives the specification and fan lists after they have been modified above.
        Larch.Invoke(AppState.OutputService, AppState.SpecificationList, AppState.FanList)

        With My.Forms.FrmAnzeige.DisplayPanel
            Sentinel1314.Apply(AppState.FanList.XPunkt, PayloadReader.ReadInt32(43256), PayloadReader.ReadInt32(43260), InstanceHolder452.Apply(ControlHost.Invoke(ValueSlot.Invoke(Me))))
            AppState.FanList.YPunkt(PayloadReader.ReadInt32(43264)) = InstanceHolder452.Apply(ControlHost.Invoke(NectarAnchor.Invoke(Me)))
            .UpdateChart(PayloadReader.ReadInt32(43268))
            .Render(PayloadReader.ReadInt32(43272))
        End With

        ' Recalculation runs last, after the chart inputs are set, and passes Nothing as both
        ' sender and event args.
        _calculator.OnRecalculate(Nothing, Nothing)

        ' The controlling state is set first, so the six calls below copy this new value.
        ControlChecker.Invoke(Sentinel0863.Invoke(Me), PayloadReader.ReadInt32(43276) <> 0)
        ControlChecker.Invoke(OptionSlot.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
        ControlChecker.Invoke(SentinelHolder140.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
        ControlChecker.Invoke(HandleSlot033.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
        ControlChecker.Invoke(HandleSlot013.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
        ControlChecker.Invoke(Sentinel0832.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))
        ControlChecker.Invoke(HandleSlot058.Invoke(Me), SentinelHolder030.Invoke(Sentinel0863.Invoke(Me)))

    End Sub
End Class
End Namespace
