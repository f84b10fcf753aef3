' Startup and event wiring for the input form. Each preset button handler forwards a stored
' integer to Sub_AnmeldeButtonsEinAus. Closing the form hands it to SingletonHolder135.Process.
' The load handler reads its constants from PayloadReader at fixed offsets. It then refreshes and
' loads settings, captures the view into a rotated bitmap, reads the selected preset, and sets
' check and visibility states from _bpDefaults.
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits Form

    ''' <summary>
    ''' Each preset handler reads its own stored Int32, four bytes after the previous handler's, and
    ''' passes it to Sub_AnmeldeButtonsEinAus.
    ''' </summary>
    Private Sub OnPresetOneClick(sender As Object, e As EventArgs)
        Sub_AnmeldeButtonsEinAus(PayloadReader.ReadInt32(50080))
    End Sub

    Private Sub OnPresetTwoClick(sender As Object, e As EventArgs)
        Sub_AnmeldeButtonsEinAus(PayloadReader.ReadInt32(50084))
    End Sub

    Private Sub OnPresetThreeClick(sender As Object, e As EventArgs)
        Sub_AnmeldeButtonsEinAus(PayloadReader.ReadInt32(50088))
    End Sub

    Private Sub OnPresetFourClick(sender As Object, e As EventArgs)
        Sub_AnmeldeButtonsEinAus(PayloadReader.ReadInt32(50092))
    End Sub

    Private Sub OnPresetFiveClick(sender As Object, e As EventArgs)
        Sub_AnmeldeButtonsEinAus(PayloadReader.ReadInt32(50096))
    End Sub

    Private Sub OnPresetSixClick(sender As Object, e As EventArgs)
        Sub_AnmeldeButtonsEinAus(PayloadReader.ReadInt32(50100))
    End Sub

    Private Sub OnPresetSevenClick(sender As Object, e As EventArgs)
        Sub_AnmeldeButtonsEinAus(PayloadReader.ReadInt32(50104))
    End Sub

    ''' <summary>
    ''' This is the last preset slot; the next offset, 50112, is read by InitializeFormData as
    ''' _flagState1.
    ''' </summary>
    Private Sub OnPresetEightClick(sender As Object, e As EventArgs)
        Sub_AnmeldeButtonsEinAus(PayloadReader.ReadInt32(50108))
    End Sub

    ''' <summary>
    ''' Runs on FormClosed, after the form has closed, and passes the form itself to Process.
    ''' </summary>
    Private Sub SaveSettingsOnClose(sender As Object, e As FormClosedEventArgs)
        SingletonHolder135.Process(Me)
    End Sub

    Private Sub InitializeFormData(sender As Object, e As EventArgs)

        ' Any nonzero stored value sets the flag; zero clears it.
        _flagState1 = PayloadReader.ReadInt32(50112) <> 0

        AppState.ClampFormToScreen(Me, PayloadReader.ReadInt32(50116))

        FormRefresher.Refresh(Me)

        LoadSettingsIntoForm()

        ' Refreshing both before and after LoadSettingsIntoForm means the view is redrawn with the
        ' loaded settings before it is drawn into the bitmap below.
        FormRefresher.Refresh(Me)

        Dim i As Integer

        ' The bitmap matches the view's width and height; its pixel format is a stored integer
        ' cast to PixelFormat.
        Dim bm As Bitmap = CedarSignal.CreateBitmap(SingletonHolder0992.GetWidth(SentinelHolder044.GetView(Me)), HandleSlot092.GetHeight(SentinelHolder044.GetView(Me)), CType(PayloadReader.ReadInt32(50120), System.Drawing.Imaging.PixelFormat))

        ' R starts as a default Rectangle; the next two calls give it the view's height and width.
        Dim R As Rectangle = Nothing
        Sentinel0052.Apply(R, HandleSlot092.GetHeight(SentinelHolder044.GetView(Me)))
        RectangleWidthSetter.SetWidth(R, SingletonHolder0992.GetWidth(SentinelHolder044.GetView(Me)))

        ImageDrawer.Draw(SentinelHolder044.GetView(Me), bm, R)

        ' A stored value cast to RotateFlipType picks the rotation or flip applied before the
        ' bitmap becomes the picture.
        HandleSlot070.RotateFlip(bm, CType(PayloadReader.ReadInt32(50124), RotateFlipType))
        InstanceHolder0402.SetImage(PictureAccessor.GetPicture(Me), bm)

        NectarBeacon.Process(Me)

        LoadFromSettings()

        ReadPreset(_selectedIndex)

        RebuildSeriesMenu()

        ' This sets a default for the OBox13 button, which the loop below may overwrite.
        Sentinel0953.SetChecked(OBox13Accessor.GetButton(Me), PayloadReader.ReadInt32(50128) <> 0)

        Dim iBP As Integer = SentinelHolder141.GetUpperBound(_bpDefaults, PayloadReader.ReadInt32(50132))

        For i = PayloadReader.ReadInt32(50136) To iBP Step PayloadReader.ReadInt32(50164)

            ' The test yields 1 only for the entry at _currentIndex. If the stored value is 1,
            ' only that entry is handled; if it is 0, every other entry is.
            If If(_currentIndex = i, 1, 0) = PayloadReader.ReadInt32(50140) Then

                With _bpDefaults(i)
                    ' Regelung picks the control to check: the first match goes to OBox13, the
                    ' second to SelfHolder139's control, and any other value to
                    ' InstanceHolder059's.
                    If .Regelung = PayloadReader.ReadInt32(50144) Then
                        Sentinel0953.SetChecked(OBox13Accessor.GetButton(Me), PayloadReader.ReadInt32(50148) <> 0)

                    ElseIf .Regelung = PayloadReader.ReadInt32(50152) Then
                        Sentinel0953.SetChecked(SelfHolder139.GetControl(Me), PayloadReader.ReadInt32(50156) <> 0)

                    Else
                        Sentinel0953.SetChecked(InstanceHolder059.GetControl(Me), PayloadReader.ReadInt32(50160) <> 0)
                    End If

                End With
            End If
        Next

        ' The toggle is shown when the stored value is nonzero.
        Hub.SetVisible(ToggleAccessor.GetToggle(Me), PayloadReader.ReadInt32(50168) <> 0)

    End Sub

End Class
End Namespace
