' Builds and places a text label listing TYP values from AppState.SpecificationList for entries of
' AppState.FanList, and converts between chart values and pixels. DrawChart advances the shared
' _currentIndex, wraps it, composes the label text, and keeps the widest measured line in
' maxWidth. It then sizes the label from maxWidth and lineCount, positions it from the current
' YPunkt/XPunkt point through ScaleToPlot, and calls DrawPoints. ScaleToPlot maps the Vmin–Vmax
' and Pmin–Pmax ranges of _chartPicture onto its pixel size in either direction, writing results
' back through its ByRef arguments.
Namespace Ventilation
Partial Class ImageSelector
    Inherits UserControl

#Region "Private Variables"

#End Region

#Region "Methoden"
    ''' <summary>
    ''' Each call moves _currentIndex one step and rebuilds the label, so repeated calls walk
    ''' through the entries. Depending on how Modus compares with a value from PayloadReader,
    ''' _currentIndex is first set to Modus before the step.
    ''' </summary>
    Friend Sub DrawChart(Optional ByVal Modus As Integer = 99)
        _lastTicks += PayloadReader.ReadInt32(1392)
        Dim yPos As Decimal
        Dim xPos As Decimal
        Dim i As Integer
        Dim lineCount As Integer
        Dim maxWidth As Decimal
        Dim GFX As Graphics = SentinelHolder105.Host(InstanceHolder136.Host(Me))
        InstanceHolder0402.Host(InstanceHolder136.Host(Me), SingletonHolder0452.Host(InstanceHolder148.Host(Me)))
        FormRefresher.Host(InstanceHolder136.Host(Me))
        If If(Modus = PayloadReader.ReadInt32(1396), 1, 0) = PayloadReader.ReadInt32(1400) Then _currentIndex = Modus
        With AppState.FanList
            _currentIndex += PayloadReader.ReadInt32(1404)
            ' The index wraps to a start value when it passes NGleich or when the entry at the new
            ' index equals a marker value.
            If _currentIndex > .NGleich Then
                _currentIndex = PayloadReader.ReadInt32(1408)
            ElseIf HandleSlot001.ItemAt(.TypNr, _currentIndex, .ZY, .ZX) = PayloadReader.ReadInt32(1412) Then
                _currentIndex = PayloadReader.ReadInt32(1416)
            End If
            ' The first Graphics is disposed before another is taken for measuring label text. The
            ' second one is disposed at the end of the method.
            GFX.Dispose()
            GFX = SentinelHolder105.Host(Sentinel135.Host(Me))
            Dim textSize As SizeF = SingletonHolder1032.Host(GFX, TextResources.GetResource(1203), InstanceHolder134.Host(Sentinel135.Host(Me)))
            ' maxWidth starts at the width of resource text 1203 and only grows after that, so it
            ' always holds the widest text measured so far.
            DecimalClearer.Assign(maxWidth, SingletonHolder090.GetWidth(textSize))

            TextSetter.Host(Sentinel135.Host(Me), "")
            Hub.Host(Sentinel135.Host(Me), PayloadReader.ReadInt32(1420) <> 0)
            ' The scan stops at the first index whose entry equals a marker value. If none
            ' matches, i ends past NGleich. The final i chooses the branch below.
            For i = PayloadReader.ReadInt32(1424) To .NGleich Step PayloadReader.ReadInt32(1432)
                If HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX) = PayloadReader.ReadInt32(1428) Then Exit For
            Next
            lineCount = PayloadReader.ReadInt32(1436)
            ' ActivePointCount is set from the entry at the updated index for other code that
            ' reads AppState.
            AppState.ActivePointCount = HandleSlot001.ItemAt(AppState.FanList.TypNr, _currentIndex, .ZY, .ZX)
            ' This branch shows one TYP value and widens maxWidth only if that text is wider.
            If If(i > PayloadReader.ReadInt32(1440), 1, 0) = PayloadReader.ReadInt32(1444) Then
                TextSetter.Host(Sentinel135.Host(Me), AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, PayloadReader.ReadInt32(1448), .ZY, .ZX)).TYP)
                Dim currentWidth As Single = InstanceHolder045.ToSingle(maxWidth)
                textSize = SingletonHolder1032.Host(GFX, AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, PayloadReader.ReadInt32(1452), .ZY, .ZX)).TYP, InstanceHolder134.Host(Sentinel135.Host(Me)))
                If currentWidth < SingletonHolder090.GetWidth(textSize) Then
                    textSize = SingletonHolder1032.Host(GFX, AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, PayloadReader.ReadInt32(1456), .ZY, .ZX)).TYP, InstanceHolder134.Host(Sentinel135.Host(Me)))
                    DecimalClearer.Assign(maxWidth, SingletonHolder090.GetWidth(textSize))
                End If
            Else
                For i = PayloadReader.ReadInt32(1460) To .NGleich Step PayloadReader.ReadInt32(1500)
                    ' Xor Integer.MinValue flips the sign bit on both sides, so this signed
                    ' comparison acts as an unsigned one. For example, -1 becomes Int32.MaxValue
                    ' and counts as greater than 5.
                    If (HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX) Xor Integer.MinValue) > (PayloadReader.ReadInt32(1464) Xor Integer.MinValue) Then
                        ' The current entry uses format 1210/1215 and the others 1224/1231. When i
                        ' differs from a read start value, the existing label text is passed into
                        ' the format and lineCount grows, so each further entry adds a line.
                        If i = _currentIndex Then
                            If i = PayloadReader.ReadInt32(1468) Then
                                TextSetter.Host(Sentinel135.Host(Me), SelfHolder110.FormatText(TextResources.GetResource(1210), AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX)).TYP))
                            Else
                                TextSetter.Host(Sentinel135.Host(Me), HandleSlot012.FormatText(InstanceHolder044.Host(Sentinel135.Host(Me)), TextResources.GetResource(1215), AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX)).TYP))
                                lineCount += PayloadReader.ReadInt32(1472)
                            End If
                            ' Width is measured on the single-entry format even when text was
                            ' appended, so maxWidth tracks the widest single line rather than the
                            ' whole text.
                            Dim currentWidth As Single = InstanceHolder045.ToSingle(maxWidth)
                            textSize = SingletonHolder1032.Host(GFX, SelfHolder110.FormatText(TextResources.GetResource(1210), AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX)).TYP), InstanceHolder134.Host(Sentinel135.Host(Me)))
                            If currentWidth < SingletonHolder090.GetWidth(textSize) Then
                                textSize = SingletonHolder1032.Host(GFX, SelfHolder110.FormatText(TextResources.GetResource(1210), AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX)).TYP), InstanceHolder134.Host(Sentinel135.Host(Me)))
                                DecimalClearer.Assign(maxWidth, SingletonHolder090.GetWidth(textSize))
                            End If
                        Else
                            If i = PayloadReader.ReadInt32(1484) Then
                                TextSetter.Host(Sentinel135.Host(Me), SelfHolder110.FormatText(TextResources.GetResource(1224), AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX)).TYP))
                            Else
                                TextSetter.Host(Sentinel135.Host(Me), HandleSlot012.FormatText(InstanceHolder044.Host(Sentinel135.Host(Me)), TextResources.GetResource(1231), AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX)).TYP))
                                lineCount += PayloadReader.ReadInt32(1488)
                            End If
                            Dim currentWidth As Single = InstanceHolder045.ToSingle(maxWidth)
                            textSize = SingletonHolder1032.Host(GFX, SelfHolder110.FormatText(TextResources.GetResource(1224), AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX)).TYP), InstanceHolder134.Host(Sentinel135.Host(Me)))
                            If currentWidth < SingletonHolder090.GetWidth(textSize) Then
                                textSize = SingletonHolder1032.Host(GFX, SelfHolder110.FormatText(TextResources.GetResource(1224), AppState.SpecificationList(HandleSlot001.ItemAt(.TypNr, i, .ZY, .ZX)).TYP), InstanceHolder134.Host(Sentinel135.Host(Me)))
                                DecimalClearer.Assign(maxWidth, SingletonHolder090.GetWidth(textSize))
                            End If
                        End If
                    End If
                Next
            End If
            ' The label is anchored at the chart values of the point at row ZY and column ZX.
            DecimalClearer.Assign(yPos, .YPunkt(.ZY))
            DecimalClearer.Assign(xPos, Sentinel0323.ItemAt(.XPunkt, .ZY, .ZX))
            ScaleToPlot(xPos, yPos, PayloadReader.ReadInt32(1504) <> 0)
            ' Width is maxWidth plus one, rounded to Integer. Height grows linearly with
            ' lineCount.
            WidthSetter.Host(Sentinel135.Host(Me), Keel.ToInt32(Nutmeg.Add(maxWidth, Decimal.One)))
            DualHolder01.Host(Sentinel135.Host(Me), lineCount * PayloadReader.ReadInt32(1508) + PayloadReader.ReadInt32(1512))
            LeftSetter.Host(Sentinel135.Host(Me), Keel.ToInt32(xPos))
            ' Top is the scaled y minus a read factor times a value taken from the label, rounded
            ' to Integer.
            SelfHolder104.Host(Sentinel135.Host(Me), CInt(SingletonHolder1222.Round(Camellia.ToDouble(yPos) - PayloadReader.ReadDouble(1516) * HandleSlot092.Host(Sentinel135.Host(Me)))))
            DrawPoints()
            GFX.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Converts in place, in a direction chosen by comparing BlnFensterOption with a read value.
    ''' For example, with Vmin 0, Vmax 100 and Width 400, value 25 maps to pixel 100, and pixel 100
    ''' maps back to 25.
    ''' </summary>
    Public Sub ScaleToPlot(ByRef Pixel_x As Decimal, ByRef Pixel_y As Decimal, ByVal BlnFensterOption As Boolean)
        With _chartPicture
            If If(BlnFensterOption, 1, 0) = PayloadReader.ReadInt32(1524) Then 'Verkleinert in Koord
                Pixel_x = CDec(Sentinel087.Round(Camellia.ToDouble(Pixel_x) / (.Width / (NumberHelper.ToDouble(.Vmax) - NumberHelper.ToDouble(.Vmin))) + NumberHelper.ToDouble(.Vmin)))
                ' Y is counted down from Pmax because pixel rows grow downward. With Pmin 0, Pmax
                ' 50 and Height 200, pixel 160 gives 50 - 160/4 = 10.
                Pixel_y = CDec(Sentinel087.Round(NumberHelper.ToDouble(.Pmax) - Camellia.ToDouble(Pixel_y) / (.Height / (NumberHelper.ToDouble(.Pmax) - NumberHelper.ToDouble(.Pmin)))))


            Else 'Vergrößert in Pixel
                ' VB's / is floating-point, so Width and Height are not truncated. A zero
                ' Vmax-Vmin or Pmax-Pmin makes the quotient infinite or NaN, which CDec cannot
                ' convert.
                Pixel_x = CDec((NumberHelper.ToDouble(Camellia.ToDouble(Pixel_x)) - NumberHelper.ToDouble(.Vmin)) * .Width / (NumberHelper.ToDouble(.Vmax) - NumberHelper.ToDouble(.Vmin)))
                ' With Pmin 0, Pmax 50 and Height 200, value 10 gives -(10 - 50) * 4 = 160, the
                ' inverse of the other branch.
                Pixel_y = CDec(-(NumberHelper.ToDouble(Camellia.ToDouble(Pixel_y)) - NumberHelper.ToDouble(.Pmax)) * (.Height / (NumberHelper.ToDouble(.Pmax) - NumberHelper.ToDouble(.Pmin))))

            End If
        End With

    End Sub
#End Region

End Class
End Namespace
