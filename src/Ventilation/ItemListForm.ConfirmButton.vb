' Handles the confirm action of a form that edits a fan's data, branching on the current page
' index to set check flags, recalculate or reload material data, and refresh the shared grid. It
' first decides whether to go on at all: after a successful load it either shows a message and
' takes a stored flag, or lets LoadProjectData decide. Each branch fills the form-level
' _checkStates array, passes it to ApplyControlStates, and then calls
' ConsoleMaterials.ConfigureGrid before RefreshGrid. Afterwards it gathers matching entries of the
' compare fan's console error list into one message box. The handler reads every numeric constant
' from PayloadReader at a fixed offset rather than writing it as a literal.
Namespace Ventilation
Partial Class ItemListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on AppState.CompareFan as the fan being edited and copies some of its data into
    ''' AppState.ActiveFan; which branch runs depends only on _currentIndex, which this handler
    ''' reads but never changes.
    ''' </summary>
    Private Sub ConfirmButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' _checkStates is recreated on every click with a length read from the payload, so flags
        ' from an earlier click are dropped; every index written below must be smaller than that
        ' length or an IndexOutOfRangeException is raised.
        _checkStates = New Boolean(PayloadReader.ReadInt32(41996) - 1) {}
        Dim index As Integer
        Dim previousDiameter As Decimal
        ' proceed keeps this stored default when no load has succeeded, because the check below is
        ' then skipped.
        Dim proceed As Boolean = CBool(PayloadReader.ReadInt32(42000))

        If AppState.LoadSucceeded Then
            ' The condition is built from the fan dataset, two resource strings, a stored index
            ' and the current user's name; when it holds, a message is shown and proceed takes a
            ' stored flag, otherwise LoadProjectData's result decides.
            If BooleanConverter.Invoke(Aspen2.Invoke(AppState.ShowPreview, InstanceHolder0562.Invoke(RowValueReader.Execute(SingletonHolder0582.Execute(Sentinel1274.Execute(Gravel.Execute(SentinelHolder065.Execute(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(42004)), TextResources.GetResource(6617)), AppState.CurrentUserData.Benutzername, CBool(PayloadReader.ReadInt32(42008))))) Then
                OnyxBeacon.Invoke(TextResources.GetResource(22332), CType(PayloadReader.ReadInt32(42012), MsgBoxStyle), TextResources.GetResource(11345))
                proceed = CBool(PayloadReader.ReadInt32(42016))
            Else
                proceed = ProjectOperations.LoadProjectData()
            End If
        End If
        If proceed Then
            ' Called with Jetty2(Me) before the page work and again after it with a different
            ' second value, so the two calls bracket whichever branch runs.
            HandleSlot118.Execute(Jetty2.Execute(Me), Sentinel0923.Invoke())
            Dim messages As String
            ' Exact-index branch: sets a run of flags in a loop plus five single flags, applies
            ' them, drops zero-mass materials, and configures and refreshes the grid only when
            ' AppState.IsValid.
            If _currentIndex = PayloadReader.ReadInt32(42020) Then
                ' Start, end and step are read separately, and every index the loop reaches must
                ' lie inside _checkStates.
                For index = PayloadReader.ReadInt32(42024) To PayloadReader.ReadInt32(42036) Step PayloadReader.ReadInt32(42032)
                    _checkStates(index) = CBool(PayloadReader.ReadInt32(42028))
                Next
                _checkStates(PayloadReader.ReadInt32(42040)) = CBool(PayloadReader.ReadInt32(42044))
                _checkStates(PayloadReader.ReadInt32(42048)) = CBool(PayloadReader.ReadInt32(42052))
                _checkStates(PayloadReader.ReadInt32(42056)) = CBool(PayloadReader.ReadInt32(42060))
                _checkStates(PayloadReader.ReadInt32(42064)) = CBool(PayloadReader.ReadInt32(42068))
                _checkStates(PayloadReader.ReadInt32(42072)) = CBool(PayloadReader.ReadInt32(42076))
                Call ApplyControlStates(_checkStates)
                ConsoleMaterials.ClearZeroMassMaterials(AppState.CompareFan)
                If AppState.IsValid Then
                    ConsoleMaterials.ConfigureGrid()
                    ConsoleMaterials.RefreshGrid()
                End If
                InstanceHolder041.Invoke(Talon.Invoke(Me), PayloadReader.ReadInt32(42080))
            ElseIf _currentIndex = PayloadReader.ReadInt32(42084) Then
                ' Changes _list._isActive arithmetically: CInt(True) is -1 and CInt(False) is 0,
                ' that number is offset and scaled by stored values, and CBool turns any nonzero
                ' result into True.
                _list._isActive = CBool((CInt(_list._isActive) + PayloadReader.ReadInt32(42092)) * PayloadReader.ReadInt32(42096))
                ' The new flag is passed on at once, before the caption is chosen from it.
                Sentinel1213.Execute(_list, _list._isActive)
                ' The caption depends on the flag, and only the other case recalculates motor and
                ' air data.
                If If(_list._isActive, 1, 0) = PayloadReader.ReadInt32(42104) Then
                    Velvet.SetContent(Jetty2.Execute(Me), AppState.Settings.capt(PayloadReader.ReadInt32(42108)))
                Else
                    Velvet.SetContent(Jetty2.Execute(Me), AppState.Settings.capt(PayloadReader.ReadInt32(42112)))
                    With AppState.CompareFan
                        Dim powerText As String = Fuchsia.Invoke(.Motor.Leistung)
                        Sentinel0512.Execute(_list, .Motor)
                        ' PM is the motor Leistung times a stored Single; the product is computed
                        ' before conversion to Decimal, so it carries only that precision.
                        .LufttechnischeDaten.PM = CDec(.Motor.Leistung * PayloadReader.ReadSingle(42116))
                        Dim wheel As RVent1.Laufrad1 = Sentinel1404.Invoke()
                        Sentinel0063.Execute(wheel, AppState.CompareFan)
                        AppState.ActiveFan.LufttechnischeDaten = AppState.CompareFan.LufttechnischeDaten
                        AppState.ActiveFan.Motor = AppState.CompareFan.Motor
                        With .LufttechnischeDaten
                            ' Pnsoll is the motor Leistung divided by the value InstanceHolder045
                            ' gives for Nb, and it is then handed with the wheel, the build form
                            ' and the path settings to Dowel.
                            .Pnsoll = CDec(AppState.CompareFan.Motor.Leistung / InstanceHolder045.Invoke(.Nb))
                            Call Dowel.Execute(wheel, .PnNr, .Pnist, .Pnsoll, .MAusführung, AppState.CompareFan.Vorgabe.BAUFORM, AppState.PathSettings)
                        End With
                    End With
                    For index = PayloadReader.ReadInt32(42120) To PayloadReader.ReadInt32(42132) Step PayloadReader.ReadInt32(42128)
                        _checkStates(index) = CBool(PayloadReader.ReadInt32(42124))
                    Next
                    _checkStates(PayloadReader.ReadInt32(42136)) = CBool(PayloadReader.ReadInt32(42140))
                    _checkStates(PayloadReader.ReadInt32(42144)) = CBool(PayloadReader.ReadInt32(42148))
                    _checkStates(PayloadReader.ReadInt32(42152)) = CBool(PayloadReader.ReadInt32(42156))
                    _checkStates(PayloadReader.ReadInt32(42160)) = CBool(PayloadReader.ReadInt32(42164))
                    _checkStates(PayloadReader.ReadInt32(42168)) = CBool(PayloadReader.ReadInt32(42172))
                    _checkStates(PayloadReader.ReadInt32(42176)) = CBool(PayloadReader.ReadInt32(42180))
                    Call ApplyControlStates(_checkStates)
                    ' Air data is written before ConfigureGrid and RefreshGrid, keeping the same
                    ' order the other branches use.
                    ConsoleMaterials.WriteAirDataParameters()
                    ConsoleMaterials.ConfigureGrid()
                    ConsoleMaterials.RefreshGrid()
                    InstanceHolder041.Invoke(Talon.Invoke(Me), PayloadReader.ReadInt32(42184))
                End If
            ElseIf If(_currentIndex < PayloadReader.ReadInt32(42188), 1, 0) = PayloadReader.ReadInt32(42192) Then
                For index = PayloadReader.ReadInt32(42196) To PayloadReader.ReadInt32(42208) Step PayloadReader.ReadInt32(42204)
                    _checkStates(index) = CBool(PayloadReader.ReadInt32(42200))
                Next
                _checkStates(PayloadReader.ReadInt32(42212)) = CBool(PayloadReader.ReadInt32(42216))
                _checkStates(PayloadReader.ReadInt32(42220)) = CBool(PayloadReader.ReadInt32(42224))
                _checkStates(PayloadReader.ReadInt32(42228)) = CBool(PayloadReader.ReadInt32(42232))
                _checkStates(PayloadReader.ReadInt32(42236)) = CBool(PayloadReader.ReadInt32(42240))
                _checkStates(PayloadReader.ReadInt32(42244)) = CBool(PayloadReader.ReadInt32(42248))
                ' Material defaults are applied to CompareFan before any sub-step reads or
                ' rewrites its wheel dimensions.
                Call ConsoleMaterials.ApplyMaterialDefaults(AppState.CompareFan)
                If _currentIndex = PayloadReader.ReadInt32(42252) Then
                    ' The four dimension boxes are checked against D1s, D2s, b1 and b2 only when
                    ' this test of a form control holds.
                    If InstanceHolder0712.Execute(IrisLantern.Execute(Me)) Then
                        With AppState.CompareFan.Laufrad.Masse
                            ' Each of these four tests refills one box from its stored dimension,
                            ' scaled by Sentinel0454 with a stored factor, when the box's value is
                            ' not at or below a stored threshold; Not(x <= t) is also true when x
                            ' is NaN.
                            If If(Not (InstanceHolder1292.Invoke(ControlHost.Execute(OnyxAnchor.Execute(Me))) <= PayloadReader.ReadDouble(42256)), 1, 0) = PayloadReader.ReadInt32(42264) Then
                                HandleSlot139.Execute(OnyxAnchor.Execute(Me), DecimalToText.Invoke(Sentinel0454.Invoke(.D1s, CDec(PayloadReader.ReadInt32(42268)))))
                            End If
                            If If(Not (InstanceHolder1292.Invoke(ControlHost.Execute(TxtLrd2sAccessor.Execute(Me))) <= PayloadReader.ReadDouble(42272)), 1, 0) = PayloadReader.ReadInt32(42280) Then
                                HandleSlot139.Execute(TxtLrd2sAccessor.Execute(Me), DecimalToText.Invoke(Sentinel0454.Invoke(.D2s, CDec(PayloadReader.ReadInt32(42284)))))
                            End If
                            If If(Not (InstanceHolder1292.Invoke(ControlHost.Execute(CedarVault.Execute(Me))) <= PayloadReader.ReadDouble(42288)), 1, 0) = PayloadReader.ReadInt32(42296) Then
                                HandleSlot139.Execute(CedarVault.Execute(Me), DecimalToText.Invoke(Sentinel0454.Invoke(.b1, CDec(PayloadReader.ReadInt32(42300)))))
                            End If
                            If If(Not (InstanceHolder1292.Invoke(ControlHost.Execute(SingletonHolder001.Execute(Me))) <= PayloadReader.ReadDouble(42304)), 1, 0) = PayloadReader.ReadInt32(42312) Then
                                HandleSlot139.Execute(SingletonHolder001.Execute(Me), DecimalToText.Invoke(Sentinel0454.Invoke(.b2, CDec(PayloadReader.ReadInt32(42316)))))
                            End If
                            ' Or, unlike OrElse, evaluates all four comparisons; if any box
                            ' differs from its scaled model value, all four dimensions are read
                            ' back from the boxes and a flag is set.
                            If DecimalComparer.Invoke(SelfHolder113.Invoke(ControlHost.Execute(OnyxAnchor.Execute(Me))), Sentinel0454.Invoke(.D1s, CDec(PayloadReader.ReadInt32(42320)))) <> 0 Or DecimalComparer.Invoke(SelfHolder113.Invoke(ControlHost.Execute(TxtLrd2sAccessor.Execute(Me))), Sentinel0454.Invoke(.D2s, CDec(PayloadReader.ReadInt32(42328)))) <> 0 Or DecimalComparer.Invoke(SelfHolder113.Invoke(ControlHost.Execute(CedarVault.Execute(Me))), Sentinel0454.Invoke(.b1, CDec(PayloadReader.ReadInt32(42336)))) <> 0 Or DecimalComparer.Invoke(SelfHolder113.Invoke(ControlHost.Execute(SingletonHolder001.Execute(Me))), Sentinel0454.Invoke(.b2, CDec(PayloadReader.ReadInt32(42344)))) <> 0 Then
                                ' Each dimension is the box value divided by its own stored Single
                                ' factor, converted to Decimal.
                                .D1s = CDec(InstanceHolder452.Invoke(ControlHost.Execute(OnyxAnchor.Execute(Me))) / PayloadReader.ReadSingle(42352))
                                .D2s = CDec(InstanceHolder452.Invoke(ControlHost.Execute(TxtLrd2sAccessor.Execute(Me))) / PayloadReader.ReadSingle(42356))
                                .b1 = CDec(InstanceHolder452.Invoke(ControlHost.Execute(CedarVault.Execute(Me))) / PayloadReader.ReadSingle(42360))
                                .b2 = CDec(InstanceHolder452.Invoke(ControlHost.Execute(SingletonHolder001.Execute(Me))) / PayloadReader.ReadSingle(42364))
                                _checkStates(PayloadReader.ReadInt32(42368)) = CBool(PayloadReader.ReadInt32(42372))
                                ' A second flag is set only when the state read through Gulf(Me)
                                ' is true.
                                If BoolValueReader.Execute(Gulf.Execute(Me)) Then _checkStates(PayloadReader.ReadInt32(42376)) = CBool(PayloadReader.ReadInt32(42380))
                            End If
                        End With
                    End If
                    ' The shaft diameter is saved before LoadMaterials so that a change made by
                    ' that call can be detected; only a changed Welle.D sets the extra flag.
                    If If(_checkStates(PayloadReader.ReadInt32(42384)), 1, 0) = PayloadReader.ReadInt32(42388) Then
                        previousDiameter = AppState.CompareFan.Welle.D
                        Call ConsoleMaterials.LoadMaterials()
                        If DecimalComparer.Invoke(previousDiameter, AppState.CompareFan.Welle.D) <> 0 Then _checkStates(PayloadReader.ReadInt32(42396)) = CBool(PayloadReader.ReadInt32(42400))
                    End If
                ElseIf _currentIndex = PayloadReader.ReadInt32(42404) Then
                    ' The other exact indices inside the range each set one flag and call a
                    ' different loader.
                    _checkStates(PayloadReader.ReadInt32(42408)) = CBool(PayloadReader.ReadInt32(42412))
                    Call ConsoleMaterials.LoadMaterials2()
                ElseIf _currentIndex = PayloadReader.ReadInt32(42416) Then
                    _checkStates(PayloadReader.ReadInt32(42420)) = CBool(PayloadReader.ReadInt32(42424))
                    Call ConsoleMaterials.ApplyMaterialNames()
                End If
                ' Shared tail of the range branch: flags are applied, zero-mass materials cleared,
                ' and one of three report builders chosen by index before the grid is configured
                ' and refreshed.
                Call ApplyControlStates(_checkStates)
                ConsoleMaterials.ClearZeroMassMaterials(AppState.CompareFan)
                If _currentIndex = PayloadReader.ReadInt32(42428) Then
                    ConsoleMaterials.BuildReport()
                ElseIf _currentIndex = PayloadReader.ReadInt32(42432) Then
                    ConsoleMaterials.BuildMaterialGrid()
                ElseIf _currentIndex = PayloadReader.ReadInt32(42436) Then
                    ConsoleMaterials.FillWeightReport()
                End If
                ConsoleMaterials.ConfigureGrid()
                ConsoleMaterials.RefreshGrid()
                InstanceHolder041.Invoke(Talon.Invoke(Me), PayloadReader.ReadInt32(42440))
            End If
            ' Second call, with the value from HandleSlot146; it also runs when no page branch
            ' matched.
            HandleSlot118.Execute(Jetty2.Execute(Me), HandleSlot146.Invoke())
            ' messages starts empty, so the box below appears only if at least one error entry was
            ' added.
            messages = ""
            ' The error list is scanned only when DriftLantern's test of Fehler gives the stored
            ' result and the bound SentinelHolder141 returns exceeds a stored minimum.
            If If(DriftLantern.Invoke(AppState.CompareFan.Konsole.Fehler), 1, 0) = PayloadReader.ReadInt32(42444) Then
                If SentinelHolder141.Invoke(AppState.CompareFan.Konsole.Fehler, PayloadReader.ReadInt32(42448)) > PayloadReader.ReadInt32(42452) Then
                    ' Up to the bound returned for the stored dimension, each entry whose test
                    ' against a resource string gives the stored result adds a rewritten copy of
                    ' itself, which HandleSlot012 joins to messages with another resource string.
                    For index = PayloadReader.ReadInt32(42460) To SentinelHolder141.Invoke(AppState.CompareFan.Konsole.Fehler, PayloadReader.ReadInt32(42456)) Step PayloadReader.ReadInt32(42488)
                        If SingletonHolder0102.Invoke(Jigsaw.Invoke(AppState.CompareFan.Konsole.Fehler(index), PayloadReader.ReadInt32(42464)), TextResources.GetResource(22411), CBool(PayloadReader.ReadInt32(42468))) = PayloadReader.ReadInt32(42472) Then
                            messages = HandleSlot012.Invoke(messages, TextResources.GetResource(3905), SingletonHolder151.Invoke(AppState.CompareFan.Konsole.Fehler(index), TextResources.GetResource(22411), "", PayloadReader.ReadInt32(42476), PayloadReader.ReadInt32(42480), CType(PayloadReader.ReadInt32(42484), CompareMethod)))
                        End If
                    Next index
                End If
            End If
            ' A nonzero comparison with the empty string means messages holds text, and only then
            ' are the collected errors shown under a resource title.
            If SingletonHolder0102.Invoke(messages, "", CBool(PayloadReader.ReadInt32(42492))) <> 0 Then
                Dim answer As MsgBoxResult = OnyxBeacon.Invoke(messages, CType(PayloadReader.ReadInt32(42500), MsgBoxStyle), TextResources.GetResource(6680))
            End If
        End If

    End Sub

End Class
End Namespace
