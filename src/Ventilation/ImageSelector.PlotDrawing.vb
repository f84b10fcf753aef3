' Renders the chart images shown by the ImageSelector control's picture boxes. DrawPlot and
' DrawAnnotatedPlot first give each box a fresh bitmap painted with a background brush. They then
' hand a drawing routine a Graphics over a bitmap built from that box's image, together with the
' shared _chartPicture. Because _chartPicture is reused for every box, its Width and Height must
' be set to the target box before each drawing step. DrawAnnotatedPlot ends by restoring
' _chartPicture to the main image size and limits, which is the state DrawPoints uses when it
' marks selected points on the main box's image.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Namespace Ventilation
    Partial Friend Class ImageSelector
        Inherits System.Windows.Forms.UserControl

        Friend Sub DrawPlot()

            Dim Bereich As Bitmap
            Dim Grafik As Graphics
            Dim FarbPinsel As Brush
            Dim Bild As PictureBox

            ' The main background is sized by _imageWidth and _imageHeight, the same values later
            ' put into _chartPicture for the main chart, so background and plot cover the same
            ' area.
            Bereich = CedarSignal.Create(_imageWidth, _imageHeight, PayloadReader.ReadInt32(1032))

            Grafik = Sentinel0713.Create(Bereich)
            FarbPinsel = HandleSlot108.Create(Sentinel0782.Create())
            Yonder.Invoke(Grafik, FarbPinsel, PayloadReader.ReadInt32(1036), PayloadReader.ReadInt32(1040), _imageWidth, _imageHeight)
            FarbPinsel.Dispose()

            CurrentImage = Bereich  'Hintergrund neu laden
            ' ReferenceHeight is taken from Grafik before it is disposed on the next line;
            ' InstanceHolder138 needs a live Graphics, so the Dispose cannot move above this step.
            AppState.ReferenceHeight = InstanceHolder138.Invoke(Grafik) / PayloadReader.ReadSingle(1044)
            Grafik.Dispose()

            ' Each of the three secondary boxes gets a bitmap matching its own width and height,
            ' painted with a brush of that box's own color. The brush and Graphics are released
            ' before the bitmap is handed to the box.
            Bereich = CedarSignal.Create(SingletonHolder0992.Invoke(SelfHolder136.Invoke(Me)), HandleSlot092.Invoke(SelfHolder136.Invoke(Me)), PayloadReader.ReadInt32(1048))
            Grafik = Sentinel0713.Create(Bereich)
            FarbPinsel = HandleSlot108.Create(ControlColorReader.Invoke(SelfHolder136.Invoke(Me)))
            Yonder.Invoke(Grafik, FarbPinsel, PayloadReader.ReadInt32(1052), PayloadReader.ReadInt32(1056), SingletonHolder0992.Invoke(SelfHolder136.Invoke(Me)), HandleSlot092.Invoke(SelfHolder136.Invoke(Me)))
            Grafik.Dispose()
            FarbPinsel.Dispose()
            InstanceHolder0402.Invoke(SelfHolder136.Invoke(Me), Bereich)

            Bereich = CedarSignal.Create(SingletonHolder0992.Invoke(ControlHeightAccessor.Invoke(Me)), HandleSlot092.Invoke(ControlHeightAccessor.Invoke(Me)), PayloadReader.ReadInt32(1060))
            Grafik = Sentinel0713.Create(Bereich)
            FarbPinsel = HandleSlot108.Create(ControlColorReader.Invoke(ControlHeightAccessor.Invoke(Me)))
            Yonder.Invoke(Grafik, FarbPinsel, PayloadReader.ReadInt32(1064), PayloadReader.ReadInt32(1068), SingletonHolder0992.Invoke(ControlHeightAccessor.Invoke(Me)), HandleSlot092.Invoke(ControlHeightAccessor.Invoke(Me)))
            Grafik.Dispose()
            FarbPinsel.Dispose()
            InstanceHolder0402.Invoke(ControlHeightAccessor.Invoke(Me), Bereich)

            Bereich = CedarSignal.Create(SingletonHolder0992.Invoke(FlintBeacon.Invoke(Me)), HandleSlot092.Invoke(FlintBeacon.Invoke(Me)), PayloadReader.ReadInt32(1072))
            Grafik = Sentinel0713.Create(Bereich)
            FarbPinsel = HandleSlot108.Create(ControlColorReader.Invoke(FlintBeacon.Invoke(Me)))
            Yonder.Invoke(Grafik, FarbPinsel, PayloadReader.ReadInt32(1076), PayloadReader.ReadInt32(1080), SingletonHolder0992.Invoke(FlintBeacon.Invoke(Me)), HandleSlot092.Invoke(FlintBeacon.Invoke(Me)))
            Grafik.Dispose()
            FarbPinsel.Dispose()
            InstanceHolder0402.Invoke(FlintBeacon.Invoke(Me), Bereich)

            ' The control is refreshed after all backgrounds are in place and before any chart is
            ' drawn over them.
            FormRefresher.Invoke(Me)

            ' _chartPicture carries the main image size and the pressure and volume limits into
            ' PlotPainter. The limits are set only here, so the two secondary draws below reuse
            ' them.
            With _chartPicture
                .Width = _imageWidth
                .Height = _imageHeight
                .Pmin = InstanceHolder045.Create(_pressureMin)
                .Pmax = InstanceHolder045.Create(_pressureMax)
                .Vmin = InstanceHolder045.Create(_volumeMin)
                .Vmax = InstanceHolder045.Create(_volumeMax)
            End With

            Bild = InstanceHolder136.Invoke(Me)
            Bereich = ImageSourceConverter.Create(SingletonHolder0452.Invoke(Bild))
            Grafik = Sentinel0713.Create(Bereich)
            PlotPainter.Invoke(AppState.OutputService, Grafik, _chartPicture)
            Grafik.Dispose()
            InstanceHolder0402.Invoke(Bild, Bereich)
            ' The same Bereich instance is given to the main box and two further targets, so all
            ' three hold one bitmap object; drawing on it or disposing it through one of them
            ' affects the others.
            InstanceHolder0402.Invoke(Tundra.Invoke(Me), Bereich)
            InstanceHolder0402.Invoke(InstanceHolder148.Invoke(Me), Bereich)
            Bild = Nothing

            ' Only Width and Height change for the secondary charts; Pmin, Pmax, Vmin and Vmax
            ' keep the values set for the main chart.
            With _chartPicture
                .Width = SingletonHolder0992.Invoke(SelfHolder136.Invoke(Me))
                .Height = HandleSlot092.Invoke(SelfHolder136.Invoke(Me))
            End With

            Bild = SelfHolder136.Invoke(Me)
            Bereich = ImageSourceConverter.Create(SingletonHolder0452.Invoke(Bild))
            Grafik = Sentinel0713.Create(Bereich)
            Sentinel1493.Invoke(AppState.OutputService, Grafik, _chartPicture)
            Grafik.Dispose()
            InstanceHolder0402.Invoke(Bild, Bereich)
            Bild = Nothing

            With _chartPicture
                .Width = SingletonHolder0992.Invoke(ControlHeightAccessor.Invoke(Me))
                .Height = HandleSlot092.Invoke(ControlHeightAccessor.Invoke(Me))
            End With

            Bild = ControlHeightAccessor.Invoke(Me)
            Bereich = ImageSourceConverter.Create(SingletonHolder0452.Invoke(Bild))
            Grafik = Sentinel0713.Create(Bereich)
            Sentinel1092.Invoke(AppState.OutputService, Grafik, _chartPicture)
            Grafik.Dispose()
            InstanceHolder0402.Invoke(Bild, Bereich)
            Bild = Nothing

        End Sub

        ''' <summary>
        ''' Repaints the backgrounds of two further boxes, refreshes the control, draws a captioned
        ''' chart into each, and finally resets _chartPicture to the main image size and limits.
        ''' Unlike DrawPlot, it sets no limits before drawing, so both charts use whatever Pmin,
        ''' Pmax, Vmin and Vmax _chartPicture already holds.
        ''' </summary>
        Friend Sub DrawAnnotatedPlot()

            Dim Bereich As Bitmap
            Dim Grafik As Graphics
            Dim FarbPinsel As Brush
            Dim Bild As PictureBox

            Bereich = CedarSignal.Create(SingletonHolder0992.Invoke(SentinelHolder023.Invoke(Me)), HandleSlot092.Invoke(SentinelHolder023.Invoke(Me)), PayloadReader.ReadInt32(1084))

            Grafik = Sentinel0713.Create(Bereich)
            FarbPinsel = HandleSlot108.Create(ControlColorReader.Invoke(SentinelHolder023.Invoke(Me)))
            Yonder.Invoke(Grafik, FarbPinsel, PayloadReader.ReadInt32(1088), PayloadReader.ReadInt32(1092), SingletonHolder0992.Invoke(SentinelHolder023.Invoke(Me)), HandleSlot092.Invoke(SentinelHolder023.Invoke(Me)))
            Grafik.Dispose()
            FarbPinsel.Dispose()
            InstanceHolder0402.Invoke(SentinelHolder023.Invoke(Me), Bereich)

            Bereich = CedarSignal.Create(SingletonHolder0992.Invoke(Sentinel1472.Invoke(Me)), HandleSlot092.Invoke(Sentinel1472.Invoke(Me)), PayloadReader.ReadInt32(1096))
            Grafik = Sentinel0713.Create(Bereich)
            FarbPinsel = HandleSlot108.Create(ControlColorReader.Invoke(Sentinel1472.Invoke(Me)))
            Yonder.Invoke(Grafik, FarbPinsel, PayloadReader.ReadInt32(1100), PayloadReader.ReadInt32(1104), SingletonHolder0992.Invoke(Sentinel1472.Invoke(Me)), HandleSlot092.Invoke(Sentinel1472.Invoke(Me)))
            Grafik.Dispose()
            FarbPinsel.Dispose()
            InstanceHolder0402.Invoke(Sentinel1472.Invoke(Me), Bereich)

            FormRefresher.Invoke(Me)

            With _chartPicture
                .Width = SingletonHolder0992.Invoke(SentinelHolder023.Invoke(Me))
                .Height = HandleSlot092.Invoke(SentinelHolder023.Invoke(Me))
                ' The caption is looked up in AppState.Settings.capt by index. It stays in
                ' _chartPicture.Text after the method ends, because the reset at the end does not
                ' touch Text.
                .Text = AppState.Settings.capt(PayloadReader.ReadInt32(1108))
            End With

            Bild = SentinelHolder023.Invoke(Me)
            Bereich = ImageSourceConverter.Create(SingletonHolder0452.Invoke(Bild))
            Grafik = Sentinel0713.Create(Bereich)
            SentinelHolder109.Invoke(AppState.OutputService, Grafik, _chartPicture)
            Grafik.Dispose()
            InstanceHolder0402.Invoke(Bild, Bereich)
            Bild = Nothing

            With _chartPicture
                .Width = SingletonHolder0992.Invoke(Sentinel1472.Invoke(Me))
                .Height = HandleSlot092.Invoke(Sentinel1472.Invoke(Me))
                .Text = AppState.Settings.capt(PayloadReader.ReadInt32(1112))
            End With

            Bild = Sentinel1472.Invoke(Me)
            Bereich = ImageSourceConverter.Create(SingletonHolder0452.Invoke(Bild))
            Grafik = Sentinel0713.Create(Bereich)
            SingletonHolder052.Invoke(AppState.OutputService, Grafik, _chartPicture)
            Grafik.Dispose()
            InstanceHolder0402.Invoke(Bild, Bereich)
            Bild = Nothing

            ' Restoring the main size and limits here leaves _chartPicture matching the main box,
            ' which DrawPoints draws on.
            With _chartPicture
                .Width = _imageWidth
                .Height = _imageHeight
                .Pmin = InstanceHolder045.Create(_pressureMin)
                .Pmax = InstanceHolder045.Create(_pressureMax)
                .Vmin = InstanceHolder045.Create(_volumeMin)
                .Vmax = InstanceHolder045.Create(_volumeMax)
            End With

        End Sub

        ''' <summary>
        ''' Draws the selected points of AppState.ActiveFan on top of the main box's image. Point i
        ''' is always drawn when it is selected; the other selected points are drawn only when c is
        ''' True, and the two cases pass different flags to the point routine. The bitmap is built
        ''' from the box's current picture, so marks from earlier calls remain unless the plot is
        ''' redrawn first.
        ''' </summary>
        Friend Sub DrawPoints(ByVal i As Integer, ByVal c As Boolean)

            Dim k As Integer
            Dim Maskenfarbe As Integer

            Dim Bild As PictureBox
            Dim Grafik As Graphics
            Dim newBitmap As Bitmap

            Bild = InstanceHolder136.Invoke(Me)
            newBitmap = ImageSourceConverter.Create(SingletonHolder0452.Invoke(Bild))
            Grafik = Sentinel0713.Create(newBitmap)

            ' The For bounds are inclusive, so AppState.PointCount itself is visited, and BP must
            ' hold an entry at that index.
            For k = PayloadReader.ReadInt32(1116) To AppState.PointCount Step PayloadReader.ReadInt32(1140)

                If AppState.ActiveFan.BP(k).Sel Then

                    ' The first of the three FrmAnzeige checks that holds chooses the color. If
                    ' none holds, Maskenfarbe keeps the value from the previous selected point, or
                    ' 0 if no earlier point set it, since VB initialises Integer locals to zero.
                    If Sentinel1474.Invoke(Gale.Invoke(My.Forms.FrmAnzeige)) Then
                        Maskenfarbe = PayloadReader.ReadInt32(1120)
                    ElseIf Sentinel1474.Invoke(ValueLocator.Invoke(My.Forms.FrmAnzeige)) Then
                        Maskenfarbe = PayloadReader.ReadInt32(1124)
                    ElseIf Sentinel1474.Invoke(InstanceHolder125.Invoke(My.Forms.FrmAnzeige)) Then
                        Maskenfarbe = PayloadReader.ReadInt32(1128)
                    End If

                    ' Example: with i = 3 and c False, only point 3 is drawn, provided it is
                    ' selected; with c True, every selected point is drawn.
                    If k = i Then
                        SingletonHolder129.Invoke(AppState.OutputService, Grafik, _chartPicture, AppState.ActiveFan.BP(k), PayloadReader.ReadInt32(1132) <> 0, Maskenfarbe)
                    Else
                        If c Then SingletonHolder129.Invoke(AppState.OutputService, Grafik, _chartPicture, AppState.ActiveFan.BP(k), PayloadReader.ReadInt32(1136) <> 0, Maskenfarbe)
                    End If

                End If

            Next

            ' When NVent exceeds the threshold, one extra mark is drawn, built from XPunkt, ZY and
            ' ZX together with YPunkt(ZY). It is drawn after the points, so it lies on top of
            ' them.
            If AppState.FanList.NVent > PayloadReader.ReadInt32(1144) Then SingletonHolder0852.Invoke(AppState.OutputService, Grafik, _chartPicture, Sentinel0323.Create(AppState.FanList.XPunkt, AppState.FanList.ZY, AppState.FanList.ZX), AppState.FanList.YPunkt(AppState.FanList.ZY))

            Grafik.Dispose()
            ' The Graphics is disposed before the bitmap is handed to the box, so all drawing is
            ' finished by the time the box shows it.
            InstanceHolder0402.Invoke(Bild, newBitmap)
            Bild = Nothing

        End Sub

    End Class
End Namespace
