' Sets the labels, positions and sizes of the child controls of an image-selector user control.
' ArrangeItems relabels up to six controls and marks the one that matches the chosen value.
' LayoutPictureBox places a picture box according to ResizeZone, then sizes and places other
' controls to match it. The two scroll handlers move controls by the scroll offset and repaint
' them. ResizeLayout applies the stored _imageWidth and _imageHeight to several controls before it
' calls ArrangeControls.
Namespace Ventilation
Partial Friend Class ImageSelector
    Inherits UserControl

    ''' <summary>
    ''' The loop start, end and step are read from PayloadReader when the method runs. Each x is
    ''' checked against six values, each tied to one control, and an x that matches none changes
    ''' nothing. If tipo matches none of them, every label gets the plain text.
    ''' </summary>
    Friend Sub ArrangeItems(ByVal tipo As Integer)
        For x = PayloadReader.ReadInt32(924) To PayloadReader.ReadInt32(956) Step PayloadReader.ReadInt32(952)
            If x = PayloadReader.ReadInt32(928) Then
                If tipo = x Then
                    ' The matching control's label is the formatted x joined with resource 1182
                    ' through SelfHolder110.FormatText, while every other label gets only the
                    ' formatted x.
                    GaleVault.SetLabelText(PointButton0Accessor.Invoke(Me), SelfHolder110.FormatText(TextFormatter.FormatText(SingletonHolder133.FormatText(x)), TextResources.GetResource(1182)))
                Else
                    GaleVault.SetLabelText(PointButton0Accessor.Invoke(Me), TextFormatter.FormatText(SingletonHolder133.FormatText(x)))
                End If
            ElseIf x = PayloadReader.ReadInt32(932) Then
                If tipo = x Then
                    GaleVault.SetLabelText(Sentinel1413.Invoke(Me), SelfHolder110.FormatText(TextFormatter.FormatText(SingletonHolder133.FormatText(x)), TextResources.GetResource(1182)))
                Else
                    GaleVault.SetLabelText(Sentinel1413.Invoke(Me), TextFormatter.FormatText(SingletonHolder133.FormatText(x)))
                End If
            ElseIf x = PayloadReader.ReadInt32(936) Then
                If tipo = x Then
                    GaleVault.SetLabelText(SentinelHolder125.Invoke(Me), SelfHolder110.FormatText(TextFormatter.FormatText(SingletonHolder133.FormatText(x)), TextResources.GetResource(1182)))
                Else
                    GaleVault.SetLabelText(SentinelHolder125.Invoke(Me), TextFormatter.FormatText(SingletonHolder133.FormatText(x)))
                End If
            ElseIf x = PayloadReader.ReadInt32(940) Then
                If tipo = x Then
                    GaleVault.SetLabelText(SingletonHolder0202.Invoke(Me), SelfHolder110.FormatText(TextFormatter.FormatText(SingletonHolder133.FormatText(x)), TextResources.GetResource(1182)))
                Else
                    GaleVault.SetLabelText(SingletonHolder0202.Invoke(Me), TextFormatter.FormatText(SingletonHolder133.FormatText(x)))
                End If
            ElseIf x = PayloadReader.ReadInt32(944) Then
                If tipo = x Then
                    GaleVault.SetLabelText(PointButton4Accessor.Invoke(Me), SelfHolder110.FormatText(TextFormatter.FormatText(SingletonHolder133.FormatText(x)), TextResources.GetResource(1182)))
                Else
                    GaleVault.SetLabelText(PointButton4Accessor.Invoke(Me), TextFormatter.FormatText(SingletonHolder133.FormatText(x)))
                End If
            ElseIf x = PayloadReader.ReadInt32(948) Then
                If tipo = x Then
                    GaleVault.SetLabelText(SingletonHolder011.Invoke(Me), SelfHolder110.FormatText(TextFormatter.FormatText(SingletonHolder133.FormatText(x)), TextResources.GetResource(1182)))
                Else
                    GaleVault.SetLabelText(SingletonHolder011.Invoke(Me), TextFormatter.FormatText(SingletonHolder133.FormatText(x)))
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' If ResizeZone matches none of the four values, the picture box is not moved, but the
    ''' controls after the If block are still sized and placed from its current bounds.
    ''' </summary>
    Public Sub LayoutPictureBox()
        Dim tamaño As Integer
        Dim imagen As PictureBox = NectarSignal.Invoke(Me)
        If Me.ResizeZone = PayloadReader.ReadInt32(960) Then
            ' Here tamaño is the SelfHolder136 control's SingletonHolder0412 plus
            ' SingletonHolder0992 plus an offset, so the picture box starts just past that
            ' control.
            tamaño = SingletonHolder0412.Invoke(SelfHolder136.Invoke(Me)) + SingletonHolder0992.Invoke(SelfHolder136.Invoke(Me)) + PayloadReader.ReadInt32(964)
            LeftSetter.Invoke(imagen, tamaño)
            SelfHolder104.Invoke(imagen, PayloadReader.ReadInt32(968))
        ElseIf Me.ResizeZone = PayloadReader.ReadInt32(972) Then
            tamaño = SingletonHolder0412.Invoke(InstanceHolder070.Invoke(Me)) + SingletonHolder0992.Invoke(InstanceHolder070.Invoke(Me)) - PayloadReader.ReadInt32(976)
            ' Subtracting the picture box's own SingletonHolder0992 makes it end at tamaño instead
            ' of starting there; for example, with tamaño 300 and a value of 40, the left edge is
            ' set to 260.
            LeftSetter.Invoke(imagen, tamaño - SingletonHolder0992.Invoke(imagen))
            SelfHolder104.Invoke(imagen, PayloadReader.ReadInt32(980))
        ElseIf Me.ResizeZone = PayloadReader.ReadInt32(984) Then
            tamaño = SingletonHolder0412.Invoke(InstanceHolder070.Invoke(Me)) + PayloadReader.ReadInt32(988)
            LeftSetter.Invoke(imagen, tamaño)
            ' The vertical position is the Sentinel1463 control's Fennel2 plus HandleSlot092,
            ' minus the picture box's HandleSlot092 and an offset. This lines up the far edges of
            ' the two boxes instead of their starts.
            SelfHolder104.Invoke(imagen, Fennel2.Invoke(Sentinel1463.Invoke(Me)) + HandleSlot092.Invoke(Sentinel1463.Invoke(Me)) - HandleSlot092.Invoke(imagen) - PayloadReader.ReadInt32(992))

        ElseIf Me.ResizeZone = PayloadReader.ReadInt32(996) Then
            tamaño = SingletonHolder0412.Invoke(InstanceHolder070.Invoke(Me)) + SingletonHolder0992.Invoke(InstanceHolder070.Invoke(Me)) - PayloadReader.ReadInt32(1000)
            LeftSetter.Invoke(imagen, tamaño - SingletonHolder0992.Invoke(imagen))
            SelfHolder104.Invoke(imagen, Fennel2.Invoke(Sentinel1463.Invoke(Me)) + HandleSlot092.Invoke(Sentinel1463.Invoke(Me)) - HandleSlot092.Invoke(imagen) - PayloadReader.ReadInt32(1004))
        End If
        ' The Sentinel0023 and ItemBox controls take the picture box's SingletonHolder0992 and
        ' HandleSlot092 values, and are placed at fixed offsets from its edges, so they follow
        ' whichever branch ran above.
        WidthSetter.Invoke(Sentinel0023.Invoke(Me), SingletonHolder0992.Invoke(imagen))
        WidthSetter.Invoke(ItemBox.Invoke(Me), SingletonHolder0992.Invoke(imagen))
        DualHolder01.Invoke(ItemBox.Invoke(Me), HandleSlot092.Invoke(imagen))
        SelfHolder104.Invoke(ItemBox.Invoke(Me), Fennel2.Invoke(imagen) + PayloadReader.ReadInt32(1008))
        LeftSetter.Invoke(ItemBox.Invoke(Me), SingletonHolder0412.Invoke(imagen) + PayloadReader.ReadInt32(1012))
        LeftSetter.Invoke(AllPointsBoxAccessor.Invoke(Me), SingletonHolder0992.Invoke(imagen) - SingletonHolder0992.Invoke(AllPointsBoxAccessor.Invoke(Me)))
        ' Only the local reference is cleared; the picture box stays on the control.
        imagen = Nothing
    End Sub
    ''' <summary>
    ''' Each control's left is a fixed base, minus the InstanceHolder070 control's
    ''' SingletonHolder0042, plus its SingletonHolder0412. For example, with a base of 10, 50 and 0,
    ''' the left becomes -40. FormRefresher then repaints both controls at their new places.
    ''' </summary>
    Private Sub OnHorizontalScroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        LeftSetter.Invoke(InstanceHolder136.Invoke(Me), PayloadReader.ReadInt32(1016) - SingletonHolder0042.Invoke(InstanceHolder070.Invoke(Me)) + SingletonHolder0412.Invoke(InstanceHolder070.Invoke(Me)))
        LeftSetter.Invoke(ControlHeightAccessor.Invoke(Me), PayloadReader.ReadInt32(1020) - SingletonHolder0042.Invoke(InstanceHolder070.Invoke(Me)) + SingletonHolder0412.Invoke(InstanceHolder070.Invoke(Me)))
        FormRefresher.Invoke(InstanceHolder136.Invoke(Me))
        FormRefresher.Invoke(ControlHeightAccessor.Invoke(Me))
    End Sub

    ''' <summary>
    ''' This mirrors the horizontal handler on the vertical axis, using the Sentinel1463 control's
    ''' SingletonHolder0042 and Fennel2 values.
    ''' </summary>
    Private Sub OnVerticalScroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        SelfHolder104.Invoke(InstanceHolder136.Invoke(Me), PayloadReader.ReadInt32(1024) - SingletonHolder0042.Invoke(Sentinel1463.Invoke(Me)) + Fennel2.Invoke(Sentinel1463.Invoke(Me)))
        SelfHolder104.Invoke(SelfHolder136.Invoke(Me), PayloadReader.ReadInt32(1028) - SingletonHolder0042.Invoke(Sentinel1463.Invoke(Me)) + Fennel2.Invoke(Sentinel1463.Invoke(Me)))
        FormRefresher.Invoke(InstanceHolder136.Invoke(Me))
        FormRefresher.Invoke(SelfHolder136.Invoke(Me))
    End Sub

    Friend Sub ClearImage()
        InstanceHolder0402.Invoke(InstanceHolder136.Invoke(Me), Nothing)
    End Sub

    ''' <summary>
    ''' The Tundra and InstanceHolder148 controls are resized only when SingletonHolder0452 returns
    ''' Nothing for them, so a control with a value keeps its size. ArrangeControls runs last, so it
    ''' sees the new sizes.
    ''' </summary>
    Public Sub ResizeLayout()
        If SingletonHolder0452.Invoke(Tundra.Invoke(Me)) Is Nothing Then
            WidthSetter.Invoke(Tundra.Invoke(Me), Me._imageWidth)
            DualHolder01.Invoke(Tundra.Invoke(Me), Me._imageHeight)
        End If
        If SingletonHolder0452.Invoke(InstanceHolder148.Invoke(Me)) Is Nothing Then
            WidthSetter.Invoke(InstanceHolder148.Invoke(Me), Me._imageWidth)
            DualHolder01.Invoke(InstanceHolder148.Invoke(Me), Me._imageHeight)
        End If
        Sentinel1172.Invoke(InstanceHolder136.Invoke(Me), New Size(Me._imageWidth, Me._imageHeight))
        DualHolder01.Invoke(SelfHolder136.Invoke(Me), Me._imageHeight)
        WidthSetter.Invoke(ControlHeightAccessor.Invoke(Me), Me._imageWidth)
        ArrangeControls()
    End Sub
    
    ''' <summary>
    ''' The body is empty, so a call has no effect.
    ''' </summary>
    Friend Sub ClearLayoutCache()
    End Sub

End Class
End Namespace
