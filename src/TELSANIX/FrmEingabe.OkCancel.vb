' Handles load, save, gas-selection and numeric-text events for the input form. On save, it needs
' project data to load, takes an index from whichever of six checked controls is set, reloads the
' preset, and writes series, form, frequency and control-mode values into each default entry.
' After a series check passes, it saves settings and refreshes FrmAnzeige's panel and toggles.
' Load and a completed save both end with the same InstanceHolder019.Run(Me) call.
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InstanceHolder019.Run(Me)
    End Sub
    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim Zaehler As Integer
        Dim TCDat1 As Integer
        Dim MesStr As Boolean
        MesStr = AppState.ShowPreview
        ' Saving goes ahead only when LoadProjectData returns True; otherwise the click does
        ' nothing.
        If ProjectOperations.LoadProjectData() Then
            ' While _flagState2 is set, a message is shown and the save stops before any default
            ' entry is changed.
            If _flagState2 Then
                OnyxBeacon.Run(TextResources.GetResource(24748), CType(PayloadReader.ReadInt32(50636), MsgBoxStyle), TextResources.GetResource(11016))
                Exit Sub
            Else

                ' The first checked control in this chain decides the index. If none is checked,
                ' _currentIndex keeps its earlier value.
                If CheckedReader.Invoke(Dogwood.Invoke(Me)) = True Then
                    _currentIndex = PayloadReader.ReadInt32(50640)
                ElseIf CheckedReader.Invoke(PointRadio2Accessor.Invoke(Me)) = True Then
                    _currentIndex = PayloadReader.ReadInt32(50644)
                ElseIf CheckedReader.Invoke(HandleSlot035.Invoke(Me)) = True Then
                    _currentIndex = PayloadReader.ReadInt32(50648)
                ElseIf CheckedReader.Invoke(Zigzag.Invoke(Me)) = True Then
                    _currentIndex = PayloadReader.ReadInt32(50652)
                ElseIf CheckedReader.Invoke(Sentinel0912.Invoke(Me)) = True Then
                    _currentIndex = PayloadReader.ReadInt32(50656)
                ElseIf CheckedReader.Invoke(InstanceHolder1482.Invoke(Me)) = True Then
                    _currentIndex = PayloadReader.ReadInt32(50660)
                End If
                ' The preset is read for _selectedIndex, not for the _currentIndex chosen just
                ' above.
                ReadPreset(_selectedIndex)
                ' Every entry in the loop range gets the same series, form and frequency, taken
                ' from the same controls.
                For Zaehler = PayloadReader.ReadInt32(50664) To _lastIndex Step PayloadReader.ReadInt32(50700)
                    With _bpDefaults(Zaehler)
                        .BAUREIHE = InstanceHolder044.Invoke(SingletonHolder0352.Invoke(Me))
                        .BAUFORM = ControlTextReader.Invoke(BauformAccessor.Invoke(Me))

                        If CheckedReader.Invoke(InstanceHolder1183.Invoke(Me)) = True Then
                            .Freq = PayloadReader.ReadInt32(50668)
                        ElseIf CheckedReader.Invoke(SelfHolder041.Invoke(Me)) = True Then
                            .Freq = PayloadReader.ReadInt32(50672)
                        Else
                            .Freq = PayloadReader.ReadInt32(50676)
                        End If

                        ' If(...) turns the comparison into 1 or 0, and that result is checked
                        ' against a stored number. Regelung changes only when the two match;
                        ' otherwise the entry keeps its earlier Regelung.
                        If If(Zaehler = _currentIndex - PayloadReader.ReadInt32(50680), 1, 0) = PayloadReader.ReadInt32(50684) Then
                            If CheckedReader.Invoke(OBox13Accessor.Invoke(Me)) = True Then
                                .Regelung = PayloadReader.ReadInt32(50688)
                            ElseIf CheckedReader.Invoke(SelfHolder139.Invoke(Me)) = True Then
                                .Regelung = PayloadReader.ReadInt32(50692)
                            Else
                                .Regelung = PayloadReader.ReadInt32(50696)
                            End If
                        End If
                        ' Diff_Selected is written for every entry, whether or not Regelung
                        ' changed.
                        .Diff_Selected = SentinelHolder030.Invoke(ChkBox6Accessor.Invoke(Me))
                    End With
                Next Zaehler
                TCDat1 = PayloadReader.ReadInt32(50704)
                ' Because this uses Or and not OrElse, SingletonHolder0102.Run is called even when
                ' the first test already holds.
                If TCDat1 = PayloadReader.ReadInt32(50708) Or SingletonHolder0102.Run(_bpDefaults(PayloadReader.ReadInt32(50712)).BAUREIHE, TextResources.GetResource(6226), PayloadReader.ReadInt32(50716) <> 0) = PayloadReader.ReadInt32(50720) Then


                    TCDat1 = AppState.UpdateSeriesEntry(_bpDefaults(PayloadReader.ReadInt32(50724)).BAUREIHE, _bpDefaults(PayloadReader.ReadInt32(50728)).BAUFORM, _bpDefaults(PayloadReader.ReadInt32(50732)).Freq, 0D, 0D, 0D, PayloadReader.ReadInt32(50736), "", "")
                End If
                ' TCDat1 holds either its starting value or the result of UpdateSeriesEntry. A
                ' match here shows a message and leaves before settings are saved or the display
                ' is touched.
                If TCDat1 = PayloadReader.ReadInt32(50740) Then
                    OnyxBeacon.Run(TextResources.GetResource(24807), CType(PayloadReader.ReadInt32(50744), MsgBoxStyle), TextResources.GetResource(11016))
                    Exit Sub
                End If

                ' Settings are saved only after every entry is filled and the series check has
                ' passed.
                SaveToSettings()
                AppState.ShowLicenseWarning()
                Dim TC As ImageSelector
                TC = My.Forms.FrmAnzeige.DisplayPanel
                AppState.UseStandardAir = PayloadReader.ReadInt32(50748) <> 0
                AppState.ShowDetails = PayloadReader.ReadInt32(50752) <> 0
                TC.UpdateChart(PayloadReader.ReadInt32(50756))
                TC.Render(PayloadReader.ReadInt32(50760))
                TC.LoadSettings(PayloadReader.ReadInt32(50764) <> 0)

                ' Only this local reference is cleared; the panel itself stays on FrmAnzeige.
                TC = Nothing

                ' Both branches end with the same Sentinel0672 call, each with its own stored
                ' flag. The else branch sets two check states first, but only when Sentinel1474
                ' returns True.
                If SingletonHolder0102.Run(_bpDefaults(PayloadReader.ReadInt32(50768)).BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(50772) <> 0) = PayloadReader.ReadInt32(50776) Then
                    Sentinel0672.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(50780) <> 0)
                Else

                    If Sentinel1474.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige)) Then
                        CheckedSetter.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(50784) <> 0)
                        CheckedSetter.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(50788) <> 0)

                    End If
                    Sentinel0672.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(50792) <> 0)
                End If
                ' A successful save ends with the same call the form makes on load.
                InstanceHolder019.Run(Me)
            End If
        End If
    End Sub
    Private Sub OnNoOp(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub OnGasSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Forms.GasMixForm.SetSelectedIndex(_selectedIndex)
        InstanceHolder078.Invoke(My.Forms.GasMixForm)
        ' The warning text is built only when the selected gas's constant is above a stored limit.
        ' The value is formatted and then passed, together with a control, to HandleSlot139.
        If _gasList(_selectedIndex).Gaskonstante > PayloadReader.ReadSingle(50796) Then
            HandleSlot139.Invoke(InstanceHolder014.Invoke(Me), TextFormatter.Run(FloatFormatter.Run(_gasList(_selectedIndex).Gaskonstante)))
        End If
        ' The preset is reloaded after the gas mix form has taken the new index.
        ReadPreset(_selectedIndex)
    End Sub
    Private Sub OnNumericTextBoxChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tbx As TextBox
        ' CType throws if sender is not a TextBox, so this handler is meant only for text boxes.
        tbx = CType(sender, TextBox)
        SingletonHolder057.Invoke(tbx, PayloadReader.ReadInt32(50800))
        ' The text box's text is passed through SingletonHolder1232.Run, and the result is stored
        ' back on the same text box.
        SingletonHolder1342.Invoke(tbx, SingletonHolder1232.Run(ControlHost.Invoke(tbx)))
        SelfHolder080.Invoke(tbx)
    End Sub
End Class
End Namespace
