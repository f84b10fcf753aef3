' Loads the selector's display state and redraws its fan chart. LoadSettings reads a fixed set of
' boolean switches from PayloadReader and applies them to controls of this control and of
' FrmAnzeige, resets the active fan to the reference fan and copies one image into a picture box.
' UpdateChart may call LoadSettings first. It then either renders a chart from the fan list and
' the stored pressure and volume ranges, or reuses the existing source image, and shows the result
' in two picture boxes.
Namespace Ventilation
Partial Class ImageSelector
    Inherits UserControl

    ''' <summary>
    ''' clearText only decides whether one text is emptied; every other setting is applied either
    ''' way.
    ''' </summary>
    Friend Sub LoadSettings(Optional ByVal clearText As Boolean = False)

        Hub.Invoke(NectarSignal.Invoke(Me), PayloadReader.ReadInt32(1148) <> 0)
        Hub.Invoke(ItemBox.Invoke(Me), PayloadReader.ReadInt32(1152) <> 0)

        If clearText Then TextSetter.Invoke(Sentinel135.Invoke(Me), "")
        ' Any fan chosen since the last load is discarded, so later drawing starts again from the
        ' reference fan.
        AppState.ActiveFan = AppState.ReferenceFan

        AppState.IsInitialized = PayloadReader.ReadInt32(1156) <> 0
        AppState.IsValid = PayloadReader.ReadInt32(1160) <> 0
        AppState.ShowDetails = PayloadReader.ReadInt32(1164) <> 0

        Sentinel0672.Invoke(Sentinel1004.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1168) <> 0)
        Sentinel0672.Invoke(Sentinel1262.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1172) <> 0)
        Sentinel0672.Invoke(HandleSlot010.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1176) <> 0)
        Sentinel0672.Invoke(Wicket.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1180) <> 0)
        Sentinel0672.Invoke(SentinelHolder056.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1184) <> 0)
        ' The same FrmAnzeige element gets one of two switch values, depending on whether the
        ' result computed from the operating point's BAUFORM equals the value read next.
        If SingletonHolder0102.Execute(AppState.OperatingPoints(PayloadReader.ReadInt32(1188)).Vorgabe.BAUFORM, TextResources.GetResource(1185), PayloadReader.ReadInt32(1192) <> 0) = PayloadReader.ReadInt32(1196) Then Sentinel0672.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1200) <> 0) Else Sentinel0672.Invoke(OnyxMarker.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1204) <> 0)
        Sentinel0672.Invoke(Sentinel0183.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1208) <> 0)

        Sentinel0672.Invoke(SelfHolder036.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1212) <> 0)
        Sentinel0672.Invoke(Gale.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1216) <> 0)
        Sentinel0672.Invoke(ValueLocator.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1220) <> 0)
        Sentinel0672.Invoke(InstanceHolder125.Invoke(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(1224) <> 0)

        InstanceHolder0402.Invoke(InstanceHolder136.Invoke(Me), SingletonHolder0452.Invoke(InstanceHolder148.Invoke(Me)))

        ' IsLoaded is set last, so it changes only after all other settings have been applied.
        IsLoaded = PayloadReader.ReadInt32(1228) <> 0

    End Sub

    Friend Sub UpdateChart(Optional ByVal x As Integer = 0)

        ' The reload runs before the fan-count test, so the drawing below works from the reset
        ' state.
        If x = PayloadReader.ReadInt32(1232) Then LoadSettings(PayloadReader.ReadInt32(1236) <> 0) : Hub.Invoke(Sentinel135.Invoke(Me), PayloadReader.ReadInt32(1240) <> 0)

        If AppState.FanList.NVent > PayloadReader.ReadInt32(1244) Or x = PayloadReader.ReadInt32(1248) Then

            Dim b1 As Bitmap
            Dim g1 As Graphics
            Dim bl As Brush

            ' The bitmap takes the stored image size, which is also copied into the chart settings
            ' below, so the bitmap and the chart use the same size.
            b1 = CedarSignal.Execute(_imageWidth, _imageHeight, CType(PayloadReader.ReadInt32(1252), Imaging.PixelFormat))
            g1 = Sentinel0713.Execute(b1)
            bl = HandleSlot108.Execute(Sentinel0782.Execute())
            Yonder.Invoke(g1, bl, PayloadReader.ReadInt32(1256), PayloadReader.ReadInt32(1260), _imageWidth, _imageHeight)

            With _chartPicture
                .Width = _imageWidth : .Height = _imageHeight

                ' The chart's axis limits are recomputed from the stored pressure and volume
                ' ranges on each redraw.
                .Pmin = InstanceHolder045.Execute(_pressureMin)
                .Pmax = InstanceHolder045.Execute(_pressureMax)
                .Vmin = InstanceHolder045.Execute(_volumeMin)
                .Vmax = InstanceHolder045.Execute(_volumeMax)

            End With

            Dim p1 As PictureBox = InstanceHolder136.Invoke(Me)

            ' The first bitmap, its brush and its graphics are released here. b1 is then replaced
            ' by a bitmap built from the source image, and that bitmap is the one drawn on.
            g1.Dispose()
            bl.Dispose()
            b1.Dispose()
            b1 = ImageSourceConverter.Execute(SingletonHolder0452.Invoke(Tundra.Invoke(Me)))
            g1 = Sentinel0713.Execute(b1)

            If x = PayloadReader.ReadInt32(1264) Then InstanceHolder57.Invoke(AppState.OutputService, g1, _chartPicture, AppState.FanList) Else InstanceHolder57.Invoke(AppState.OutputService, g1, _chartPicture, AppState.FanList)
            ' Only the graphics is disposed; b1 stays alive because both picture boxes receive it.
            g1.Dispose()
            InstanceHolder0402.Invoke(p1, b1)
            InstanceHolder0402.Invoke(InstanceHolder148.Invoke(Me), b1)
            p1 = Nothing
        Else
            ' When the fan count does not exceed the threshold and x does not match, nothing is
            ' drawn and both picture boxes show the source image.
            Dim p1 As PictureBox = InstanceHolder136.Invoke(Me)
            InstanceHolder0402.Invoke(p1, SingletonHolder0452.Invoke(Tundra.Invoke(Me)))
            InstanceHolder0402.Invoke(InstanceHolder148.Invoke(Me), SingletonHolder0452.Invoke(Tundra.Invoke(Me)))
            p1 = Nothing
        End If

    End Sub

End Class
End Namespace
