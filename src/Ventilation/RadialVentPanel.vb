' Draws a rotatable 3D view of the active or comparison fan into PictureBox1 and lists its main
' dimensions beside it. OnRecalculate picks the fan, sets up the scene with r1.DrawiniImg and
' renders it with Show3DFl. Holding one of the twelve buttons starts Timer1, and each tick sends
' that button's text to ApplyKeyAction and then redraws. Phi, Theta, R, RotationImAktBild and
' Kreis_b are shared by these steps, so ApplyKeyAction must run before each Show3DFl.
Namespace Ventilation
Friend Class RadialVentPanel

    ''' <summary>
    ''' The button now held down, whose Text chooses the action on each tick.
    ''' </summary>
    Private frmHndl As Object

    ''' <summary>
    ''' Net count of zoom steps since the last recalculation, kept within -50..50: "&lt;" adds one
    ''' and "&gt;" takes one away.
    ''' </summary>
    Private cnt_timer As Long

    ''' <summary>
    ''' Lets timer ticks act; it is cleared while a step runs and when the zoom limit is reached.
    ''' </summary>
    Private PB As Boolean
    Private DoAnz As Long

    Private DeltaX As Long

    ''' <summary>
    ''' Three-element angle arrays. Phi keeps adding up, while Theta holds only the current step's
    ''' values unless a preset view is chosen.
    ''' </summary>
    Private Phi() As Integer, Theta() As Integer

    Private R As Double

    Private Wave0 As Integer, Feld0 As Integer

    ''' <summary>
    ''' Scale factor for the frame being drawn: 1.0, or 1.05 or 0.95 during a zoom step.
    ''' </summary>
    Private RotationImAktBild As Double
    Private r1 As RVent1.Rvent1Cls3D = New RVent1.Rvent1Cls3D
    Private Kreis_b As RVent1.c3D = New RVent1.c3D

    Private Rvent3 As RVent2.obj_Ventilator

    Private Sub load_Options()

        With AppState.Settings
            Me.Text = .capt(310)
            Lbl3d2.Text = .capt(311)
            Chk3d1.Text = .capt(312)
            Chk3d2.Text = .capt(313)
            Chk3d4.Text = .capt(314)
            Chk3d3.Text = .capt(315)
        End With

    End Sub

    Private Sub RadialVentPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Sized before OnRecalculate so the arrays exist even if the recalculation fails early.
        ReDim Phi(2)
        ReDim Theta(2)

        Call load_Options()

        OnRecalculate(Nothing, Nothing)

    End Sub

    Private Sub RadialVentPanel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Keeps Lbl3d3 4 pixels above the bottom edge of the picture box.
        Lbl3d3.Top = PictureBox1.Top + PictureBox1.Height - Lbl3d3.Height - 4

    End Sub

    Private Sub Show3DFl()

        Dim g As Graphics
        Dim bmp As Bitmap
        Dim pic As PictureBox

        pic = Me.PictureBox1
        ' Each frame is drawn on a new bitmap and then swapped in, so the picture box never shows
        ' a half-drawn image.
        bmp = New Bitmap(pic.Width, pic.Height, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

        ' create a Graphics object to draw with
        g = Graphics.FromImage(bmp)

        g.Clear(pic.BackColor)

        r1.KreisParameterOut(Phi, Theta, RotationImAktBild, Kreis_b)

        r1.DrawKreise(g, Kreis_b)
        g.Dispose()

        Dim oldImg As Image = pic.Image
        pic.Image = bmp
        ' The old image is disposed only after the new one is assigned, so the control never holds
        ' a disposed image.
        If oldImg IsNot Nothing Then oldImg.Dispose()
        pic = Nothing

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Ticks that come after PB is cleared do nothing until the next MouseDown sets it again.
        If PB Then

            If TryCast(frmHndl, Button).Text = "<" Then
                cnt_timer += 1
                ' Starting from 0 after a recalculation, holding "<" allows 50 steps. On the 51st
                ' tick the count would be 51, so it is held at 50 and PB is cleared. Pressing "<"
                ' again stops at once, but ">" can still step back.
                If cnt_timer > 50 Then
                    cnt_timer = 50
                    PB = False
                Else
                    PB = True
                End If
            ElseIf TryCast(frmHndl, Button).Text = ">" Then
                cnt_timer -= 1
                If cnt_timer < -50 Then
                    cnt_timer = -50
                    PB = False
                Else
                    PB = True
                End If
            Else
                PB = True
            End If

            If PB Then
                ' Clearing PB during the step keeps a tick from running this block again before
                ' the redraw finishes.
                PB = False
                ApplyKeyAction(TryCast(frmHndl, Button).Text)
                Call Show3DFl()
                PB = True
            End If

        End If

    End Sub

    Friend Sub ApplyKeyAction(ByVal bname As String)

        Dim d As Boolean
        Dim a As Integer
        Dim b(2) As Integer
        Dim c(2) As Integer

        ' Step size is 5 for both the Phi keys and the Theta keys. The frame factor is reset so
        ' that only the zoom keys change it.
        Wave0 = 5
        Feld0 = 5
        RotationImAktBild = 1.0

        Select Case bname

            Case "<"
                RotationImAktBild = 1.05
                R *= RotationImAktBild
            Case ">"
                RotationImAktBild = 0.95
                R *= RotationImAktBild

            Case "A-"
                b(0) -= Wave0
            Case "A+"
                b(0) += 5
            Case "B-"
                b(1) -= 5
            Case "B+"
                b(1) += 5
            Case "C-"
                b(2) -= 5
            Case "C+"
                b(2) += 5

            Case "X+"
                c(0) += Feld0
            Case "X-"
                c(0) -= Feld0
            Case "Y+"
                c(1) += Feld0
            Case "Y-"
                c(1) -= Feld0
            Case "Z+"
                c(2) += Feld0
            Case "Z-"
                c(2) -= Feld0

            ' Preset views set Theta outright and stop the timer, so holding the button applies
            ' the preset only once.
            Case "."
                d = True
                Theta(0) = 0
                Theta(1) = 0
                Theta(2) = 0
                Timer1.Stop()
            Case "^"
                d = True
                Theta(0) = 90
                Theta(1) = 0
                Theta(2) = 0
                Timer1.Stop()
            Case "o"
                d = True
                Theta(0) = 0
                Theta(1) = 90
                Theta(2) = 0
                Timer1.Stop()
            Case "v"
                d = True
                Theta(0) = 30
                Theta(1) = 45
                Theta(2) = 0
                Timer1.Stop()

        End Select

        For a = 0 To 2
            Phi(a) += b(a)
            ' Without a preset, Theta is replaced by this step's values. For example, "X+" gives
            ' Theta = (5,0,0), and any other key sets Theta to zero. An unknown name leaves Phi
            ' unchanged.
            If d Then
                Theta(a) += c(a)
                ' Wraps a value into 0..359: 360 becomes 0 and -5 becomes 355.
                If Not (Theta(a) < 360) Then Theta(a) -= 360
                If Theta(a) < 0 Then Theta(a) = 360 + Theta(a)
                Kreis_b.Clear()
            Else
                Theta(a) = c(a)
            End If
        Next a

    End Sub

    Private Sub btm3D_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btn3d8.MouseDown, btn3d7.MouseDown, btn3d5.MouseDown, btn3d6.MouseDown, _
        btn3d3.MouseDown, btn3d4.MouseDown, btn3d1.MouseDown, btn3d2.MouseDown, btn3d11.MouseDown, btn3d12.MouseDown, btn3d9.MouseDown, btn3d10.MouseDown

        PB = True
        frmHndl = sender

        ' The first action comes on the first tick, 50 ms after the press, and keeps repeating
        ' until MouseUp.
        Timer1.Interval = 50
        Timer1.Start()

    End Sub

    Private Sub btm3D_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btn3d8.MouseUp, btn3d7.MouseUp, btn3d5.MouseUp, btn3d6.MouseUp, _
        btn3d3.MouseUp, btn3d4.MouseUp, btn3d1.MouseUp, btn3d2.MouseUp, btn3d11.MouseUp, btn3d12.MouseUp, btn3d9.MouseUp, btn3d10.MouseUp

        Timer1.Stop()

    End Sub

    Friend Sub OnRecalculate(sender As Object, e As EventArgs) Handles btn3dRefresh.Click

        Try
            Dim a(3) As Boolean

            ' Panels hosted on these two forms show the active fan and its labels; any other host
            ' shows the comparison fan.
            If Me.ParentForm.Name.ToString = "frmMain" Or Me.ParentForm.Name.ToString = "frmAuswahl" Then
                Rvent3 = AppState.ActiveFan
                Lbl3d1.Visible = True
                Lbl3d2.Visible = True
                Lbl3d3.Visible = True
                RotationImAktBild = 1.0
            Else
                Rvent3 = AppState.CompareFan
                RotationImAktBild = 1.0
            End If

            ' Resetting the count lets zooming reach the full ±50 steps again from the new scene.
            cnt_timer = 0

            ' A null sender means the call came from Load, so the view starts at zero angles.
            ' Refresh clicks and checkbox changes keep the current orientation.
            If IsNothing(sender) Then
                ReDim Phi(2)
                ReDim Theta(2)
            End If

            ' Flags are passed in checkbox-number order, even though load_Options gives Chk3d3 and
            ' Chk3d4 their captions in the opposite order.
            a(0) = Chk3d1.Checked
            a(1) = Chk3d2.Checked
            a(2) = Chk3d3.Checked
            a(3) = Chk3d4.Checked

            Dim pic As PictureBox = PictureBox1

            r1.DrawiniImg(Rvent3, pic.Width, pic.Height, pic.BackColor, a, R, Kreis_b)

            cnt_timer = 0

            Call Show3DFl()
            pic = Nothing

            With Rvent3.Gehäuse.Masse
                ' Dimensions are multiplied by 1000 and rounded to whole numbers for display.
                Lbl3d1.Text = "Dö / Dr1: " & CStr(Math.Round(.Dö_th * 1000)) & " / " & CStr(Math.Round(.Dr1 * 1000))
            End With

            With Rvent3.Laufrad.Masse
                Dim g As Single
                ' Annular inlet area between D3 and the shaft, doubled for a double-sided fan. For
                ' example, D3 = 0.5 and shaft D = 0.1 give 0.24·π/4 ≈ 0.1885; with V_1 = 1.0, c1 ≈
                ' 5.31. Single division by a zero area does not throw.
                Dim h As Single = CSng((.D3 ^ 2 - Rvent3.Welle.D ^ 2) * Math.PI / 4)
                If Rvent3.Vorgabe.Ausführung.Doppelseitig Then h *= 2
                g = CSng(Rvent3.LufttechnischeDaten.V_1) / h

                Lbl3d1.Text = Lbl3d1.Text & vbCrLf & "D2s: " & Format(Rvent3.Laufrad.Masse.D2s * 1000, "0")
                Lbl3d1.Text = Lbl3d1.Text & vbCrLf & "b1 / b2: " & CStr(Math.Round(.b1 * 1000)) & " / " & CStr(Math.Round(.b2 * 1000)) & " mm"
                Lbl3d1.Text = Lbl3d1.Text & vbCrLf & "D2s min / max: " & Format(Rvent3.Vorgabe.D2smin * 1000, "0") & " / " & Format(Rvent3.Vorgabe.D2smax * 1000, "0")
                Lbl3d1.Text = Lbl3d1.Text & vbCrLf & "D2 min / max: " & Format(Rvent3.Laufrad.Masse.D2min * 1000, "0") & " / " & Format(Rvent3.Laufrad.Masse.D2max * 1000, "0")

                Lbl3d3.Text = "Schaufeln: " & CStr(Fix(.SpZ))
                Lbl3d3.Text = Lbl3d3.Text & "   c1: " & Format(g, "0.00") & " m/s"
            End With

            Me.Refresh()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Chk3d_Changed(sender As Object, e As EventArgs) Handles Chk3d4.CheckedChanged, Chk3d3.CheckedChanged, _
        Chk3d1.CheckedChanged, Chk3d2.CheckedChanged

        ' Passing the checkbox as sender keeps Phi and Theta while the scene is rebuilt with the
        ' new flags.
        OnRecalculate(sender, e)

    End Sub

End Class
End Namespace
