' Handlers for the ImageSelector control's events. They reload and repaint the plan when the
' control's visibility changes, and they drag a picture box by the mouse while keeping a second
' box sized and placed beside it. They pick a resize zone from where the box's center sits, and
' they route point buttons to a shared redraw. _savedTicksA and _savedTicksB are written by
' BeginDrag and read by ContinueDrag, so a press must come before the moves. _lastMode is written
' by VidriosPlanta_Click and read by ApplyLastMode and Process.
Namespace Ventilation
Partial Friend Class ImageSelector
    Inherits UserControl

    Private Sub HandleVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Settings are loaded and the plan painted only when project data loads; on failure
        ' nothing changes.
        If ProjectOperations.LoadProjectData() Then
            ' The stored integer becomes a Boolean by testing it against zero.
            LoadSettings(PayloadReader.ReadInt32(2068) <> 0)
            FMDI_GEN.cPintarPlanta()
        End If
    End Sub
    Private Sub ForwardMouseEvent(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The sender is resolved first, so HandleMouseUp receives that resolved object rather than
        ' the raw sender.
        HandleMouseUp(ObjectValueGetter.Resolve(sender), e)
    End Sub

    Private Sub BeginDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the button value read here starts a drag; other presses leave the saved coordinates
        ' as they were.
        If SingletonHolder040.Invoke(e) = PayloadReader.ReadInt32(2072) Then

            HandleSlot118.Invoke(NectarSignal.Invoke(Me), DragCursorProvider.Resolve())

            ' These two pointer coordinates are the grab point that ContinueDrag subtracts from
            ' each later move.
            _savedTicksA = HandleSlot042.Invoke(e)
            _savedTicksB = PointerYReader.Invoke(e)

        End If


    End Sub
    Private Sub ContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' This test reads its expected value from a different payload offset than BeginDrag, so
        ' each comparison can be matched separately.
        If SingletonHolder040.Invoke(e) = PayloadReader.ReadInt32(2076) Then

            Dim pcbPlantaDibujar As System.Windows.Forms.PictureBox = NectarSignal.Invoke(Me)


            ' Each move shifts the box by the pointer's offset from the fixed grab point, which is
            ' never refreshed during the drag.
            LeftSetter.Invoke(pcbPlantaDibujar, SingletonHolder0412.Invoke(pcbPlantaDibujar) + (HandleSlot042.Invoke(e) - _savedTicksA))
            SelfHolder104.Invoke(pcbPlantaDibujar, Fennel2.Invoke(pcbPlantaDibujar) + (PointerYReader.Invoke(e) - _savedTicksB))
            ' The companion box takes the dragged box's two dimensions, then is placed at fixed
            ' offsets from its new position.
            WidthSetter.Invoke(ItemBox.Invoke(Me), SingletonHolder0992.Invoke(pcbPlantaDibujar))
            DualHolder01.Invoke(ItemBox.Invoke(Me), HandleSlot092.Invoke(pcbPlantaDibujar))
            SelfHolder104.Invoke(ItemBox.Invoke(Me), Fennel2.Invoke(pcbPlantaDibujar) + PayloadReader.ReadInt32(2080))
            LeftSetter.Invoke(ItemBox.Invoke(Me), SingletonHolder0412.Invoke(pcbPlantaDibujar) + PayloadReader.ReadInt32(2084))

            pcbPlantaDibujar = Nothing

        End If
    End Sub
    Private Sub UpdateResizeZone(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim X_Centro As Integer
        Dim Y_Medio_DibujoPlanta As Integer
        Dim X_Medio_DibujoPlanta As Integer
        Dim Y_Centro As Integer
        Dim Y_Punto As Integer
        Dim X_Punto As Integer

        ' Despite their names, these two values are the start of this control along one axis and
        ' that start plus its extent.
        Y_Medio_DibujoPlanta = SingletonHolder0412.Invoke(InstanceHolder070.Invoke(Me))
        X_Medio_DibujoPlanta = SingletonHolder0412.Invoke(InstanceHolder070.Invoke(Me)) + SingletonHolder0992.Invoke(InstanceHolder070.Invoke(Me))

        Y_Punto = Fennel2.Invoke(Sentinel1463.Invoke(Me))
        X_Punto = Fennel2.Invoke(Sentinel1463.Invoke(Me)) + HandleSlot092.Invoke(Sentinel1463.Invoke(Me))

        ' Only the second term is divided, because / binds tighter than +. Fix truncates toward
        ' zero before CInt converts the value.
        X_Centro = CInt(Fix(SingletonHolder1222.Resolve(SingletonHolder0412.Invoke(NectarSignal.Invoke(Me)) + SingletonHolder0992.Invoke(NectarSignal.Invoke(Me)) / PayloadReader.ReadDouble(2088))))
        Y_Centro = CInt(Fix(SingletonHolder1222.Resolve(Fennel2.Invoke(NectarSignal.Invoke(Me)) + HandleSlot092.Invoke(NectarSignal.Invoke(Me)) / PayloadReader.ReadDouble(2096))))

        ' Two threshold tests, one per axis, split the area into four cases, and each case stores
        ' its own ResizeZone value.
        If Y_Centro > Y_Punto + (X_Punto - Y_Punto) / PayloadReader.ReadDouble(2104) Then
            If X_Centro > Y_Medio_DibujoPlanta + (X_Medio_DibujoPlanta - Y_Medio_DibujoPlanta) / PayloadReader.ReadDouble(2112) Then
                ResizeZone = PayloadReader.ReadInt32(2120)
            Else
                ResizeZone = PayloadReader.ReadInt32(2124)
            End If
        Else
            If X_Centro > Y_Medio_DibujoPlanta + (X_Medio_DibujoPlanta - Y_Medio_DibujoPlanta) / PayloadReader.ReadDouble(2128) Then
                ResizeZone = PayloadReader.ReadInt32(2136)
            Else
                ResizeZone = PayloadReader.ReadInt32(2140)
            End If
        End If

        ' Layout runs after ResizeZone is set, so it sees the new zone, and then the cursor is
        ' changed.
        LayoutPictureBox()

        HandleSlot118.Invoke(NectarSignal.Invoke(Me), HandleSlot146.Resolve())

    End Sub

    Private Sub OnCommand1Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each button passes its own mode to the shared handler, which also records it for later
        ' redraws.
        VidriosPlanta_Click(PayloadReader.ReadInt32(2144))
    End Sub
    Private Sub OnCommand2Click(ByVal sender As Object, ByVal e As System.EventArgs)
        VidriosPlanta_Click(PayloadReader.ReadInt32(2148))
    End Sub
    Private Sub OnCommand3Click(ByVal sender As Object, ByVal e As System.EventArgs)
        VidriosPlanta_Click(PayloadReader.ReadInt32(2152))
    End Sub
    Private Sub OnCommand4Click(ByVal sender As Object, ByVal e As System.EventArgs)
        VidriosPlanta_Click(PayloadReader.ReadInt32(2156))
    End Sub
    Private Sub OnCommand5Click(ByVal sender As Object, ByVal e As System.EventArgs)
        VidriosPlanta_Click(PayloadReader.ReadInt32(2160))
    End Sub
    Private Sub OnCommand6Click(ByVal sender As Object, ByVal e As System.EventArgs)
        VidriosPlanta_Click(PayloadReader.ReadInt32(2164))
    End Sub
    Private Sub OnCommand7Click(ByVal sender As Object, ByVal e As System.EventArgs)
        VidriosPlanta_Click(PayloadReader.ReadInt32(2168))
    End Sub
    Private Sub ApplyLastMode(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The flag is mapped to -1 or 0 to compare against the stored value; when they match, the
        ' last chosen mode is redrawn.
        If (If(AppState.IsRetry, -1, 0)) = PayloadReader.ReadInt32(2172) Then DrawVentilationPoint(CInt(_lastMode))
    End Sub

    ''' <summary>
    ''' Shared handler of the point buttons: shows the data table of one point (or of all) and
    ''' keeps the choice for ApplyLastMode.
    ''' </summary>
    Friend Sub VidriosPlanta_Click(ByVal mode As Integer)
        ' Storing the mode before drawing lets ApplyLastMode and Process repeat it later.
        _lastMode = mode
        DrawVentilationPoint(mode)
    End Sub

    ''' <summary>
    ''' Redraws the chosen fan's point marks and data table without choosing a fan anew: the table
    ''' of point mode, or of the point last shown where mode is 0. The main window calls it when
    ''' the output dialog closes while all tables are shown.
    ''' </summary>
    Friend Sub Process(ByVal mode As Integer)
        ' A mode of 0 reuses the last mode, and if none was ever chosen, 0 passes on unchanged.
        If mode = 0 Then mode = _lastMode
        ' Going through VidriosPlanta_Click stores the mode again, so _lastMode stays the value
        ' just drawn.
        VidriosPlanta_Click(mode)
    End Sub
End Class
End Namespace
