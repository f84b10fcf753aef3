' Handles a chart of fan points. DrawVentilationPoint restores the list image from its background,
' redraws the points, then sizes and paints the Cont0 detail panel for one point. The mouse
' handlers compare the button and IsLoaded against payload values before acting, and
' DrawVentilationPoint is what assigns IsLoaded. Mouse-up either reloads setpoints (or edits
' FanList through ItemListForm) and redraws, or calls DrawChart. Mouse-down snaps the pointer to a
' FanList grid point stored in ZX and ZY, keeps the last snapped point in _bestX and _bestY, and
' redraws only when that point or the chosen type changes.
Namespace Ventilation
Partial Friend Class ImageSelector
    Inherits System.Windows.Forms.UserControl

    Friend Sub DrawVentilationPoint(ByVal index As Integer)

        Dim altesBild As Image = Bild_Liste.Image
        Bild_Liste.Image = Bild_Liste_BG.Image
        ' The replaced image is disposed only when it is neither the background nor PicBuffer's
        ' image, because those stay in use and disposing them would break later redraws.
        If altesBild IsNot Nothing AndAlso altesBild IsNot Bild_Liste_BG.Image AndAlso altesBild IsNot PicBuffer.Image Then altesBild.Dispose()
        DrawPoints()
        DrawPoints(index, ChkAlle.Checked)
        Cont0.Visible = PayloadReader.ReadInt32(1528) <> 0
        Cont1.Visible = PayloadReader.ReadInt32(1532) <> 0

        Dim bmp As Bitmap
        Dim gr As Graphics
        Dim backBrush As Brush
        Dim textWidth, lineHeight As Single
        Dim k As Integer
        Dim hasData As Boolean

        With Cont0
            ' The scratch bitmap here only supplies a Graphics object for MeasureString and is
            ' disposed at once. Left becomes the measured label width plus a payload margin, and
            ' Height becomes a sum of two payload factors times the line height; for example,
            ' factors 4 and 2 with a 15-pixel line give 90.
            .Font = New Font(TextResources.GetResource(1242), PayloadReader.ReadSingle(1536))
            bmp = New Bitmap(.Width, .Height, CType(PayloadReader.ReadInt32(1540), Drawing.Imaging.PixelFormat))
            gr = Graphics.FromImage(bmp)
            Dim textSize As SizeF = gr.MeasureString(TextResources.GetResource(1269), .Font)
            textWidth = textSize.Width + PayloadReader.ReadSingle(1544)
            textSize = gr.MeasureString(TextResources.GetResource(1316), .Font)
            lineHeight = textSize.Height
            gr.Dispose()
            bmp.Dispose()
            .Left = CInt(textWidth)
            .Height = CInt(PayloadReader.ReadDouble(1548) * lineHeight + PayloadReader.ReadDouble(1556) * lineHeight)

            ' hasData starts from a payload value, and any point whose dpv1_Abs or dpv1_Zeta
            ' exceeds its threshold overwrites it. The loop never exits early, so every point is
            ' checked.
            hasData = PayloadReader.ReadInt32(1564) <> 0
            For k = PayloadReader.ReadInt32(1568) To AppState.ActiveFan.nBP Step PayloadReader.ReadInt32(1584)
                If AppState.ActiveFan.BP(k).Daten.dpv1_Abs > PayloadReader.ReadSingle(1572) Or AppState.ActiveFan.BP(k).Daten.dpv1_Zeta > PayloadReader.ReadSingle(1576) Then hasData = PayloadReader.ReadInt32(1580) <> 0
            Next

            ' The combined diffusor-and-data case must be tested first; otherwise one of the
            ' single-condition branches would catch it and add the wrong extra height. If neither
            ' condition holds, nothing is added.
            If AppState.ActiveFan.Vorgabe.Ausführung.Diffusor And hasData Then
                .Height = CInt(.Height + PayloadReader.ReadDouble(1588) * lineHeight)
            ElseIf hasData Then
                .Height = CInt(.Height + PayloadReader.ReadDouble(1596) * lineHeight)
            ElseIf AppState.ActiveFan.Vorgabe.Ausführung.Diffusor Then
                .Height = CInt(.Height + PayloadReader.ReadDouble(1604) * lineHeight)
            End If

            If AppState.ActiveFan.BP(index).Vorgabe.Staub > PayloadReader.ReadSingle(1612) Then .Height = CInt(.Height + PayloadReader.ReadDouble(1616) * lineHeight)

            ' The type's line count is fetched only when P_Venti's checked dimension is large
            ' enough, and extra rows are added only when that count exceeds a payload bound.
            If UBound(AppState.PriceList.P_Venti, PayloadReader.ReadInt32(1624)) > PayloadReader.ReadInt32(1628) Then
                k = AppState.OutputService.GetTypeLineCount(AppState.PriceList.P_Venti, AppState.ActiveFan.Vorgabe.TYP)
                If k > PayloadReader.ReadInt32(1632) Then .Height = CInt(.Height + PayloadReader.ReadDouble(1636) * lineHeight)
            End If

            ' This is called only after Left and Height are final.
            LayoutPictureBox()

            ' This builds a blank panel image filled with the control's BackColor, which then
            ' serves as the base that the point data is drawn onto.
            bmp = New Bitmap(.Width, .Height, CType(PayloadReader.ReadInt32(1644), Drawing.Imaging.PixelFormat))
            gr = Graphics.FromImage(bmp)
            backBrush = New SolidBrush(.BackColor)
            gr.FillRectangle(backBrush, PayloadReader.ReadInt32(1648), PayloadReader.ReadInt32(1652), .Width, .Height)
            gr.Dispose()
            backBrush.Dispose()
            .Image = bmp

            ' The data is drawn onto a copy, and the copy is assigned before the old image is
            ' disposed, so the control never holds a disposed image.
            bmp = New Bitmap(.Image)
            gr = Graphics.FromImage(bmp)
            AppState.OutputService.DrawPointData(index, AppState.ActiveFan, AppState.SpecificationList(AppState.ActivePointCount).Knr_dp, AppState.SpecificationList(AppState.ActivePointCount).Knr_Pw, gr, Cont0.Width, AppState.PriceList.P_Venti)
            gr.Dispose()
            Dim background As Image = .Image
            .Image = bmp
            background.Dispose()
        End With

        IsLoaded = PayloadReader.ReadInt32(1656) <> 0

    End Sub

    ''' <summary>
    ''' The two branches test e.Button against different payload values, and both also require
    ''' IsLoaded to match a payload value and ActivePointCount to exceed a bound.
    ''' </summary>
    Private Sub HandleMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)

        If CInt(e.Button) = PayloadReader.ReadInt32(1844) Then
            If If(IsLoaded, 1, 0) = PayloadReader.ReadInt32(1848) Then
                If AppState.ActivePointCount > PayloadReader.ReadInt32(1852) Then
                    Me.Cursor = Cursors.WaitCursor
                    ' When NVent equals the payload value, only users with admin rights reach the
                    ' dialog, after seeding one XPunkt and one YPunkt entry. Other NVent values
                    ' reload setpoints instead. In both cases the panel is redrawn afterwards.
                    If AppState.FanList.NVent = PayloadReader.ReadInt32(1856) Then
                        If AppState.HasAdminRights Then
                            AppState.FanList.XPunkt(PayloadReader.ReadInt32(1860), PayloadReader.ReadInt32(1864)) = PayloadReader.ReadSingle(1868)
                            AppState.FanList.YPunkt(PayloadReader.ReadInt32(1872)) = PayloadReader.ReadSingle(1876)
                            Dim result As DialogResult = My.Forms.ItemListForm.ShowDialog()
                        End If
                    Else
                        FanCalculator.LoadSetpoints(AppState.ActivePointCount, AppState.FanList.NVent)
                    End If
                    DrawVentilationPoint(PayloadReader.ReadInt32(1880))
                    ' The default cursor is restored only after the redraw has finished.
                    Me.Cursor = Cursors.Default
                End If
            End If
        ElseIf CInt(e.Button) = PayloadReader.ReadInt32(1884) And If(IsLoaded, 1, 0) = PayloadReader.ReadInt32(1888) Then
            If AppState.ActivePointCount > PayloadReader.ReadInt32(1892) Then DrawChart(PayloadReader.ReadInt32(1896))
        End If

    End Sub

    Private Sub HandleMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)

        ' Only a button matching the payload value starts snapping.
        If CInt(e.Button) = PayloadReader.ReadInt32(1900) Then SnapToNearestPoint(sender, e)

    End Sub

    Private Sub SnapToNearestPoint(ByVal sender As Object, ByVal e As MouseEventArgs)

        ' ZX and ZY are reset first, so they keep these values whenever the guard fails or no grid
        ' interval matches below.
        AppState.FanList.ZX = PayloadReader.ReadInt32(1904)
        AppState.FanList.ZY = PayloadReader.ReadInt32(1908)

        Dim posY, posX, pointY, pointX As Single
        Dim k As Integer
        Dim plotX As Decimal, plotY As Decimal

        If AppState.FanList.NVent > PayloadReader.ReadInt32(1912) And If(IsLoaded, 1, 0) = PayloadReader.ReadInt32(1916) Then
            posX = e.X
            posY = e.Y
            ' Coordinates from the control matched by this check are relative to it, so Bild_Typ's
            ' location is added to bring them into the chart's frame before scaling.
            If InStr(sender.ToString(), TextResources.GetResource(1359), CType(PayloadReader.ReadInt32(1920), CompareMethod)) > PayloadReader.ReadInt32(1924) Then
                posX = posX + Bild_Typ.Location.X
                posY = posY + Bild_Typ.Location.Y
            End If

            plotX = CDec(posX)
            plotY = CDec(posY)
            ' ScaleToPlot receives the pixel position as Decimals, and the converted plot
            ' coordinates are read back from plotX and plotY afterwards.
            ScaleToPlot(plotX, plotY, PayloadReader.ReadInt32(1928) <> 0)
            posY = CSng(plotY)
            posX = CSng(plotX)

            If CInt(e.Button) = PayloadReader.ReadInt32(1932) Then
                With AppState.FanList
                    ' The Y index is clamped at the first and last YPunkt. Otherwise the loop
                    ' finds the first pair of adjacent entries that brackets posY, and chooses k
                    ' or its neighbour by comparing posY with their sum divided by a payload
                    ' value. Exit For means the earliest matching pair wins.
                    If If(Not (posY <= .YPunkt(PayloadReader.ReadInt32(1936))), 1, 0) = PayloadReader.ReadInt32(1940) Then
                        .ZY = PayloadReader.ReadInt32(1944)
                    ElseIf If(Not (posY >= .YPunkt(.NY)), 1, 0) = PayloadReader.ReadInt32(1948) Then
                        .ZY = .NY
                    Else
                        For k = PayloadReader.ReadInt32(1952) To .NY Step PayloadReader.ReadInt32(1984)
                            If If(Not (posY <= .YPunkt(k)), 1, 0) = PayloadReader.ReadInt32(1956) And If(Not (posY >= .YPunkt(k - PayloadReader.ReadInt32(1960))), 1, 0) = PayloadReader.ReadInt32(1964) Then
                                If If(Not (posY >= (.YPunkt(k) + .YPunkt(k - PayloadReader.ReadInt32(1968))) / PayloadReader.ReadSingle(1972)), 1, 0) = PayloadReader.ReadInt32(1976) Then
                                    .ZY = k
                                Else
                                    .ZY = k - PayloadReader.ReadInt32(1980)
                                End If
                                Exit For
                            End If
                        Next
                    End If

                    ' X snapping uses row ZY and its own length NX(ZY), so it depends on the Y
                    ' result just computed and must run after it.
                    If If(Not (posX <= .XPunkt(.ZY, PayloadReader.ReadInt32(1988))), 1, 0) = PayloadReader.ReadInt32(1992) Then
                        .ZX = PayloadReader.ReadInt32(1996)
                    ElseIf If(Not (posX >= .XPunkt(.ZY, .NX(.ZY))), 1, 0) = PayloadReader.ReadInt32(2000) Then
                        .ZX = .NX(.ZY)
                    Else
                        For k = PayloadReader.ReadInt32(2004) To .NX(.ZY) Step PayloadReader.ReadInt32(2036)
                            If If(Not (posX <= .XPunkt(.ZY, k)), 1, 0) = PayloadReader.ReadInt32(2008) And If(Not (posX >= .XPunkt(.ZY, k - PayloadReader.ReadInt32(2012))), 1, 0) = PayloadReader.ReadInt32(2016) Then
                                If If(Not (posX >= (.XPunkt(.ZY, k) + .XPunkt(.ZY, k - PayloadReader.ReadInt32(2020))) / PayloadReader.ReadSingle(2024)), 1, 0) = PayloadReader.ReadInt32(2028) Then
                                    .ZX = k
                                Else
                                    .ZX = k - PayloadReader.ReadInt32(2032)
                                End If
                                Exit For
                            End If
                        Next
                    End If

                    pointY = .YPunkt(.ZY)
                    pointX = .XPunkt(.ZY, .ZX)

                    ' The last snapped point is kept in _bestX and _bestY, so the redraw depends
                    ' on comparing the new point with it and on the grid size; a chosen type that
                    ' another form has reset since (the input form sets ActivePointCount) is drawn
                    ' and chosen again as well.
                    If If(pointX = _bestX, 1, 0) = PayloadReader.ReadInt32(2040) Or If(pointY = _bestY, 1, 0) = PayloadReader.ReadInt32(2044) Or (AppState.FanList.NX(PayloadReader.ReadInt32(2048)) = PayloadReader.ReadInt32(2052) And AppState.FanList.NY = PayloadReader.ReadInt32(2056)) Or AppState.ActivePointCount <> HandleSlot001.ItemAt(.TypNr, Math.Min(_currentIndex, .NGleich), .ZY, .ZX) Then
                        _bestX = pointX
                        _bestY = pointY
                        ' _currentIndex is reset before DrawChart, so the redraw starts from the
                        ' payload index rather than the previous selection.
                        _currentIndex = PayloadReader.ReadInt32(2060)
                        DrawChart(PayloadReader.ReadInt32(2064))
                    End If
                End With
            End If
        End If

    End Sub

End Class
End Namespace
