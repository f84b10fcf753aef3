' Moves fan project data between the stored project and the shared AppState used by the FrmAnzeige
' form. LoadProjectData asks the user before dropping the open project and putting the kept points
' back. ApplyOperatingPoints and RefreshOperatingPoints copy a project's operating points into
' AppState and set the display controls. BuildProjectSummary saves the active fan as a project and
' reopens it. All four share two sets of point state in AppState: the current set (PointCount,
' MaxPointIndex, OperatingPoints) and a kept set (SelectedPoint, PointTotal, ReferencePoints),
' copied one into the other around each load. Flags and limits come from PayloadReader and texts
' from TextResources, so a branch's outcome depends on those stored values as well as on the tests
' written here.
Option Strict Off
Option Explicit On

Namespace Ventilation
    Friend Module ProjectOperations

        ''' <summary>
        ''' Returns a flag read from PayloadReader on every path. The one chosen depends on whether
        ''' a preview is shown, what the user answers and which branch runs, so callers learn the
        ''' outcome only through that stored value.
        ''' </summary>
        Friend Function LoadProjectData() As Boolean
            Dim result As Boolean
            If AppState.ShowPreview Then
                Dim answer As MsgBoxResult = MsgBox(TextResources.GetResource(43858), CType(PayloadReader.ReadInt32(76440), MsgBoxStyle), TextResources.GetResource(11016))
                If CInt(answer) = PayloadReader.ReadInt32(76444) Then
                    AppState.ShowPreview = PayloadReader.ReadInt32(76448) <> 0
                    Dim index As Integer
                    Dim found As Boolean = PayloadReader.ReadInt32(76452) <> 0
                    Dim series As String
                    ' Walks every entry of AppState.SeriesNames in the dimension and with the step
                    ' read from PayloadReader. Each entry is tested against the open project's
                    ' Baureihe through SingletonHolder0102.Invoke.
                    For index = PayloadReader.ReadInt32(76460) To UBound(AppState.SeriesNames, PayloadReader.ReadInt32(76456)) Step PayloadReader.ReadInt32(76476)
                        ' The Try wraps a single entry, so an exception from one comparison, such
                        ' as a Nothing ProjectFan, is dropped and the loop goes on with the next
                        ' name.
                        Try
                            If SingletonHolder0102.Invoke(AppState.ProjectFan.ProjektTyp.Baureihe, AppState.SeriesNames(index), PayloadReader.ReadInt32(76464) <> 0) = PayloadReader.ReadInt32(76468) Then found = PayloadReader.ReadInt32(76472) <> 0
                        Catch ex As Exception
                        End Try
                    Next
                    ' These flags reset the session state that BuildProjectSummary later reads
                    ' when it decides whether to start the viewer.
                    AppState.IsCalculated = PayloadReader.ReadInt32(76480) <> 0
                    AppState.AllowEdit = PayloadReader.ReadInt32(76484) <> 0
                    AppState.IsFirstRun = PayloadReader.ReadInt32(76488) <> 0
                    result = PayloadReader.ReadInt32(76492) <> 0
                    series = ""
                    ' The series name has to be taken before ProjectFan is cleared on the next
                    ' line, because it cannot be read from ProjectFan after that.
                    series = AppState.ProjectFan.ProjektTyp.Baureihe
                    AppState.ProjectFan = Nothing
                    found = PayloadReader.ReadInt32(76496) <> 0
                    If found Then
                        AppState.ActiveFan.Kopfdaten = Nothing
                        ' New String(n - 1) {} makes an array of n elements, so the stored sizes
                        ' are element counts and not upper bounds.
                        AppState.ActiveFan.Kopfdaten.Kopftext = New String(PayloadReader.ReadInt32(76500) - 1) {}
                        AppState.ActiveFan.Kopfdaten.BPtext = New String(PayloadReader.ReadInt32(76504) - 1) {}
                        AppState.HeaderData = AppState.ActiveFan.Kopfdaten
                        Dim rowIndex As Integer = Salvia.Invoke(AppState.ProjectService, AppState.FanDataSet, AppState.ActiveSeriesIndex, AppState.CurrentUserData)
                        Dim pointIndex As Integer
                        ' Takes one row of the FanDataSet table named by resource 6545. The header
                        ' line built next joins a formatted column, a separator text and
                        ' CedarLedger.Invoke of another column.
                        Dim row As DataRow = AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(76508))
                        AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(76512)) = Format(row(TextResources.GetResource(6596)), TextResources.GetResource(6607)) & TextResources.GetResource(6610) & CedarLedger.Invoke(row(TextResources.GetResource(6617)))
                        row = Nothing
                        ' Puts the status label of FrmAnzeige back to the resource 5075 text once
                        ' the project is gone.
                        GaleVault.SetLabelText(Elm2.Invoke(My.Forms.FrmAnzeige), TextResources.GetResource(5075))
                        AppState.PointCount = AppState.SelectedPoint
                        AppState.MaxPointIndex = AppState.PointTotal
                        AppState.OperatingPoints = AppState.ReferencePoints
                        ' Resets the kept set with stored values and a freshly sized array.
                        ' ApplyOperatingPoints and RefreshOperatingPoints test SelectedPoint
                        ' against a stored value to decide whether to save again, and
                        ' BuildProjectSummary tests it against 0.
                        AppState.SelectedPoint = PayloadReader.ReadInt32(76516)
                        AppState.PointTotal = PayloadReader.ReadInt32(76520)
                        AppState.ReferencePoints = New RVent2.obj_Betriebspunkt(PayloadReader.ReadInt32(76524) - 1) {}
                        pointIndex = PayloadReader.ReadInt32(76528)
                        With AppState.OperatingPoints(PayloadReader.ReadInt32(76532)).Vorgabe
                        End With
                    End If
                Else
                    ' The user declined, so the project and the points stay as they are and only
                    ' the return flag is set.
                    result = PayloadReader.ReadInt32(76536) <> 0
                End If
            Else
                ' With no preview shown, no prompt is given and nothing in AppState is touched.
                result = PayloadReader.ReadInt32(76540) <> 0
            End If
            Return result
        End Function

        ''' <summary>
        ''' Loads AppState.ProjectFan's operating points into AppState.OperatingPoints, then finds
        ''' the fan type whose TypNr cell maps to each specification and sets the FrmAnzeige
        ''' controls and the per-point data for it. The result starts as a stored flag and is
        ''' replaced only when a TypNr match is found. When the final flag matches a stored value,
        ''' the kept points are put back.
        ''' </summary>
        Public Function ApplyOperatingPoints() As Boolean
            Dim result As Boolean = PayloadReader.ReadInt32(76544) <> 0
            ' Any exception skips the rest and returns result as it stood. AppState may then be
            ' half updated, with OperatingPoints replaced but no type selected.
            Try
                Dim pointIndex, typeIndex, zyIndex, zxIndex, bpIndex As Integer
                With AppState.ProjectFan
                    AppState.ForceReload = PayloadReader.ReadInt32(76548) <> 0
                    If AppState.SelectedPoint = PayloadReader.ReadInt32(76552) Then
                        AppState.SelectedPoint = AppState.PointCount
                        AppState.PointTotal = AppState.MaxPointIndex
                        AppState.ReferencePoints = AppState.OperatingPoints
                    End If
                    AppState.PointCount = UBound(.Vorgabe, PayloadReader.ReadInt32(76556))
                    AppState.MaxPointIndex = .Sonstiges.IntDaten(PayloadReader.ReadInt32(76560))
                    AppState.OperatingPoints = New RVent2.obj_Betriebspunkt(AppState.PointCount + PayloadReader.ReadInt32(76564) - 1) {}
                    Dim entryCount As Integer
                    For pointIndex = PayloadReader.ReadInt32(76568) To AppState.PointCount Step PayloadReader.ReadInt32(76576)
                        ' Each point gets a fresh unit-selection array. UnitSelectionLoader and
                        ' UnitSelectionFiller then fill it through AppState.OutputService, using
                        ' AppState.Settings.Einheiten.
                        AppState.OperatingPoints(pointIndex).Vorgabe.EinheitSel = New RVent2.obj_Einheit(PayloadReader.ReadInt32(76572) - 1) {}
                        UnitSelectionLoader.Invoke(AppState.OutputService, AppState.OperatingPoints(pointIndex).Vorgabe.EinheitSel)
                        UnitSelectionFiller.Invoke(AppState.OutputService, AppState.OperatingPoints(pointIndex).Vorgabe.EinheitSel, AppState.Settings.Einheiten)
                        ' Copies the project's Vorgabe for the same index into the point. The
                        ' project's Vorgabe array must therefore reach at least PointCount, which
                        ' holds because PointCount came from its own UBound.
                        AppState.OperatingPoints(pointIndex).Vorgabe = .Vorgabe(pointIndex)
                    Next
                    ' Sets the diffuser number of one stored point only when its Diff_Selected
                    ' state, taken as 1 or 0, equals the stored value.
                    If If(AppState.OperatingPoints(PayloadReader.ReadInt32(76580)).Vorgabe.Diff_Selected, 1, 0) = PayloadReader.ReadInt32(76584) Then
                        With AppState.OperatingPoints(PayloadReader.ReadInt32(76588)).Vorgabe.Diffusor
                            .Nr = PayloadReader.ReadInt32(76592)
                        End With
                    End If
                    entryCount = PayloadReader.ReadInt32(76596)
                    ' The entry count comes from UpdateSeriesEntry, given the project's series,
                    ' shape and frequency, three zero decimals and two key columns of the same
                    ' FanDataSet row table. The type search below runs only when this count passes
                    ' the stored threshold.
                    entryCount = AppState.UpdateSeriesEntry(.ProjektTyp.Baureihe, .ProjektTyp.Bauform, CInt(.ProjektTyp.Frequenz), 0D, 0D, 0D, PayloadReader.ReadInt32(76600), CStr(AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(76604))(TextResources.GetResource(6562))), CStr(AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(76608))(TextResources.GetResource(6589))))
                    If entryCount > PayloadReader.ReadInt32(76612) Then
                        AppState.ShowLicenseWarning()
                        Dim selector As ImageSelector = My.Forms.FrmAnzeige.DisplayPanel
                        AppState.UseStandardAir = PayloadReader.ReadInt32(76616) <> 0
                        AppState.ShowDetails = PayloadReader.ReadInt32(76620) <> 0
                        ' The display panel is updated, rendered and has its settings loaded
                        ' before NVent is set and the type search starts.
                        selector.UpdateChart(PayloadReader.ReadInt32(76624))
                        selector.Render(PayloadReader.ReadInt32(76628))
                        selector.LoadSettings(PayloadReader.ReadInt32(76632) <> 0)
                        selector = Nothing
                        AppState.FanList.NVent = PayloadReader.ReadInt32(76636)
                        ' Four nested loops: each specification index, then every cell of the
                        ' three-dimensional FanList.TypNr. None of them exits early, so if several
                        ' cells map to the same index the work is repeated and the last match sets
                        ' ZY and ZX.
                        For pointIndex = PayloadReader.ReadInt32(76644) To UBound(AppState.SpecificationList, PayloadReader.ReadInt32(76640)) Step PayloadReader.ReadInt32(76868)
                            For typeIndex = PayloadReader.ReadInt32(76652) To UBound(AppState.FanList.TypNr, PayloadReader.ReadInt32(76648)) Step PayloadReader.ReadInt32(76864)
                                For zyIndex = PayloadReader.ReadInt32(76660) To UBound(AppState.FanList.TypNr, PayloadReader.ReadInt32(76656)) Step PayloadReader.ReadInt32(76860)
                                    For zxIndex = PayloadReader.ReadInt32(76668) To UBound(AppState.FanList.TypNr, PayloadReader.ReadInt32(76664)) Step PayloadReader.ReadInt32(76856)
                                        ' A cell matches when HandleSlot001.Invoke on TypNr at
                                        ' (typeIndex, zyIndex, zxIndex) returns the current
                                        ' specification index. That cell's coordinates then become
                                        ' the selected FanList position.
                                        If HandleSlot001.Invoke(AppState.FanList.TypNr, typeIndex, zyIndex, zxIndex) = pointIndex Then
                                            AppState.FanList.ZY = zyIndex
                                            AppState.FanList.ZX = zxIndex
                                            My.Forms.FrmAnzeige.DisplayPanel.LoadSettings(PayloadReader.ReadInt32(76672) <> 0)
                                            With .Screenoptionen
                                                ' All four option controls first get a stored
                                                ' checked state. The Btopt chain then gives at most
                                                ' one of them a second state, and the first matching
                                                ' test wins because of the ElseIf order.
                                                CheckedSetter.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76676) <> 0)
                                                CheckedSetter.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76680) <> 0)
                                                CheckedSetter.Invoke(Sentinel0183.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76684) <> 0)
                                                CheckedSetter.Invoke(SelfHolder036.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76688) <> 0)
                                                If .Btopt(PayloadReader.ReadInt32(76692)) = PayloadReader.ReadInt32(76696) Then
                                                    CheckedSetter.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76700) <> 0)
                                                ElseIf .Btopt(PayloadReader.ReadInt32(76704)) = PayloadReader.ReadInt32(76708) Then
                                                    CheckedSetter.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76712) <> 0)
                                                ElseIf .Btopt(PayloadReader.ReadInt32(76716)) = PayloadReader.ReadInt32(76720) Then
                                                    CheckedSetter.Invoke(Sentinel0183.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76724) <> 0)
                                                ElseIf .Btopt(PayloadReader.ReadInt32(76728)) = PayloadReader.ReadInt32(76732) Then
                                                    CheckedSetter.Invoke(SelfHolder036.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76736) <> 0)
                                                End If
                                            End With
                                            ' The OnyxMarker control gets one of two stored flags,
                                            ' depending on how the active fan's BAUFORM compares
                                            ' with resource 1185 under SingletonHolder0102.
                                            If SingletonHolder0102.Invoke(AppState.ActiveFan.Vorgabe.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(76740) <> 0) = PayloadReader.ReadInt32(76744) Then
                                                Sentinel0672.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76748) <> 0)
                                            Else
                                                Sentinel0672.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(76752) <> 0)
                                            End If
                                            ' ActivePointCount is set here before LoadSetpoints
                                            ' uses it. RefreshOperatingPoints does not set it and
                                            ' relies on the value left from an earlier call.
                                            AppState.ActivePointCount = PayloadReader.ReadInt32(76756)
                                            FanCalculator.LoadSetpoints(AppState.ActivePointCount, AppState.FanList.NVent)
                                            For bpIndex = PayloadReader.ReadInt32(76760) To AppState.ActiveFan.nBP Step PayloadReader.ReadInt32(76828)
                                                ' Each point reads four values from the flat
                                                ' SngDaten array at (bpIndex - base) * stride +
                                                ' offset. With a stride of s, point bpIndex + 1
                                                ' reads s entries after point bpIndex, and the four
                                                ' offsets pick dL_BP, dL_Dr, dL_N and dL_Rho within
                                                ' that block.
                                                AppState.ActiveFan.BP(bpIndex).Daten.dL_BP = .Sonstiges.SngDaten((bpIndex - PayloadReader.ReadInt32(76764)) * PayloadReader.ReadInt32(76768) + PayloadReader.ReadInt32(76772) + PayloadReader.ReadInt32(76776))
                                                AppState.ActiveFan.BP(bpIndex).Daten.dL_Dr = .Sonstiges.SngDaten((bpIndex - PayloadReader.ReadInt32(76780)) * PayloadReader.ReadInt32(76784) + PayloadReader.ReadInt32(76788) + PayloadReader.ReadInt32(76792))
                                                AppState.ActiveFan.BP(bpIndex).Daten.dL_N = .Sonstiges.SngDaten((bpIndex - PayloadReader.ReadInt32(76796)) * PayloadReader.ReadInt32(76800) + PayloadReader.ReadInt32(76804) + PayloadReader.ReadInt32(76808))
                                                AppState.ActiveFan.BP(bpIndex).Daten.dL_Rho = .Sonstiges.SngDaten((bpIndex - PayloadReader.ReadInt32(76812)) * PayloadReader.ReadInt32(76816) + PayloadReader.ReadInt32(76820) + PayloadReader.ReadInt32(76824))
                                            Next
                                            ' This second pass runs only after every point's four
                                            ' values are in place, so InstanceHolder0742 sees
                                            ' complete data for each point.
                                            For bpIndex = PayloadReader.ReadInt32(76832) To AppState.ActiveFan.nBP Step PayloadReader.ReadInt32(76836)
                                                InstanceHolder0742.Invoke(AppState.OutputService, AppState.ActiveFan, bpIndex)
                                            Next
                                            result = PayloadReader.ReadInt32(76840) <> 0
                                            If AppState.ForceReload Then
                                                AppState.SelectedPoint = PayloadReader.ReadInt32(76844)
                                                AppState.PointTotal = PayloadReader.ReadInt32(76848)
                                                AppState.ReferencePoints = New RVent2.obj_Betriebspunkt(PayloadReader.ReadInt32(76852) - 1) {}
                                            End If
                                        End If
                                    Next
                                Next
                            Next
                        Next
                    End If
                    If If(result, 1, 0) = PayloadReader.ReadInt32(76872) Then
                        AppState.PointCount = AppState.SelectedPoint
                        AppState.MaxPointIndex = AppState.PointTotal
                        AppState.OperatingPoints = AppState.ReferencePoints
                    End If
                End With
            Catch ex As Exception
            End Try
            Return result
        End Function

        ''' <summary>
        ''' Reloads the operating points of AppState.ProjectFan like ApplyOperatingPoints, but first
        ''' checks whether the project's series is known. It also checks whether the current point
        ''' still matches the project's shape, series and frequency, and it limits the type search
        ''' to specifications whose TYP equals the project's Typ. It then calls ApplyOperatingPoints
        ''' again.
        ''' </summary>
        Public Function RefreshOperatingPoints() As Boolean
            Dim result As Boolean
            Dim index, typeIndex, zyIndex, zxIndex, bpIndex As Integer
            Dim matchesProject As Boolean = PayloadReader.ReadInt32(76876) <> 0
            Dim reload As Boolean = PayloadReader.ReadInt32(76880) <> 0
            result = PayloadReader.ReadInt32(76884) <> 0
            Try
                With AppState.ProjectFan
                    reload = PayloadReader.ReadInt32(76888) <> 0
                    If reload Then
                        AppState.ForceReload = PayloadReader.ReadInt32(76892) <> 0
                        Dim entryCount As Integer
                        ' Stops at the first series name for which SingletonHolder0102 returns the
                        ' stored value, setting ForceReload from another stored flag.
                        For index = PayloadReader.ReadInt32(76900) To UBound(AppState.SeriesNames, PayloadReader.ReadInt32(76896)) Step PayloadReader.ReadInt32(76916)
                            If SingletonHolder0102.Invoke(.ProjektTyp.Baureihe, AppState.SeriesNames(index), PayloadReader.ReadInt32(76904) <> 0) = PayloadReader.ReadInt32(76908) Then
                                AppState.ForceReload = PayloadReader.ReadInt32(76912) <> 0
                                Exit For
                            End If
                        Next
                        ' Reads OperatingPoints at a stored index before the array is rebuilt
                        ' below, so the old points must hold that index. An out-of-range index
                        ' throws and the outer Catch returns result unchanged. The And operator
                        ' evaluates all three tests, not just the first.
                        If SingletonHolder0102.Invoke(AppState.OperatingPoints(PayloadReader.ReadInt32(76920)).Vorgabe.BAUFORM, .ProjektTyp.Bauform, PayloadReader.ReadInt32(76924) <> 0) = PayloadReader.ReadInt32(76928) And SingletonHolder0102.Invoke(AppState.OperatingPoints(PayloadReader.ReadInt32(76932)).Vorgabe.BAUREIHE, .ProjektTyp.Baureihe, PayloadReader.ReadInt32(76936) <> 0) = PayloadReader.ReadInt32(76940) And AppState.OperatingPoints(PayloadReader.ReadInt32(76944)).Vorgabe.Freq = .ProjektTyp.Frequenz Then
                            matchesProject = PayloadReader.ReadInt32(76948) <> 0
                        End If
                        If AppState.SelectedPoint = PayloadReader.ReadInt32(76952) Then
                            AppState.SelectedPoint = AppState.PointCount
                            AppState.PointTotal = AppState.MaxPointIndex
                            AppState.ReferencePoints = AppState.OperatingPoints
                        End If
                        AppState.PointCount = UBound(.Vorgabe, PayloadReader.ReadInt32(76956))
                        AppState.MaxPointIndex = .Sonstiges.IntDaten(PayloadReader.ReadInt32(76960))
                        AppState.OperatingPoints = New RVent2.obj_Betriebspunkt(AppState.PointCount + PayloadReader.ReadInt32(76964) - 1) {}
                        For index = PayloadReader.ReadInt32(76968) To AppState.PointCount Step PayloadReader.ReadInt32(76976)
                            AppState.OperatingPoints(index).Vorgabe.EinheitSel = New RVent2.obj_Einheit(PayloadReader.ReadInt32(76972) - 1) {}
                            UnitSelectionLoader.Invoke(AppState.OutputService, AppState.OperatingPoints(index).Vorgabe.EinheitSel)
                            UnitSelectionFiller.Invoke(AppState.OutputService, AppState.OperatingPoints(index).Vorgabe.EinheitSel, AppState.Settings.Einheiten)
                            AppState.OperatingPoints(index).Vorgabe = .Vorgabe(index)
                        Next
                        If If(AppState.OperatingPoints(PayloadReader.ReadInt32(76980)).Vorgabe.Diff_Selected, 1, 0) = PayloadReader.ReadInt32(76984) Then
                            With AppState.OperatingPoints(PayloadReader.ReadInt32(76988)).Vorgabe.Diffusor
                                .Nr = PayloadReader.ReadInt32(76992)
                            End With
                        End If
                        entryCount = PayloadReader.ReadInt32(76996)
                        If If(matchesProject, 1, 0) = PayloadReader.ReadInt32(77000) Or If(AppState.ForceReload, 1, 0) = PayloadReader.ReadInt32(77004) Then
                        Else
                            entryCount = UBound(AppState.SpecificationList, PayloadReader.ReadInt32(77008))
                        End If
                        If entryCount > PayloadReader.ReadInt32(77012) Then
                            For index = PayloadReader.ReadInt32(77020) To UBound(AppState.SpecificationList, PayloadReader.ReadInt32(77016)) Step PayloadReader.ReadInt32(77252)
                                ' Only specifications whose TYP matches the project's Typ under
                                ' SingletonHolder0102 are searched.
                                If SingletonHolder0102.Invoke(AppState.SpecificationList(index).TYP, .ProjektTyp.Typ, PayloadReader.ReadInt32(77024) <> 0) = PayloadReader.ReadInt32(77028) Then
                                    For typeIndex = PayloadReader.ReadInt32(77036) To UBound(AppState.FanList.TypNr, PayloadReader.ReadInt32(77032)) Step PayloadReader.ReadInt32(77248)
                                        For zyIndex = PayloadReader.ReadInt32(77044) To UBound(AppState.FanList.TypNr, PayloadReader.ReadInt32(77040)) Step PayloadReader.ReadInt32(77244)
                                            For zxIndex = PayloadReader.ReadInt32(77052) To UBound(AppState.FanList.TypNr, PayloadReader.ReadInt32(77048)) Step PayloadReader.ReadInt32(77240)
                                                If HandleSlot001.Invoke(AppState.FanList.TypNr, typeIndex, zyIndex, zxIndex) = index Then
                                                    AppState.FanList.ZY = zyIndex
                                                    AppState.FanList.ZX = zxIndex
                                                    ' Unlike ApplyOperatingPoints, this also draws the
                                                    ' chart for the matching type, offset by a stored
                                                    ' amount.
                                                    My.Forms.FrmAnzeige.DisplayPanel.DrawChart(typeIndex - PayloadReader.ReadInt32(77056))
                                                    My.Forms.FrmAnzeige.DisplayPanel.LoadSettings(PayloadReader.ReadInt32(77060) <> 0)
                                                    With .Screenoptionen
                                                        CheckedSetter.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77064) <> 0)
                                                        CheckedSetter.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77068) <> 0)
                                                        CheckedSetter.Invoke(Sentinel0183.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77072) <> 0)
                                                        CheckedSetter.Invoke(SelfHolder036.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77076) <> 0)
                                                        If .Btopt(PayloadReader.ReadInt32(77080)) = PayloadReader.ReadInt32(77084) Then
                                                            CheckedSetter.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77088) <> 0)
                                                        ElseIf .Btopt(PayloadReader.ReadInt32(77092)) = PayloadReader.ReadInt32(77096) Then
                                                            CheckedSetter.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77100) <> 0)
                                                        ElseIf .Btopt(PayloadReader.ReadInt32(77104)) = PayloadReader.ReadInt32(77108) Then
                                                            CheckedSetter.Invoke(Sentinel0183.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77112) <> 0)
                                                        ElseIf .Btopt(PayloadReader.ReadInt32(77116)) = PayloadReader.ReadInt32(77120) Then
                                                            CheckedSetter.Invoke(SelfHolder036.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77124) <> 0)
                                                        End If
                                                    End With
                                                    If SingletonHolder0102.Invoke(AppState.ActiveFan.Vorgabe.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(77128) <> 0) = PayloadReader.ReadInt32(77132) Then
                                                        Sentinel0672.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77136) <> 0)
                                                    Else
                                                        Sentinel0672.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(77140) <> 0)
                                                    End If
                                                    ' Uses the ActivePointCount left by an earlier
                                                    ' ApplyOperatingPoints or by other code, because
                                                    ' this method never assigns it.
                                                    FanCalculator.LoadSetpoints(AppState.ActivePointCount, AppState.FanList.NVent)
                                                    ' The same layout as in ApplyOperatingPoints: each
                                                    ' point reads four values at (bpIndex - base) *
                                                    ' stride + offset from SngDaten, then
                                                    ' InstanceHolder0742 runs for each point.
                                                    For bpIndex = PayloadReader.ReadInt32(77144) To AppState.ActiveFan.nBP Step PayloadReader.ReadInt32(77212)
                                                        AppState.ActiveFan.BP(bpIndex).Daten.dL_BP = .Sonstiges.SngDaten((bpIndex - PayloadReader.ReadInt32(77148)) * PayloadReader.ReadInt32(77152) + PayloadReader.ReadInt32(77156) + PayloadReader.ReadInt32(77160))
                                                        AppState.ActiveFan.BP(bpIndex).Daten.dL_Dr = .Sonstiges.SngDaten((bpIndex - PayloadReader.ReadInt32(77164)) * PayloadReader.ReadInt32(77168) + PayloadReader.ReadInt32(77172) + PayloadReader.ReadInt32(77176))
                                                        AppState.ActiveFan.BP(bpIndex).Daten.dL_N = .Sonstiges.SngDaten((bpIndex - PayloadReader.ReadInt32(77180)) * PayloadReader.ReadInt32(77184) + PayloadReader.ReadInt32(77188) + PayloadReader.ReadInt32(77192))
                                                        AppState.ActiveFan.BP(bpIndex).Daten.dL_Rho = .Sonstiges.SngDaten((bpIndex - PayloadReader.ReadInt32(77196)) * PayloadReader.ReadInt32(77200) + PayloadReader.ReadInt32(77204) + PayloadReader.ReadInt32(77208))
                                                    Next
                                                    For bpIndex = PayloadReader.ReadInt32(77216) To AppState.ActiveFan.nBP Step PayloadReader.ReadInt32(77220)
                                                        InstanceHolder0742.Invoke(AppState.OutputService, AppState.ActiveFan, bpIndex)
                                                    Next
                                                    result = PayloadReader.ReadInt32(77224) <> 0
                                                    If AppState.ForceReload Then
                                                        AppState.SelectedPoint = PayloadReader.ReadInt32(77228)
                                                        AppState.PointTotal = PayloadReader.ReadInt32(77232)
                                                        AppState.ReferencePoints = New RVent2.obj_Betriebspunkt(PayloadReader.ReadInt32(77236) - 1) {}
                                                    End If
                                                End If
                                            Next
                                        Next
                                    Next
                                End If
                            Next
                        End If
                        ' Runs ApplyOperatingPoints in full, including its own save and restore.
                        ' If its flag matches the stored value, the kept set is restored here too.
                        ' Its return value does not change this method's result.
                        If If(ApplyOperatingPoints(), 1, 0) = PayloadReader.ReadInt32(77256) Then
                            AppState.PointCount = AppState.SelectedPoint
                            AppState.MaxPointIndex = AppState.PointTotal
                            AppState.OperatingPoints = AppState.ReferencePoints
                        End If
                    End If
                End With
            Catch ex As Exception
            End Try
            ' The result is set only when a matching TypNr cell was found, or is the initial
            ' stored flag if none was found or an exception ended the work.
            Return result
        End Function

        ''' <summary>
        ''' Saves AppState.ActiveFan with the given print options as a project keyed on two
        ''' FanDataSet columns, then reloads it as the open project. The return is the
        ''' ProjectKeyReader text, or resource 607 when the write reports the stored result value.
        ''' </summary>
        Public Function BuildProjectSummary(ByVal interactive As Boolean, ByVal options As AppState.PrintOptions2, ByVal mode As Integer) As String
            Dim result As String = ProjectKeyReader.Invoke(AppState.ProjectDataService, AppState.FanDataSet, interactive, AppState.PathSettings)
            Dim ado As RVent2.RVent2ClsProjektADO
            Dim saveResult As Integer
            Dim projectKey As String
            Dim shaftHeight As Single
            Dim impeller As RVent1.Laufrad1
            Dim data As DataSet
            Dim table As DataTable
            Dim rowIndex As Integer
            If SingletonHolder0102.Invoke(result, "", PayloadReader.ReadInt32(77260) <> 0) = PayloadReader.ReadInt32(77264) Then
                ado = New RVent2.RVent2ClsProjektADO
                saveResult = PayloadReader.ReadInt32(77268)
                projectKey = TextFormatter.Invoke(CStr(AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(77272))(TextResources.GetResource(6562)))) & TextResources.GetResource(3343) & TextFormatter.Invoke(CStr(AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(77276))(TextResources.GetResource(6589))))
                ' The shaft height is chosen from the housing sizes by the Stell option and stored
                ' as a Decimal on the console dimensions before the option fields are copied.
                shaftHeight = GetShaftHeight(options.Stell)
                With AppState.ActiveFan.Konsole.Masse
                    .hAchse = CDec(shaftHeight)
                End With
                With AppState.ActiveFan.Vorgabe.Ausführung
                    .Dreh = options.Dreh
                    .Stell = options.Stell
                    .StellMotor = options.StellMotor
                    .ATEX = options.Atex
                    .FEPA = options.Fepa
                    .Blocklager = options.Blocklager
                    .AKZ1 = options.Akz1
                    .AKZ2 = options.Akz2
                End With
                ' A new impeller and DataSet are filled from the active fan and the lookup table.
                ' The user text passed to SingletonHolder0322 is the department, a resource
                ' separator and the user name.
                impeller = New RVent1.Laufrad1
                data = New DataSet
                BasaltMarker.Invoke(impeller, data, AppState.LookupTable, AppState.PathSettings)
                SingletonHolder0322.Invoke(impeller, data, AppState.ActiveFan, AppState.LookupTable, AppState.CurrentUserData.Abteilung & TextResources.GetResource(6208) & AppState.CurrentUserData.Benutzername)
                ' Every row of every table gets the project key in the column named by resource
                ' 43967, and Sentinel0903 is then run on each table before the DataSet is written.
                For Each table In data.Tables
                    For rowIndex = PayloadReader.ReadInt32(77284) To table.Rows.Count - PayloadReader.ReadInt32(77280) Step PayloadReader.ReadInt32(77288)
                        table.Rows(rowIndex)(TextResources.GetResource(43967)) = projectKey
                    Next
                    Sentinel0903.Invoke(table)
                Next
                saveResult = ProjectWriter.Invoke(ado, data, projectKey, PayloadReader.ReadInt32(77292) <> 0, AppState.PathSettings)
                ' When ProjectWriter returns the stored value, the user is told, the preview flag
                ' is set and the label is reset. The reload and viewer steps below are skipped in
                ' that case.
                If saveResult = PayloadReader.ReadInt32(77296) Then
                    MsgBox(TextResources.GetResource(43972), CType(PayloadReader.ReadInt32(77300), MsgBoxStyle), TextResources.GetResource(11016))
                    AppState.ShowPreview = PayloadReader.ReadInt32(77304) <> 0
                    GaleVault.SetLabelText(Elm2.Invoke(My.Forms.FrmAnzeige), TextResources.GetResource(5075))
                    result = TextResources.GetResource(607)
                Else
                    AppState.ProjectFan = Nothing
                    ' ProjectFan is cleared and then filled again by ProjectLoader from the
                    ' FanDataSet. The label then shows the key columns joined by the separator,
                    ' without the TextFormatter step used for projectKey.
                    Dim loaded As Boolean = ProjectLoader.Invoke(AppState.ProjectService, AppState.FanDataSet, AppState.ProjectFan, AppState.PathSettings, AppState.Settings.Einheiten, PayloadReader.ReadInt32(77308) <> 0)
                    GaleVault.SetLabelText(Elm2.Invoke(My.Forms.FrmAnzeige), CStr(AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(77312))(TextResources.GetResource(6562)) & TextResources.GetResource(3343) & AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(77316))(TextResources.GetResource(6589))))
                    If AppState.UseLocalData Then
                        Dim startViewer As Boolean = PayloadReader.ReadInt32(77320) <> 0
                        ' The viewer decision depends on mode when it equals the stored value.
                        ' Otherwise it depends on IsFirstRun and AllowEdit, both of which Or
                        ' always evaluates.
                        If mode = PayloadReader.ReadInt32(77324) Then
                            startViewer = PayloadReader.ReadInt32(77328) <> 0
                        Else
                            If AppState.IsFirstRun Or AppState.AllowEdit Then
                                startViewer = PayloadReader.ReadInt32(77332) <> 0
                            Else
                                startViewer = PayloadReader.ReadInt32(77336) <> 0
                            End If
                        End If
                        If startViewer Then
                            Try
                                ' The command line is the application path, a resource text and
                                ' the formatted key columns. Shell runs it with a stored window
                                ' style, wait flag and timeout.
                                Dim commandLine As String = AppState.PathSettings.AppPath & TextResources.GetResource(44081) & TextFormatter.Invoke(CStr(AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(77340))(TextResources.GetResource(6562)) & TextResources.GetResource(3343) & AppState.FanDataSet.Tables(TextResources.GetResource(6545)).Rows(PayloadReader.ReadInt32(77344))(TextResources.GetResource(6589))))
                                Shell(commandLine, CType(PayloadReader.ReadInt32(77348), AppWinStyle), PayloadReader.ReadInt32(77352) <> 0, PayloadReader.ReadInt32(77356))
                            Catch ex As Exception
                                ' A failed start is reported to the user only. The rest of the
                                ' save still runs, and the answer is not used.
                                Dim answer As MsgBoxResult = MsgBox(TextResources.GetResource(6639), CType(PayloadReader.ReadInt32(77360), MsgBoxStyle), TextResources.GetResource(6680))
                            End Try
                        End If
                    End If
                    ' These flags are set only after a successful reload, and LoadProjectData
                    ' resets them again when the project is left.
                    AppState.IsCalculated = PayloadReader.ReadInt32(77364) <> 0
                    AppState.AllowEdit = PayloadReader.ReadInt32(77368) <> 0
                    AppState.IsFirstRun = PayloadReader.ReadInt32(77372) <> 0
                    AppState.ShowPreview = PayloadReader.ReadInt32(77376) <> 0
                    ' The saved project is now the shown one: its points are kept as the second
                    ' set, as ApplyOperatingPoints keeps them on an open, for LoadProjectData to
                    ' put back when the project is left.
                    If AppState.SelectedPoint = 0 Then
                        AppState.SelectedPoint = AppState.PointCount
                        AppState.PointTotal = AppState.MaxPointIndex
                        AppState.ReferencePoints = AppState.OperatingPoints
                    End If
                    ' The ID is set after the write, so it holds the same key that was written
                    ' into the saved rows.
                    AppState.ActiveFan.Vorgabe.ID = projectKey
                End If
            Else
                ' When the key check fails, nothing is written: the user sees a message, the
                ' preview flag is set and the label is reset.
                Dim answer As MsgBoxResult = MsgBox(TextResources.GetResource(43972), CType(PayloadReader.ReadInt32(77380), MsgBoxStyle), TextResources.GetResource(11016))
                AppState.ShowPreview = PayloadReader.ReadInt32(77384) <> 0
                GaleVault.SetLabelText(Elm2.Invoke(My.Forms.FrmAnzeige), TextResources.GetResource(5075))
            End If
            Return result
        End Function

        ''' <summary>
        ''' Returns one of the housing heights h1, h2 or h3 of the active fan, chosen by comparing
        ''' stell with stored limits.
        ''' </summary>
        Private Function GetShaftHeight(ByVal stell As Integer) As Single
            ' The stored starting value is always replaced, because the If below has an Else
            ' branch.
            Dim height As Single = PayloadReader.ReadSingle(77388)
            With AppState.ActiveFan.Gehäuse.Masse
                ' Each test is turned into 1 or 0 and compared with a stored value, so the stored
                ' data decides whether a range check has to hold or fail. The And operator
                ' evaluates both sides.
                If If(stell < PayloadReader.ReadInt32(77392), 1, 0) = PayloadReader.ReadInt32(77396) And If(stell > PayloadReader.ReadInt32(77400), 1, 0) = PayloadReader.ReadInt32(77404) Then
                    height = CSng(.h3)
                ElseIf stell > PayloadReader.ReadInt32(77408) And If(stell > PayloadReader.ReadInt32(77412), 1, 0) = PayloadReader.ReadInt32(77416) Then
                    height = CSng(.h1)
                Else
                    ' h2 is the fallback for any stell value that neither earlier test selects.
                    height = CSng(.h2)
                End If
            End With
            Return height
        End Function

    End Module
End Namespace
