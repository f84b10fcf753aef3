' Reads a fan specification from ItemListForm into AppState.CompareFan, runs a fan selection on it
' in a loop, and publishes the accepted result. When the option flag tested first is not set, only
' the pole-pair count is refreshed on CompareFan. The loop calls FanSelector.Select with one
' impeller object, shows the fan's messages and decides whether to stop. In one case it
' recalculates the pressure and retries. On acceptance it applies the price and weight matrices
' around the evaluation and limit check, copies CompareFan into ActiveFan, and writes results back
' to ItemListForm and FrmAnzeige. It then sets the control mode of the operating points and calls
' InitializeCharacteristics, and finally shows the elapsed tick count in a label.
Namespace Ventilation
    Partial Friend Module FanCalculator
        ''' <summary>
        ''' Most inputs come from AppState and the two forms rather than from the parameters. The
        ''' options array is indexed with positions read from PayloadReader, so it must be long
        ''' enough for those indexes. margin reaches only Sentinel062.Evaluate, seriesIndex only
        ''' InitializeCharacteristics, and pointIndex is not read in this method.
        ''' </summary>
        Public Sub RecalculateSettings(ByVal seriesIndex As Integer, ByVal pointIndex As Integer, ByVal options() As Boolean, ByVal margin As Decimal)
            ' This sets IsInitialized from a payload flag before any input is read. The acceptance
            ' branch later overwrites it with its own payload flag.
            AppState.IsInitialized = PayloadReader.ReadInt32(72864) <> 0

            ' index is reused as the loop variable of the message loops and of both
            ' operating-point loops, so a value from one loop never carries into the next.
            Dim index As Integer, attempt As Integer
            ' hasError and done start as False by Visual Basic default. hasError is only ever set
            ' inside the message loop, never cleared, so once it is set it stays set for every
            ' later pass of the selection loop.
            Dim hasError As Boolean, done As Boolean
            Dim startTicks As Integer, endTicks As Integer
            ' A single impeller is created before the loop. The same object is then passed to the
            ' selector, the matrix step, Evaluate and CheckLimits on every pass.
            Dim impeller As RVent1.Laufrad1

            ' The form is read in full only when the option element picked by a payload index,
            ' taken as 1 or 0, equals a payload value. Otherwise only the pole-pair count is
            ' refreshed, and CompareFan keeps whatever it held from earlier calls.
            If If(options(PayloadReader.ReadInt32(72868)), 1, 0) = PayloadReader.ReadInt32(72872) Then
                ' CompareFan starts from ReferenceFan, so every field not read from the form below
                ' keeps the reference value. ActiveFan keeps its fan until one is accepted below.
                AppState.CompareFan = AppState.ReferenceFan
                ' Input validation runs before any field is read, so every read below sees the
                ' form after validation.
                My.Forms.ItemListForm.ValidateInput()
                ' IsPrinting is later one of the three conditions that decide whether the pressure
                ' is scaled for free inlet and recalculated between passes.
                AppState.IsPrinting = SentinelHolder030.IsChecked(Sentinel0863.GetControl(My.Forms.ItemListForm))
                With AppState.CompareFan.Vorgabe
                    ' The flow text is converted to Double, divided by a payload Single and then
                    ' converted to Decimal. If that divisor is zero, the Double is infinite or NaN
                    ' and CDec raises an OverflowException.
                    .V1 = CDec(InstanceHolder452.ToDouble(ControlHost.GetText(FlowRateField.GetControl(My.Forms.ItemListForm))) / PayloadReader.ReadSingle(72876))
                    ' dPt can change twice more: it is scaled for free inlet after the form is
                    ' read, and it is recalculated by Sentinel107.Calculate between selection
                    ' passes.
                    .dPt = CDec(InstanceHolder452.ToDouble(ControlHost.GetText(NectarAnchor.GetControl(My.Forms.ItemListForm))) * PayloadReader.ReadSingle(72880))
                    ' An empty speed field yields Nb = 0 and is never passed to the integer
                    ' conversion, which is only reached for non-empty text.
                    If SingletonHolder0102.Compare(ControlHost.GetText(Ixora.GetControl(My.Forms.ItemListForm)), "", PayloadReader.ReadInt32(72884) <> 0) = PayloadReader.ReadInt32(72888) Then
                        .Nb = 0
                    Else
                        .Nb = CDec(Sentinel0802.ToInteger(ControlHost.GetText(Ixora.GetControl(My.Forms.ItemListForm))))
                    End If
                    .T1 = CDec(InstanceHolder452.ToDouble(ControlHost.GetText(InstanceHolder0910.GetControl(My.Forms.ItemListForm))))
                    .TBmax = CDec(InstanceHolder452.ToDouble(ControlHost.GetText(Sentinel0504.GetControl(My.Forms.ItemListForm))))
                    ' The frequency text is rounded as a Double first, so CInt receives a whole
                    ' number rather than applying its own rounding to the raw value.
                    .Frequenz = CInt(SingletonHolder1222.Round(InstanceHolder452.ToDouble(ControlHost.GetText(FrequencyField.GetControl(My.Forms.ItemListForm)))))
                    .Polpaarzahl = Sentinel0802.ToInteger(ControlTextReader.GetText(SingletonHolder0952.GetControl(My.Forms.ItemListForm)))
                    ' BAUFORM must be stored before the next line, because the drive type is taken
                    ' as the left part of BAUFORM with a length read from the payload.
                    AppState.CompareFan.Vorgabe.BAUFORM = ControlTextReader.GetText(DesignField.GetControl(My.Forms.ItemListForm))
                    .Antriebsart = Jigsaw.LeftPart(AppState.CompareFan.Vorgabe.BAUFORM, PayloadReader.ReadInt32(72892))
                    ' Two specific prefixes are replaced by other resource texts. Any other prefix
                    ' stays as the drive type unchanged.
                    If SingletonHolder0102.Compare(.Antriebsart, TextResources.GetResource(10529), PayloadReader.ReadInt32(72896) <> 0) = PayloadReader.ReadInt32(72900) Then
                        .Antriebsart = TextResources.GetResource(10526)
                    ElseIf SingletonHolder0102.Compare(.Antriebsart, TextResources.GetResource(6175), PayloadReader.ReadInt32(72904) <> 0) = PayloadReader.ReadInt32(72908) Then
                        .Antriebsart = TextResources.GetResource(10493)
                    End If
                    ' D2VAR later controls whether the FrmAnzeige option tested last can be kept
                    ' when the control mode of the operating points is set.
                    .D2VAR = SentinelHolder030.IsChecked(Reef.GetControl(My.Forms.ItemListForm))
                End With

                With AppState.CompareFan.Vorgabe.Ausführung
                    .LBA = ControlTextReader.GetText(SentinelHolder103.GetControl(My.Forms.ItemListForm))
                    .EVar = ControlTextReader.GetText(Iris2.GetControl(My.Forms.ItemListForm))
                    .LVRE = ControlTextReader.GetText(Sentinel1444.GetControl(My.Forms.ItemListForm))
                    ' Transport depends only on whether the left part of the LVRE text matches a
                    ' resource text. The payload supplies both the prefix length and the two
                    ' possible values.
                    If SingletonHolder0102.Compare(Jigsaw.LeftPart(.LVRE, PayloadReader.ReadInt32(72912)), TextResources.GetResource(13420), PayloadReader.ReadInt32(72916) <> 0) = PayloadReader.ReadInt32(72920) Then
                        .Transport = PayloadReader.ReadInt32(72924) <> 0
                    Else
                        .Transport = PayloadReader.ReadInt32(72928) <> 0
                    End If
                    ' These three flags are only assigned when their box is checked. An unchecked
                    ' box does not clear them, so they keep the value copied from ReferenceFan.
                    If SentinelHolder030.IsChecked(SentinelHolder058.GetControl(My.Forms.ItemListForm)) Then .LVRE1x = PayloadReader.ReadInt32(72932) <> 0
                    If SentinelHolder030.IsChecked(SecondCheckBoxRef.GetControl(My.Forms.ItemListForm)) Then .LVRE2x = PayloadReader.ReadInt32(72936) <> 0
                    If SentinelHolder030.IsChecked(BasaltLedger.GetControl(My.Forms.ItemListForm)) Then .LVRE3x = PayloadReader.ReadInt32(72940) <> 0
                    ' ATEX, FEPA and Blocklager are integers. Each takes one of two payload
                    ' values, depending on whether its checkbox state as 1 or 0 equals a further
                    ' payload value.
                    If If(SentinelHolder030.IsChecked(AtexField.GetControl(My.Forms.ItemListForm)), 1, 0) = PayloadReader.ReadInt32(72944) Then
                        .ATEX = PayloadReader.ReadInt32(72948)
                    Else
                        .ATEX = PayloadReader.ReadInt32(72952)
                    End If
                    If If(SentinelHolder030.IsChecked(FepaField.GetControl(My.Forms.ItemListForm)), 1, 0) = PayloadReader.ReadInt32(72956) Then
                        .FEPA = PayloadReader.ReadInt32(72960)
                    Else
                        .FEPA = PayloadReader.ReadInt32(72964)
                    End If
                    If If(SentinelHolder030.IsChecked(Sentinel0134.GetControl(My.Forms.ItemListForm)), 1, 0) = PayloadReader.ReadInt32(72968) Then
                        .Blocklager = PayloadReader.ReadInt32(72972)
                    Else
                        .Blocklager = PayloadReader.ReadInt32(72976)
                    End If
                    .LVSR1 = SentinelHolder030.IsChecked(FourthCheckBoxRef.GetControl(My.Forms.ItemListForm))
                    .LVSR2 = SentinelHolder030.IsChecked(FifthCheckBoxRef.GetControl(My.Forms.ItemListForm))
                    .SFVar = ControlTextReader.GetText(InstanceHolder047.GetControl(My.Forms.ItemListForm))

                    ' The SFVar text selects the branch. The first and third texts read beta1 and
                    ' beta2 from separate fields. The second copies beta1 into beta2. The second
                    ' and third also set n_log. If none matches and the Eaves box is checked, only
                    ' SZ is read. If nothing applies, beta1, beta2 and SZ keep their earlier
                    ' values.
                    If SingletonHolder0102.Compare(.SFVar, TextResources.GetResource(13497), PayloadReader.ReadInt32(72980) <> 0) = PayloadReader.ReadInt32(72984) Then
                        .beta1 = CDec(InstanceHolder452.ToDouble(ControlHost.GetText(InstanceHolder432.GetControl(My.Forms.ItemListForm))))
                        .beta2 = CDec(InstanceHolder452.ToDouble(ControlHost.GetText(InstanceHolder87.GetControl(My.Forms.ItemListForm))))
                        ' SZ belongs to Vorgabe rather than to Ausführung, so it is written
                        ' through the full path from inside this With block.
                        AppState.CompareFan.Vorgabe.SZ = Sentinel0802.ToInteger(ControlHost.GetText(Sentinel0034.GetControl(My.Forms.ItemListForm)))
                    ElseIf SingletonHolder0102.Compare(.SFVar, TextResources.GetResource(13537), PayloadReader.ReadInt32(72988) <> 0) = PayloadReader.ReadInt32(72992) Then
                        .beta1 = CDec(InstanceHolder452.ToDouble(ControlHost.GetText(InstanceHolder432.GetControl(My.Forms.ItemListForm))))
                        .beta2 = .beta1
                        AppState.CompareFan.Vorgabe.SZ = Sentinel0802.ToInteger(ControlHost.GetText(Sentinel0034.GetControl(My.Forms.ItemListForm)))
                        .n_log = PayloadReader.ReadInt32(72996)
                    ElseIf SingletonHolder0102.Compare(.SFVar, TextResources.GetResource(13550), PayloadReader.ReadInt32(73000) <> 0) = PayloadReader.ReadInt32(73004) Then
                        .beta1 = CDec(InstanceHolder452.ToDouble(ControlHost.GetText(InstanceHolder432.GetControl(My.Forms.ItemListForm))))
                        .beta2 = CDec(InstanceHolder452.ToDouble(ControlHost.GetText(InstanceHolder87.GetControl(My.Forms.ItemListForm))))
                        AppState.CompareFan.Vorgabe.SZ = Sentinel0802.ToInteger(ControlHost.GetText(Sentinel0034.GetControl(My.Forms.ItemListForm)))
                        .n_log = PayloadReader.ReadInt32(73008)
                    ElseIf SentinelHolder030.IsChecked(Eaves.GetControl(My.Forms.ItemListForm)) Then
                        AppState.CompareFan.Vorgabe.SZ = Sentinel0802.ToInteger(ControlHost.GetText(Sentinel0034.GetControl(My.Forms.ItemListForm)))
                    End If
                    .Ansaugkasten = SentinelHolder030.IsChecked(Sentinel113.GetControl(My.Forms.ItemListForm))
                    .Welle = SentinelHolder030.IsChecked(HandleSlot119.GetControl(My.Forms.ItemListForm))
                    ' Doppelseitig is decided by the left part of the LBA text, in the same way
                    ' Transport is decided from LVRE.
                    If SingletonHolder0102.Compare(Jigsaw.LeftPart(.LBA, PayloadReader.ReadInt32(73012)), TextResources.GetResource(13588), PayloadReader.ReadInt32(73016) <> 0) = PayloadReader.ReadInt32(73020) Then
                        .Doppelseitig = PayloadReader.ReadInt32(73024) <> 0
                    Else
                        .Doppelseitig = PayloadReader.ReadInt32(73028) <> 0
                    End If
                    .AK_Nr = Sentinel0802.ToInteger(ControlTextReader.GetText(SingletonHolder0792.GetControl(My.Forms.ItemListForm)))
                    .Zeta_AK = CDec(InstanceHolder452.ToDouble(ControlTextReader.GetText(Sentinel0424.GetControl(My.Forms.ItemListForm))))
                    .Geh_Nr = Sentinel0802.ToInteger(ControlTextReader.GetText(JasperAnchor.GetControl(My.Forms.ItemListForm)))
                    .Modell = SentinelHolder030.IsChecked(Sentinel1484.GetControl(My.Forms.ItemListForm))
                    .Normdüse = SentinelHolder030.IsChecked(SelfHolder063.GetControl(My.Forms.ItemListForm))
                    .SZgerade = SentinelHolder030.IsChecked(HandleSlot097.GetControl(My.Forms.ItemListForm))
                    .SZVorgabe = SentinelHolder030.IsChecked(Eaves.GetControl(My.Forms.ItemListForm))
                    .Temp1 = SentinelHolder030.IsChecked(InletTempField.GetControl(My.Forms.ItemListForm))
                    .Temp2 = SentinelHolder030.IsChecked(InstanceHolder087.GetControl(My.Forms.ItemListForm))
                    .VL = ControlTextReader.GetText(InstanceHolder0192.GetControl(My.Forms.ItemListForm))
                    .Dif_Nr = Sentinel0802.ToInteger(ControlTextReader.GetText(Mire.GetControl(My.Forms.ItemListForm)))
                    .Zeta_Dif = CDec(InstanceHolder452.ToDouble(ControlTextReader.GetText(DiffuserZetaField.GetControl(My.Forms.ItemListForm))))
                    .Diffusor = SentinelHolder030.IsChecked(Jib.GetControl(My.Forms.ItemListForm))
                    ' CInt(True) is -1 in Visual Basic, so Zsch is the payload base plus one when
                    ' the comparison holds and equals the base otherwise. Masking with &HFFFFFFFF
                    ' makes the payload value compare as unsigned: a stored -1 becomes 4294967295,
                    ' and the 1 or 0 from the checkbox can then never exceed it.
                    .Zsch = PayloadReader.ReadInt32(73032) - CInt(If(SentinelHolder030.IsChecked(InstanceHolder092.GetControl(My.Forms.ItemListForm)), 1L, 0L) > (CLng(PayloadReader.ReadInt32(73036)) And &HFFFFFFFFL))
                    ' A tag text is kept only when its left part matches resource 13750; otherwise
                    ' it is stored as empty. AKZ2 and AKZ3 follow the same rule.
                    If SingletonHolder0102.Compare(Jigsaw.LeftPart(ControlTextReader.GetText(InstanceHolder0032.GetControl(My.Forms.ItemListForm)), PayloadReader.ReadInt32(73040)), TextResources.GetResource(13750), PayloadReader.ReadInt32(73044) <> 0) = PayloadReader.ReadInt32(73048) Then
                        .AKZ1 = ControlTextReader.GetText(InstanceHolder0032.GetControl(My.Forms.ItemListForm))
                    Else
                        .AKZ1 = ""
                    End If
                    If SingletonHolder0102.Compare(Jigsaw.LeftPart(ControlTextReader.GetText(InstanceHolder242.GetControl(My.Forms.ItemListForm)), PayloadReader.ReadInt32(73052)), TextResources.GetResource(13750), PayloadReader.ReadInt32(73056) <> 0) = PayloadReader.ReadInt32(73060) Then
                        .AKZ2 = ControlTextReader.GetText(InstanceHolder242.GetControl(My.Forms.ItemListForm))
                    Else
                        .AKZ2 = ""
                    End If
                    .MaterialGruppe = ControlTextReader.GetText(Wainscot.GetControl(My.Forms.ItemListForm))
                End With

                With AppState.CompareFan.LufttechnischeDaten
                    ' The viscosity is always set from a payload Single, whatever the form shows.
                    .vis = PayloadReader.ReadSingle(73064)
                End With

                With AppState.CompareFan.Vorgabe
                    ' Visual Basic And evaluates all three conditions, so
                    ' OperatingPoints(MaxPointIndex) is read even when the series test fails.
                    ' MaxPointIndex must therefore be a valid index. The scaling applies only when
                    ' that point is marked Freiansaug.
                    If SingletonHolder0102.Compare(AppState.SpecificationList(PayloadReader.ReadInt32(73068)).BAUREIHE, TextResources.GetResource(6226), PayloadReader.ReadInt32(73072) <> 0) = PayloadReader.ReadInt32(73076) And If(AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.ptot, 1, 0) = PayloadReader.ReadInt32(73080) And If(AppState.IsPrinting, 1, 0) = PayloadReader.ReadInt32(73084) Then
                        If AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.Freiansaug Then .dPt = CDec(Camellia.ToDouble(.dPt) * PayloadReader.ReadDouble(73088))
                    End If
                End With
            Else
                With AppState.CompareFan.Vorgabe
                    ' In this branch CompareFan is not reset from ReferenceFan, so every other
                    ' field holds what the previous run left there.
                    .Polpaarzahl = Sentinel0802.ToInteger(ControlTextReader.GetText(SingletonHolder0952.GetControl(My.Forms.ItemListForm)))
                End With
            End If

            ' AKZ3 is read in both branches, unlike AKZ1 and AKZ2, which are only read when the
            ' whole form is read.
            With AppState.CompareFan.Vorgabe.Ausführung
                If SingletonHolder0102.Compare(Jigsaw.LeftPart(ControlTextReader.GetText(Sentinel1102.GetControl(My.Forms.ItemListForm)), PayloadReader.ReadInt32(73096)), TextResources.GetResource(13750), PayloadReader.ReadInt32(73100) <> 0) = PayloadReader.ReadInt32(73104) Then
                    .AKZ3 = ControlTextReader.GetText(Sentinel1102.GetControl(My.Forms.ItemListForm))
                Else
                    .AKZ3 = ""
                End If
            End With
            ' attempt counts the pressure recalculations. When it equals a payload value, the loop
            ' is stopped.
            attempt = PayloadReader.ReadInt32(73108)
            ' Timing starts here, so the displayed duration covers the type lookup, every
            ' selection pass and the acceptance work.
            startTicks = Sentinel1154.GetTicks()
            ' The entry used here is indexed by ActivePointCount, while the series test reads a
            ' fixed payload index. TYP is cleared for the series matching resource 6226 and copied
            ' from this entry otherwise.
            With AppState.SpecificationList(AppState.ActivePointCount)
                If SingletonHolder0102.Compare(AppState.SpecificationList(PayloadReader.ReadInt32(73112)).BAUREIHE, TextResources.GetResource(6226), PayloadReader.ReadInt32(73116) <> 0) = PayloadReader.ReadInt32(73120) Then
                    AppState.CompareFan.Vorgabe.TYP = ""
                Else
                    AppState.CompareFan.Vorgabe.TYP = .TYP
                End If
            End With

            impeller = Sentinel1404.CreateImpeller()
            ' The loop repeats until done is set. That happens at the attempt limit, in the
            ' non-retry case of the acceptance branch, or in the failure branch.
            Do While If(done, 1, 0) = PayloadReader.ReadInt32(73540)
                ' The version is refreshed before each selection, so every pass runs with the
                ' current value.
                AppState.CompareFan.Version = HandleSlot020.GetVersion()
                ' The selector always gets a zero margin here. The caller's margin is applied only
                ' later, in Evaluate.
                FanSelector.Select(impeller, AppState.CompareFan, AppState.Prices, AppState.ControlCodes, options, AppState.PathSettings, Decimal.Zero)
                ' Both values are reset after every selection, so they never carry over from
                ' Select into the checks below.
                AppState.UseStandardAir = PayloadReader.ReadInt32(73124) <> 0
                AppState.CompareFan.Berechnung = PayloadReader.ReadInt32(73128)
                With AppState.CompareFan
                    ' Messages are shown one at a time only when ShowWarnings matches a payload
                    ' value. The loop bounds and step all come from the payload and UpperBound.
                    ' The text is the translated Text1 followed by Text2. The caption is a
                    ' settings caption, a resource text and the message number.
                    If If(AppState.ShowWarnings, 1, 0) = PayloadReader.ReadInt32(73132) Then
                        For index = PayloadReader.ReadInt32(73140) To SentinelHolder141.UpperBound(AppState.CompareFan.Meldung, PayloadReader.ReadInt32(73136)) Step PayloadReader.ReadInt32(73168)
                            OnyxBeacon.ShowMessage(Sentinel1214.Concat(Translator.Translate(AppState.OutputService, AppState.Settings, .Meldung(index).Text1), .Meldung(index).Text2), CType(PayloadReader.ReadInt32(73144), MsgBoxStyle), HandleSlot012.Concat(AppState.Settings.capt(PayloadReader.ReadInt32(73148)), TextResources.GetResource(6188), TextFormatter.Format(SingletonHolder133.ToText(.Meldung(index).Nr))))
                            ' Both number comparisons are evaluated by the non-short-circuit And.
                            ' hasError is set only when the message number passes both tests.
                            If If(.Meldung(index).Nr < PayloadReader.ReadInt32(73152), 1, 0) = PayloadReader.ReadInt32(73156) And .Meldung(index).Nr < PayloadReader.ReadInt32(73160) Then hasError = PayloadReader.ReadInt32(73164) <> 0
                        Next
                    End If
                End With
                If If(hasError, 1, 0) = PayloadReader.ReadInt32(73172) Then
                    ' This is the same three-part test used to scale the pressure for free inlet.
                    ' When it holds, the operating points are attached to CompareFan so
                    ' Sentinel107.Calculate can derive a new dPt. The counter then advances and
                    ' the loop runs Select again with that pressure unless the limit was reached.
                    If SingletonHolder0102.Compare(AppState.SpecificationList(PayloadReader.ReadInt32(73176)).BAUREIHE, TextResources.GetResource(6226), PayloadReader.ReadInt32(73180) <> 0) = PayloadReader.ReadInt32(73184) And If(AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.ptot, 1, 0) = PayloadReader.ReadInt32(73188) And If(AppState.IsPrinting, 1, 0) = PayloadReader.ReadInt32(73192) Then
                        AppState.CompareFan.BP = AppState.OperatingPoints
                        AppState.CompareFan.BP1 = AppState.MaxPointIndex
                        AppState.CompareFan.Vorgabe.dPt = CDec(Sentinel107.Calculate(AppState.OutputService, AppState.CompareFan))
                        attempt = attempt + PayloadReader.ReadInt32(73196)
                        If attempt = PayloadReader.ReadInt32(73200) Then done = PayloadReader.ReadInt32(73204) <> 0
                    Else
                        done = PayloadReader.ReadInt32(73208) <> 0
                    End If
                    If done Then
                        ' The series name of the accepted fan is copied from the specification
                        ' entry at a payload index.
                        AppState.CompareFan.Vorgabe.BAUREIHE = AppState.SpecificationList(PayloadReader.ReadInt32(73212)).BAUREIHE
                        ' The matrices are applied both before and after Evaluate and CheckLimits,
                        ' each time with its own payload flag. The second call therefore works on
                        ' the evaluated fan.
                        BasaltLantern.ApplyMatrices(impeller, AppState.CompareFan, PayloadReader.ReadInt32(73216) <> 0, AppState.PriceMatrix, AppState.WeightMatrix)
                        ConsoleMaterials.ApplyMaterialDefaults(AppState.CompareFan)
                        Sentinel062.Evaluate(impeller, AppState.CompareFan, AppState.FilteredMaterials, AppState.Prices, AppState.ControlCodes, options, AppState.PathSettings, margin)
                        Sentinel0063.CheckLimits(impeller, AppState.CompareFan)
                        BasaltLantern.ApplyMatrices(impeller, AppState.CompareFan, PayloadReader.ReadInt32(73220) <> 0, AppState.PriceMatrix, AppState.WeightMatrix)
                        ' This second message pass ignores ShowWarnings. It shows every message
                        ' whose number is below a payload threshold.
                        For index = PayloadReader.ReadInt32(73228) To SentinelHolder141.UpperBound(AppState.CompareFan.Meldung, PayloadReader.ReadInt32(73224)) Step PayloadReader.ReadInt32(73248)
                            If If(AppState.CompareFan.Meldung(index).Nr < PayloadReader.ReadInt32(73232), 1, 0) = PayloadReader.ReadInt32(73236) Then
                                Dim result As MsgBoxResult = OnyxBeacon.ShowMessage(Sentinel1214.Concat(Translator.Translate(AppState.OutputService, AppState.Settings, AppState.CompareFan.Meldung(index).Text1), AppState.CompareFan.Meldung(index).Text2), CType(PayloadReader.ReadInt32(73240), MsgBoxStyle), HandleSlot012.Concat(AppState.Settings.capt(PayloadReader.ReadInt32(73244)), TextResources.GetResource(6188), TextFormatter.Format(SingletonHolder133.ToText(AppState.CompareFan.Meldung(index).Nr))))
                            End If
                        Next
                        Dim grid As DataGridView
                        ' The column count is changed only when the form check returns False.
                        ' Clearing grid afterwards only drops the local reference.
                        If SelfHolder064.IsEmpty(My.Forms.ItemListForm) Then
                        Else
                            grid = Cedar.GetControl(My.Forms.ItemListForm)
                            ColumnCountSetter.SetColumnCount(grid, PayloadReader.ReadInt32(73252))
                            grid = Nothing
                        End If
                        AppState.IsInitialized = PayloadReader.ReadInt32(73256) <> 0
                        AppState.ShowDetails = PayloadReader.ReadInt32(73260) <> 0
                        AppState.IsValid = PayloadReader.ReadInt32(73264) <> 0
                        ' These eleven FrmAnzeige controls are enabled or disabled from payload
                        ' flags. The failure branch sets the same eleven from its own flags.
                        Sentinel0672.SetEnabled(Sentinel1004.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73268) <> 0)
                        Sentinel0672.SetEnabled(Sentinel1262.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73272) <> 0)
                        Sentinel0672.SetEnabled(HandleSlot010.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73276) <> 0)
                        Sentinel0672.SetEnabled(Wicket.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73280) <> 0)
                        Sentinel0672.SetEnabled(SentinelHolder056.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73284) <> 0)
                        Sentinel0672.SetEnabled(OnyxMarker.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73288) <> 0)
                        Sentinel0672.SetEnabled(Sentinel0183.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73292) <> 0)
                        Sentinel0672.SetEnabled(SelfHolder036.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73296) <> 0)
                        Sentinel0672.SetEnabled(Gale.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73300) <> 0)
                        Sentinel0672.SetEnabled(ValueLocator.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73304) <> 0)
                        Sentinel0672.SetEnabled(InstanceHolder125.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73308) <> 0)
                        ' Everything after this point reads the result through ActiveFan, while
                        ' the With block below still works on CompareFan.
                        AppState.ActiveFan = AppState.CompareFan
                        ' The comparison result is masked to unsigned before it is tested, so a
                        ' negative result becomes 4294967295 and counts as the largest value. When
                        ' the test passes, the stored tag is written back to its text box.
                        If (CLng(SingletonHolder0102.Compare(AppState.ActiveFan.Vorgabe.Ausführung.AKZ1, "", PayloadReader.ReadInt32(73312) <> 0)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73316)) And &HFFFFFFFFL) Then InstanceHolder50.SetText(InstanceHolder0032.GetControl(My.Forms.ItemListForm), AppState.ActiveFan.Vorgabe.Ausführung.AKZ1)
                        If (CLng(SingletonHolder0102.Compare(AppState.ActiveFan.Vorgabe.Ausführung.AKZ2, "", PayloadReader.ReadInt32(73320) <> 0)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73324)) And &HFFFFFFFFL) Then InstanceHolder50.SetText(InstanceHolder242.GetControl(My.Forms.ItemListForm), AppState.ActiveFan.Vorgabe.Ausführung.AKZ2)
                        ' AKZ3 is written to two controls, the field it was read from and a second
                        ' one.
                        If (CLng(SingletonHolder0102.Compare(AppState.ActiveFan.Vorgabe.Ausführung.AKZ3, "", PayloadReader.ReadInt32(73328) <> 0)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73332)) And &HFFFFFFFFL) Then
                            InstanceHolder50.SetText(Sentinel1102.GetControl(My.Forms.ItemListForm), AppState.ActiveFan.Vorgabe.Ausführung.AKZ3)
                            InstanceHolder50.SetText(Orchid2.GetControl(My.Forms.ItemListForm), AppState.ActiveFan.Vorgabe.Ausführung.AKZ3)
                        End If
                        With AppState.CompareFan.Vorgabe.Ausführung
                            ' The LBA text on the form is overwritten with the stored value when
                            ' the masked comparison between them exceeds a payload value.
                            If (CLng(SingletonHolder0102.Compare(ControlTextReader.GetText(SentinelHolder103.GetControl(My.Forms.ItemListForm)), .LBA, PayloadReader.ReadInt32(73336) <> 0)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73340)) And &HFFFFFFFFL) Then InstanceHolder50.SetText(SentinelHolder103.GetControl(My.Forms.ItemListForm), .LBA)
                        End With
                        ' For the series matching resource 6226, the result is stored in the
                        ' specification list at ActivePointCount and the fan list is rebuilt. The
                        ' list positions are set from payload values, and the display panel's
                        ' click handler is called.
                        If SingletonHolder0102.Compare(AppState.SpecificationList(PayloadReader.ReadInt32(73344)).BAUREIHE, TextResources.GetResource(6226), PayloadReader.ReadInt32(73348) <> 0) = PayloadReader.ReadInt32(73352) Then
                            AppState.SpecificationList(AppState.ActivePointCount) = AppState.CompareFan.Vorgabe
                            Larch.UpdateList(AppState.OutputService, AppState.SpecificationList, AppState.FanList)
                            AppState.FanList.ZY = PayloadReader.ReadInt32(73356)
                            AppState.FanList.ZX = PayloadReader.ReadInt32(73360)
                            My.Forms.FrmAnzeige.DisplayPanel.VidriosPlanta_Click(PayloadReader.ReadInt32(73364))
                        End If
                        ControlChecker.SetEnabled(Sentinel0863.GetControl(My.Forms.ItemListForm), PayloadReader.ReadInt32(73368) <> 0)
                        ControlChecker.SetEnabled(OptionField.GetControl(My.Forms.ItemListForm), PayloadReader.ReadInt32(73372) <> 0)
                        ControlChecker.SetEnabled(SentinelHolder140.GetControl(My.Forms.ItemListForm), PayloadReader.ReadInt32(73376) <> 0)
                        ControlChecker.SetEnabled(HandleSlot033.GetControl(My.Forms.ItemListForm), PayloadReader.ReadInt32(73380) <> 0)
                        ControlChecker.SetEnabled(HandleSlot013.GetControl(My.Forms.ItemListForm), PayloadReader.ReadInt32(73384) <> 0)
                        ControlChecker.SetEnabled(Sentinel0832.GetControl(My.Forms.ItemListForm), PayloadReader.ReadInt32(73388) <> 0)
                        ControlChecker.SetEnabled(HandleSlot058.GetControl(My.Forms.ItemListForm), PayloadReader.ReadInt32(73392) <> 0)
                        ' The operating points are attached to ActiveFan before the air data is
                        ' loaded. The file path is the catalog path followed by resource 34.
                        AppState.ActiveFan.BP = AppState.OperatingPoints
                        AppState.ActiveFan.BP1 = AppState.MaxPointIndex
                        ' LoadAirData receives ActiveFan, so it sees the fan that was just
                        ' accepted.
                        InstanceHolder110.LoadAirData(AppState.OutputService, AppState.ActiveFan, AppState.AirData, Gravel.Concat(SentinelHolder065.GetPath(AppState.CatalogDataSet), TextResources.GetResource(34)), AppState.PathSettings)
                        ' A Do ... Loop While runs its body once even if the start index is above
                        ' the end bound. For each point, the first checked option sets the control
                        ' mode. If no option is checked, Regelung is left unchanged.
                        index = PayloadReader.ReadInt32(73396)
                        Do
                            With AppState.OperatingPoints(index).Vorgabe
                                If Sentinel1474.IsChecked(SentinelHolder056.GetControl(My.Forms.FrmAnzeige)) Then
                                    .Regelung = PayloadReader.ReadInt32(73400)
                                ElseIf Sentinel1474.IsChecked(OnyxMarker.GetControl(My.Forms.FrmAnzeige)) Then
                                    .Regelung = PayloadReader.ReadInt32(73404)
                                ElseIf Sentinel1474.IsChecked(Sentinel0183.GetControl(My.Forms.FrmAnzeige)) Then
                                    .Regelung = PayloadReader.ReadInt32(73408)
                                ElseIf Sentinel1474.IsChecked(SelfHolder036.GetControl(My.Forms.FrmAnzeige)) Then
                                    ' The mode for the option tested last is kept only when D2VAR
                                    ' is set and both D2smax and D2smin compare above payload
                                    ' values after unsigned masking. Otherwise the option boxes
                                    ' are switched and a fallback mode is stored.
                                    If AppState.ActiveFan.Vorgabe.D2VAR And (CLng(DecimalComparer.Compare(AppState.ActiveFan.Vorgabe.D2smax, Decimal.Zero)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73412)) And &HFFFFFFFFL) And (CLng(DecimalComparer.Compare(AppState.ActiveFan.Vorgabe.D2smin, Decimal.Zero)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73416)) And &HFFFFFFFFL) Then
                                        .Regelung = PayloadReader.ReadInt32(73420)
                                    Else
                                        CheckedSetter.SetChecked(SelfHolder036.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73424) <> 0)
                                        CheckedSetter.SetChecked(SentinelHolder056.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73428) <> 0)
                                        .Regelung = PayloadReader.ReadInt32(73432)
                                    End If
                                End If
                            End With
                            index = index + PayloadReader.ReadInt32(73436)
                        Loop While index <= PayloadReader.ReadInt32(73440)
                        ' This loop covers only MaxPointIndex. It applies the same choice as above
                        ' but never changes the checkboxes in the fallback case.
                        For index = AppState.MaxPointIndex To AppState.MaxPointIndex Step PayloadReader.ReadInt32(73472)
                            With AppState.OperatingPoints(index).Vorgabe
                                If Sentinel1474.IsChecked(SentinelHolder056.GetControl(My.Forms.FrmAnzeige)) Then
                                    .Regelung = PayloadReader.ReadInt32(73444)
                                ElseIf Sentinel1474.IsChecked(OnyxMarker.GetControl(My.Forms.FrmAnzeige)) Then
                                    .Regelung = PayloadReader.ReadInt32(73448)
                                ElseIf Sentinel1474.IsChecked(Sentinel0183.GetControl(My.Forms.FrmAnzeige)) Then
                                    .Regelung = PayloadReader.ReadInt32(73452)
                                ElseIf Sentinel1474.IsChecked(SelfHolder036.GetControl(My.Forms.FrmAnzeige)) Then
                                    If AppState.ActiveFan.Vorgabe.D2VAR And (CLng(DecimalComparer.Compare(AppState.ActiveFan.Vorgabe.D2smax, Decimal.Zero)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73456)) And &HFFFFFFFFL) And (CLng(DecimalComparer.Compare(AppState.ActiveFan.Vorgabe.D2smin, Decimal.Zero)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(73460)) And &HFFFFFFFFL) Then
                                        .Regelung = PayloadReader.ReadInt32(73464)
                                    Else
                                        .Regelung = PayloadReader.ReadInt32(73468)
                                    End If
                                End If
                            End With
                        Next
                        ' The characteristics are built only after ActiveFan, the air data and all
                        ' control modes are in place.
                        InitializeCharacteristics(seriesIndex)
                    End If
                Else
                    ' When hasError does not match the payload value, the loop ends here. The
                    ' FrmAnzeige controls and the display panel get the failure-state settings
                    ' from their own payload flags.
                    done = PayloadReader.ReadInt32(73476) <> 0
                    AppState.UseStandardAir = PayloadReader.ReadInt32(73480) <> 0
                    AppState.ShowDetails = PayloadReader.ReadInt32(73484) <> 0
                    AppState.IsValid = PayloadReader.ReadInt32(73488) <> 0
                    Sentinel0672.SetEnabled(Sentinel1004.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73492) <> 0)
                    Sentinel0672.SetEnabled(Sentinel1262.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73496) <> 0)
                    Sentinel0672.SetEnabled(HandleSlot010.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73500) <> 0)
                    Sentinel0672.SetEnabled(Wicket.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73504) <> 0)
                    Sentinel0672.SetEnabled(SentinelHolder056.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73508) <> 0)
                    Sentinel0672.SetEnabled(OnyxMarker.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73512) <> 0)
                    Sentinel0672.SetEnabled(Sentinel0183.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73516) <> 0)
                    Sentinel0672.SetEnabled(SelfHolder036.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73520) <> 0)
                    Sentinel0672.SetEnabled(Gale.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73524) <> 0)
                    Sentinel0672.SetEnabled(ValueLocator.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73528) <> 0)
                    Sentinel0672.SetEnabled(InstanceHolder125.GetControl(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(73532) <> 0)
                    My.Forms.FrmAnzeige.DisplayPanel.Enabled = PayloadReader.ReadInt32(73536) <> 0
                End If
            Loop
            ' The elapsed ticks are end minus start. The label shows this number between two
            ' resource texts.
            endTicks = Sentinel1154.GetTicks()
            GaleVault.SetLabelText(Edelweiss.GetControl(My.Forms.ItemListForm), HandleSlot012.Concat(TextResources.GetResource(43141), TextFormatter.Format(SingletonHolder133.ToText(endTicks - startTicks)), TextResources.GetResource(43154)))
        End Sub
    End Module
End Namespace
