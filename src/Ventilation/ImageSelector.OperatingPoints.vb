' Draws a pressure and volume-flow chart for this control and places its markers. Render first
' draws into a temporary bitmap that it then discards. It stores the size and the pressure and
' volume limits in _chartPicture. It then draws the operating-point targets into a second bitmap
' that becomes the displayed image, updates the state of list items and positions two markers for
' the point at AppState.MaxPointIndex. DrawPoints passes the same _chartPicture to draw the
' current point onto the control's image.
Imports System.Drawing.Imaging

Namespace Ventilation
Partial Class ImageSelector
    Inherits System.Windows.Forms.UserControl

    'Bilder für die Grafikausgabe
    'kleinster und größter Druck, kleinster und größter Volumenstrom:

    Friend Sub Render(Optional ByVal SideIndex As Integer = 0)

        LoadSettings(PayloadReader.ReadInt32(1268) <> 0)

        'Leeres Bild erstellen:
        Dim Img As Bitmap = CedarSignal.Invoke(_imageWidth, _imageHeight, CType(PayloadReader.ReadInt32(1272), PixelFormat))
        Dim g As Graphics = Sentinel0713.Invoke(Img)
        Yonder.Execute(g, HandleSlot108.Invoke(Sentinel0782.Invoke()), PayloadReader.ReadInt32(1276), PayloadReader.ReadInt32(1280), _imageWidth, _imageHeight)
        ' The Graphics and the temporary bitmap are released right after Yonder.Execute, so this
        ' bitmap outlives nothing; the displayed image is built separately from Img1 below.
        g.Dispose()
        Img.Dispose()

        'Objektspezifische Variablen zum Bild hinzufügen:
        With _chartPicture
            ' The drawing call and both marker calculations below read the size and limits stored
            ' here, so they must be set before either.
            .Width = _imageWidth
            .Height = _imageHeight
            .Pmin = InstanceHolder045.Invoke(_pressureMin)
            .Pmax = InstanceHolder045.Invoke(_pressureMax)
            .Vmin = InstanceHolder045.Invoke(_volumeMin)
            .Vmax = InstanceHolder045.Invoke(_volumeMax)
        End With

        Dim pbImg As PictureBox = InstanceHolder136.Execute(Me)
        Dim Img1 As Bitmap = ImageSourceConverter.Invoke(SingletonHolder0452.Execute(InstanceHolder148.Execute(Me)))
        Dim G1 As Graphics = Sentinel0713.Invoke(Img1)
        'Vorgabe-Array zwischenspeichern:
        Dim BPVorgabe(AppState.PointCount + PayloadReader.ReadInt32(1284) - 1) As RVent2.obj_BPVorgabe
        Dim i As Integer
        For i = PayloadReader.ReadInt32(1288) To AppState.PointCount Step PayloadReader.ReadInt32(1292)
            BPVorgabe(i) = AppState.OperatingPoints(i).Vorgabe
        Next
        ' Draws the collected targets onto Img1, with MaxPointIndex passed as a separate argument.
        SentinelHolder138.Execute(AppState.OutputService, G1, _chartPicture, BPVorgabe, AppState.MaxPointIndex)
        G1.Dispose()

        'obigen Bild laden:
        InstanceHolder0402.Execute(pbImg, Img1)
        ' Img1 is handed to both targets and is deliberately not disposed here, since it remains
        ' the image they show.
        InstanceHolder0402.Execute(InstanceHolder148.Execute(Me), Img1)

        pbImg = Nothing

        For i = PayloadReader.ReadInt32(1300) To HandleSlot059.Execute(Sage2.Execute(Sentinel0023.Execute(Me))) - PayloadReader.ReadInt32(1296) Step PayloadReader.ReadInt32(1328)
            ' For each item, a value derived from it is compared with resource text 1192 using a
            ' stored flag. Only items whose comparison result equals a stored value are changed.
            If SingletonHolder0102.Invoke(Sentinel0154.Invoke(Jigsaw.Invoke(InstanceHolder1422.Execute(SingletonHolder085.Execute(Sage2.Execute(Sentinel0023.Execute(Me)), i)), PayloadReader.ReadInt32(1304))), TextResources.GetResource(1192), PayloadReader.ReadInt32(1308) <> 0) = PayloadReader.ReadInt32(1312) Then
                ' The item's numeric value is tested against PointCount to choose which of two
                ' stored boolean states it receives.
                If If(SelfHolder135.Invoke(ValueAccessor.Execute(SingletonHolder085.Execute(Sage2.Execute(Sentinel0023.Execute(Me)), i))) > AppState.PointCount, 1, 0) = PayloadReader.ReadInt32(1316) Then
                    Sentinel0672.Execute(SingletonHolder085.Execute(Sage2.Execute(Sentinel0023.Execute(Me)), i), PayloadReader.ReadInt32(1320) <> 0)
                Else
                    Sentinel0672.Execute(SingletonHolder085.Execute(Sage2.Execute(Sentinel0023.Execute(Me)), i), PayloadReader.ReadInt32(1324) <> 0)
                End If
            End If
        Next

        Dim ObenY As Single
        Dim UntenY As Single
        With _chartPicture
            If InstanceHolder0712.Execute(InstanceHolder070.Execute(Me)) Then
                ' The volume marker starts from the Vol target of the point at MaxPointIndex,
                ' scaled by a stored factor.
                ObenY = AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.Vol * PayloadReader.ReadSingle(1332)
                'Markierung berechnen und setzen:
                UntenY = CSng((ValueMapper.Invoke(ObenY) - ValueMapper.Invoke(.Vmin)) / (ValueMapper.Invoke(.Vmax) - ValueMapper.Invoke(.Vmin)) * .Width - PayloadReader.ReadDouble(1336) * SingletonHolder0992.Execute(InstanceHolder070.Execute(Me)))
                ' The position is clamped into the range read from the same object before it is
                ' applied, so an out-of-range target pins the marker to an edge.
                If UntenY < Sentinel1123.Execute(InstanceHolder070.Execute(Me)) Then
                    SingletonHolder025.Execute(InstanceHolder070.Execute(Me), Sentinel1123.Execute(InstanceHolder070.Execute(Me)))
                ElseIf UntenY > GaleAnchor.Execute(InstanceHolder070.Execute(Me)) Then
                    SingletonHolder025.Execute(InstanceHolder070.Execute(Me), GaleAnchor.Execute(InstanceHolder070.Execute(Me)))
                Else
                    SingletonHolder025.Execute(InstanceHolder070.Execute(Me), CInt(Fix(SingletonHolder1222.Invoke(UntenY))))
                End If
                ' Both objects are shifted by the marker's own offsets so they follow the new
                ' marker position.
                LeftSetter.Execute(InstanceHolder136.Execute(Me), PayloadReader.ReadInt32(1344) - SingletonHolder0042.Execute(InstanceHolder070.Execute(Me)) + SingletonHolder0412.Execute(InstanceHolder070.Execute(Me)))
                LeftSetter.Execute(ControlHeightAccessor.Execute(Me), PayloadReader.ReadInt32(1348) - SingletonHolder0042.Execute(InstanceHolder070.Execute(Me)) + SingletonHolder0412.Execute(InstanceHolder070.Execute(Me)))
            End If

            If InstanceHolder0712.Execute(Sentinel1463.Execute(Me)) Then
                'Markierung berechnen und setzen:
                ObenY = BPVorgabe(AppState.MaxPointIndex).dP / PayloadReader.ReadSingle(1352) * (PayloadReader.ReadSingle(1356) / AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.Rho)
                ' Subtracting from the lower edge turns the height fraction into a screen Y, so
                ' higher pressure places the marker higher.
                UntenY = CSng(GaleAnchor.Execute(Sentinel1463.Execute(Me)) - SentinelHolder078.Execute(Sentinel1463.Execute(Me)) - ((ValueMapper.Invoke(ObenY) - ValueMapper.Invoke(.Pmin)) / (ValueMapper.Invoke(.Pmax) - ValueMapper.Invoke(.Pmin)) * .Height - PayloadReader.ReadDouble(1360) * HandleSlot092.Execute(Sentinel1463.Execute(Me))))
                If UntenY < Sentinel1123.Execute(Sentinel1463.Execute(Me)) Then
                    SingletonHolder025.Execute(Sentinel1463.Execute(Me), Sentinel1123.Execute(Sentinel1463.Execute(Me)))
                ElseIf UntenY > GaleAnchor.Execute(Sentinel1463.Execute(Me)) - SentinelHolder078.Execute(Sentinel1463.Execute(Me)) + PayloadReader.ReadInt32(1368) Then
                    SingletonHolder025.Execute(Sentinel1463.Execute(Me), GaleAnchor.Execute(Sentinel1463.Execute(Me)) - SentinelHolder078.Execute(Sentinel1463.Execute(Me)) + PayloadReader.ReadInt32(1372))
                Else
                    SingletonHolder025.Execute(Sentinel1463.Execute(Me), CInt(Fix(SingletonHolder1222.Invoke(UntenY))))
                End If
                SelfHolder104.Execute(InstanceHolder136.Execute(Me), PayloadReader.ReadInt32(1376) - SingletonHolder0042.Execute(Sentinel1463.Execute(Me)) + Fennel2.Execute(Sentinel1463.Execute(Me)))
                SelfHolder104.Execute(SelfHolder136.Execute(Me), PayloadReader.ReadInt32(1380) - SingletonHolder0042.Execute(Sentinel1463.Execute(Me)) + Fennel2.Execute(Sentinel1463.Execute(Me)))
            End If
        End With

        ' Items are arranged only after both markers are placed.
        ArrangeItems(PayloadReader.ReadInt32(1384))

    End Sub

    Friend Sub DrawPoints()
        ' Nothing is drawn unless NVent exceeds a stored threshold.
        If AppState.FanList.NVent > PayloadReader.ReadInt32(1388) Then
            With AppState.FanList
                Dim gImg As Graphics = SentinelHolder105.Execute(InstanceHolder136.Execute(Me))
                InstanceHolder0402.Execute(InstanceHolder136.Execute(Me), SingletonHolder0452.Execute(InstanceHolder148.Execute(Me)))
                FormRefresher.Execute(InstanceHolder136.Execute(Me))
                'aktuellen Punkt zeichnen:
                SingletonHolder0852.Execute(AppState.OutputService, gImg, _chartPicture, Sentinel0323.Invoke(.XPunkt, .ZY, .ZX), .YPunkt(.ZY))
                ' Only the Graphics obtained here is disposed; the image stays with the control.
                gImg.Dispose()
            End With
        End If
    End Sub

End Class

End Namespace
