' Stand-in for the maker's RVent1 library (the 3-D drawing classes Rvent1Cls3D and c3D), written
' from their caller, the 3-D view RadialVentPanel: a plain wire renderer that draws the fan's
' circles (impeller outlet and eye, housing outlet, shaft) in an orthographic projection. It is
' not the maker's drawing.
Imports RVent2

Namespace RVent1

''' <summary>
''' The circles of one view and its orientation: each circle is {axial position, radius, part
''' group} in metres about the fan axis, Eigendrehung the fan's own turn (degrees); Clear resets
''' the view orientation to the start view.
''' </summary>
Public Class c3D
    Friend Kreise As New List(Of Double())
    Friend Drehung(,) As Double = Einheit()
    Friend Eigendrehung() As Integer
    Friend Massstab As Double = 1
    Friend Breite As Integer
    Friend Hoehe As Integer

    Public Sub Clear()
        Drehung = Einheit()
    End Sub

    Friend Shared Function Einheit() As Double(,)
        Return New Double(,) {{1, 0, 0}, {0, 1, 0}, {0, 0, 1}}
    End Function
End Class

Public Class Rvent1Cls3D

    ' Pens of the part groups: impeller, housing, inlet, shaft.
    Private Shared ReadOnly Farben() As Color = {Color.Navy, Color.DarkGreen, Color.DarkOrange, Color.DarkRed}

    ''' <summary>
    ''' Sets up the circles of a fan for a picture of the given size: the impeller (outlet D2s
    ''' at both sides b2 apart, eye D1s) always, and the part groups whose flag is set: housing
    ''' outlet and inlet ring (Dö_th, Dr1), inlet (D3), shaft (Welle.D). Without a scale yet
    ''' (r = 0) the scale in pixels per metre is chosen so the largest circle fills four fifths
    ''' of the picture.
    ''' </summary>
    Public Sub DrawiniImg(ByVal fan As obj_Ventilator, ByVal breite As Integer, ByVal hoehe As Integer, ByVal hintergrund As Color, ByVal teile() As Boolean, ByRef r As Double, ByVal kreise As c3D)
        kreise.Kreise.Clear()
        kreise.Breite = breite
        kreise.Hoehe = hoehe
        With fan.Laufrad.Masse
            Dim b2 As Double = CDbl(.b2)
            Hinzu(kreise, 0, CDbl(.D2s) / 2, 0)
            Hinzu(kreise, b2, CDbl(.D2s) / 2, 0)
            Hinzu(kreise, b2, CDbl(.D1s) / 2, 0)
            If Teil(teile, 0) Then
                Hinzu(kreise, -b2, CDbl(fan.Gehäuse.Masse.Dö_th) / 2, 1)
                Hinzu(kreise, 2 * b2, CDbl(fan.Gehäuse.Masse.Dr1) / 2, 1)
            End If
            If Teil(teile, 1) Then Hinzu(kreise, 2 * b2, CDbl(.D3) / 2, 2)
            If Teil(teile, 2) Then
                Hinzu(kreise, -b2, CDbl(fan.Welle.D) / 2, 3)
                Hinzu(kreise, -b2 - CDbl(fan.Welle.L), CDbl(fan.Welle.D) / 2, 3)
            End If
        End With
        Dim groesst As Double = 0
        For Each k As Double() In kreise.Kreise
            groesst = Math.Max(groesst, 2 * k(1))
        Next
        If r <= 0 AndAlso groesst > 0 Then r = 0.8 * Math.Min(breite, hoehe) / groesst
        kreise.Massstab = r
        kreise.Clear()
    End Sub

    ''' <summary>
    ''' Turns the view by the angles theta (degrees about X, Y and Z, added to the current view)
    ''' and zooms it by the factor; phi turns the fan about its own axes before the view.
    ''' </summary>
    Public Sub KreisParameterOut(ByVal phi() As Integer, ByVal theta() As Integer, ByVal zoom As Double, ByVal kreise As c3D)
        kreise.Drehung = Mal(Drehmatrix(theta), kreise.Drehung)
        kreise.Massstab *= zoom
        kreise.Eigendrehung = If(phi Is Nothing, Nothing, CType(phi.Clone(), Integer()))
    End Sub

    ''' <summary>Draws the circles as polygons of 48 corners, projected onto the picture.</summary>
    Public Sub DrawKreise(ByVal g As Graphics, ByVal kreise As c3D)
        Dim m(,) As Double = kreise.Drehung
        m = Mal(m, Drehmatrix(kreise.Eigendrehung))
        Dim mx As Single = CSng(kreise.Breite / 2)
        Dim my As Single = CSng(kreise.Hoehe / 2)
        For Each k As Double() In kreise.Kreise
            Dim punkte(47) As PointF
            For i As Integer = 0 To 47
                Dim w As Double = 2 * Math.PI * i / 48
                Dim v() As Double = {k(1) * Math.Cos(w), k(1) * Math.Sin(w), k(0)}
                Dim x As Double = m(0, 0) * v(0) + m(0, 1) * v(1) + m(0, 2) * v(2)
                Dim y As Double = m(1, 0) * v(0) + m(1, 1) * v(1) + m(1, 2) * v(2)
                punkte(i) = New PointF(mx + CSng(x * kreise.Massstab), my - CSng(y * kreise.Massstab))
            Next
            Using stift As New Pen(Farben(CInt(k(2))))
                g.DrawPolygon(stift, punkte)
            End Using
        Next
    End Sub

    Private Shared Function Teil(ByVal teile() As Boolean, ByVal i As Integer) As Boolean
        Return teile IsNot Nothing AndAlso i <= UBound(teile) AndAlso teile(i)
    End Function

    Private Shared Sub Hinzu(ByVal kreise As c3D, ByVal z As Double, ByVal radius As Double, ByVal gruppe As Integer)
        If radius > 0 Then kreise.Kreise.Add(New Double() {z, radius, gruppe})
    End Sub

    ' Rotation about X, then Y, then Z by the angles in degrees.
    Private Shared Function Drehmatrix(ByVal winkel() As Integer) As Double(,)
        Dim m(,) As Double = c3D.Einheit()
        If winkel Is Nothing Then Return m
        For achse As Integer = 0 To Math.Min(2, UBound(winkel))
            Dim a As Double = winkel(achse) * Math.PI / 180
            Dim c As Double = Math.Cos(a)
            Dim s As Double = Math.Sin(a)
            Dim d(,) As Double
            Select Case achse
                Case 0
                    d = New Double(,) {{1, 0, 0}, {0, c, -s}, {0, s, c}}
                Case 1
                    d = New Double(,) {{c, 0, s}, {0, 1, 0}, {-s, 0, c}}
                Case Else
                    d = New Double(,) {{c, -s, 0}, {s, c, 0}, {0, 0, 1}}
            End Select
            m = Mal(d, m)
        Next
        Return m
    End Function

    Private Shared Function Mal(ByVal a(,) As Double, ByVal b(,) As Double) As Double(,)
        Dim c(2, 2) As Double
        For i As Integer = 0 To 2
            For j As Integer = 0 To 2
                For k As Integer = 0 To 2
                    c(i, j) += a(i, k) * b(k, j)
                Next
            Next
        Next
        Return c
    End Function

End Class
End Namespace
