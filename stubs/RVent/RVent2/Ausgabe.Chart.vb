' Stand-in for the maker's RVent2 library, written from its callers: the drawing members that the
' characteristic chart (Ventilation.ImageSelector) calls through its holders. They draw plainly
' with System.Drawing on the Graphics they are given. obj_pic gives the size of the target and
' the value ranges: volume flow V on the horizontal axis (m³/h), pressure p on the vertical axis
' (Pa at the standard density 1.2 kg/m³), both linear, as ImageSelector.ScaleToPlot maps them.
Namespace RVent2
Partial Public Class Ausgabe

    ' Operating points hold Vol in m³/s and dP in Pa at their own density Rho.
    Private Const VolumenFaktor As Double = 3600
    Private Const Normdichte As Double = 1.2

    Private Shared Function PixelX(ByVal pic As obj_pic, ByVal v As Double) As Single
        If pic.Vmax = pic.Vmin Then Return 0
        Return CSng((v - pic.Vmin) * pic.Width / (pic.Vmax - pic.Vmin))
    End Function

    Private Shared Function PixelY(ByVal pic As obj_pic, ByVal p As Double) As Single
        If pic.Pmax = pic.Pmin Then Return 0
        Return CSng((pic.Pmax - p) * pic.Height / (pic.Pmax - pic.Pmin))
    End Function

    Private Shared Function Normdruck(ByVal dP As Double, ByVal rho As Double) As Double
        If rho > 0 Then Return dP * Normdichte / rho
        Return dP
    End Function

    ' A grid step of 1, 2 or 5 times a power of ten giving about one line per 100 pixels.
    Private Shared Function Teilung(ByVal range As Double, ByVal pixels As Integer) As Double
        Dim count As Integer = Math.Max(1, pixels \ 100)
        If range <= 0 Then Return 1
        Dim roh As Double = range / count
        Dim potenz As Double = Math.Pow(10, Math.Floor(Math.Log10(roh)))
        For Each faktor As Double In New Double() {1, 2, 5}
            If faktor * potenz >= roh Then Return faktor * potenz
        Next
        Return 10 * potenz
    End Function

    Private Shared Function Werte(ByVal min As Double, ByVal max As Double, ByVal pixels As Integer) As List(Of Double)
        Dim result As New List(Of Double)
        Dim schritt As Double = Teilung(max - min, pixels)
        Dim wert As Double = Math.Ceiling(min / schritt) * schritt
        Do While wert <= max
            result.Add(wert)
            wert += schritt
        Loop
        Return result
    End Function

    Private Shared Function Schrift() As Font
        Return New Font(FontFamily.GenericSansSerif, 8.25F)
    End Function

    ''' <summary>The empty diagram: grid lines at the scale values and a frame.</summary>
    Public Sub DiagrammZeichnen(ByVal g As Graphics, ByVal pic As obj_pic)
        Using gitter As New Pen(Color.LightGray), rahmen As New Pen(Color.Black)
            For Each v As Double In Werte(pic.Vmin, pic.Vmax, pic.Width)
                Dim x As Single = PixelX(pic, v)
                g.DrawLine(gitter, x, 0, x, pic.Height)
            Next
            For Each p As Double In Werte(pic.Pmin, pic.Pmax, pic.Height)
                Dim y As Single = PixelY(pic, p)
                g.DrawLine(gitter, 0, y, pic.Width, y)
            Next
            g.DrawRectangle(rahmen, 0, 0, pic.Width - 1, pic.Height - 1)
        End Using
    End Sub

    ''' <summary>The pressure scale: values right-aligned at the grid lines of a strip as high as the diagram.</summary>
    Public Sub DruckskalaZeichnen(ByVal g As Graphics, ByVal pic As obj_pic)
        Using f As Font = Schrift(), format As New StringFormat()
            format.Alignment = StringAlignment.Far
            Dim hoehe As Single = f.GetHeight(g)
            For Each p As Double In Werte(pic.Pmin, pic.Pmax, pic.Height)
                Dim y As Single = PixelY(pic, p)
                g.DrawLine(Pens.Black, pic.Width - 4, y, pic.Width, y)
                Dim oben As Single = Math.Max(0, Math.Min(y - hoehe / 2, pic.Height - hoehe))
                g.DrawString(p.ToString("G6"), f, Brushes.Black, New RectangleF(0, oben, pic.Width - 5, hoehe), format)
            Next
        End Using
    End Sub

    ''' <summary>The volume flow scale: values centred under the grid lines of a strip as wide as the diagram.</summary>
    Public Sub VolumenskalaZeichnen(ByVal g As Graphics, ByVal pic As obj_pic)
        Using f As Font = Schrift()
            For Each v As Double In Werte(pic.Vmin, pic.Vmax, pic.Width)
                Dim x As Single = PixelX(pic, v)
                g.DrawLine(Pens.Black, x, 0, x, 4)
                Dim text As String = v.ToString("G6")
                Dim breite As Single = g.MeasureString(text, f).Width
                Dim links As Single = Math.Max(0, Math.Min(x - breite / 2, pic.Width - breite))
                g.DrawString(text, f, Brushes.Black, links, 5)
            Next
        End Using
    End Sub

    ''' <summary>The title of the horizontal axis (pic.Text), centred in its box.</summary>
    Public Sub AchsentitelHorizontal(ByVal g As Graphics, ByVal pic As obj_pic)
        Using f As Font = Schrift(), format As New StringFormat()
            format.Alignment = StringAlignment.Center
            format.LineAlignment = StringAlignment.Center
            g.DrawString("" & pic.Text, f, Brushes.Black, New RectangleF(0, 0, pic.Width, pic.Height), format)
        End Using
    End Sub

    ''' <summary>The title of the vertical axis (pic.Text), turned upright and centred in its box.</summary>
    Public Sub AchsentitelVertikal(ByVal g As Graphics, ByVal pic As obj_pic)
        Using f As Font = Schrift(), format As New StringFormat()
            format.Alignment = StringAlignment.Center
            format.LineAlignment = StringAlignment.Center
            g.TranslateTransform(pic.Width / 2.0F, pic.Height / 2.0F)
            g.RotateTransform(-90)
            g.DrawString("" & pic.Text, f, Brushes.Black, New RectangleF(-pic.Height / 2.0F, -pic.Width / 2.0F, pic.Height, pic.Width), format)
            g.ResetTransform()
        End Using
    End Sub

    ''' <summary>
    ''' The fields of the types in the fan list: each grid point (XPunkt, YPunkt) that a type
    ''' covers (TypNr) is dotted, and the points of each type are enclosed by a line through the
    ''' first and last covered point of every row.
    ''' </summary>
    Public Sub KennlinienZeichnen(ByVal g As Graphics, ByVal pic As obj_pic, ByVal liste As obj_VentListe)
        If IsNothing(liste) OrElse liste.NVent <= 0 OrElse liste.TypNr Is Nothing OrElse liste.XPunkt Is Nothing OrElse liste.YPunkt Is Nothing OrElse liste.NX Is Nothing Then Return
        ' type number -> list of (row, first column, last column)
        Dim felder As New SortedDictionary(Of Integer, List(Of Integer()))
        Dim letzteZeile As Integer = Math.Min(liste.NY, Math.Min(liste.YPunkt.GetUpperBound(0), Math.Min(liste.NX.GetUpperBound(0), liste.TypNr.GetUpperBound(1))))
        For zy As Integer = 0 To letzteZeile
            Dim letzteSpalte As Integer = Math.Min(liste.NX(zy), Math.Min(liste.XPunkt.GetUpperBound(1), liste.TypNr.GetUpperBound(2)))
            For zx As Integer = 0 To letzteSpalte
                For s As Integer = 0 To Math.Min(liste.NGleich, liste.TypNr.GetUpperBound(0))
                    Dim typ As Integer = liste.TypNr(s, zy, zx)
                    If typ <= 0 Then Continue For
                    g.FillEllipse(Brushes.Gray, PixelX(pic, liste.XPunkt(zy, zx)) - 1.5F, PixelY(pic, liste.YPunkt(zy)) - 1.5F, 3, 3)
                    If Not felder.ContainsKey(typ) Then felder(typ) = New List(Of Integer())
                    Dim zeilen As List(Of Integer()) = felder(typ)
                    If zeilen.Count > 0 AndAlso zeilen(zeilen.Count - 1)(0) = zy Then
                        zeilen(zeilen.Count - 1)(2) = zx
                    Else
                        zeilen.Add(New Integer() {zy, zx, zx})
                    End If
                Next
            Next
        Next
        Dim farben() As Color = {Color.Blue, Color.Green, Color.Red, Color.DarkOrange, Color.Purple, Color.Teal, Color.Brown}
        Dim n As Integer = 0
        For Each feld As KeyValuePair(Of Integer, List(Of Integer())) In felder
            Dim punkte As New List(Of PointF)
            For Each z As Integer() In feld.Value
                punkte.Add(New PointF(PixelX(pic, liste.XPunkt(z(0), z(2))), PixelY(pic, liste.YPunkt(z(0)))))
            Next
            For i As Integer = feld.Value.Count - 1 To 0 Step -1
                Dim z As Integer() = feld.Value(i)
                punkte.Add(New PointF(PixelX(pic, liste.XPunkt(z(0), z(1))), PixelY(pic, liste.YPunkt(z(0)))))
            Next
            Using stift As New Pen(farben(n Mod farben.Length), 1.5F)
                If punkte.Count > 2 Then
                    g.DrawPolygon(stift, punkte.ToArray())
                Else
                    g.DrawEllipse(stift, punkte(0).X - 4, punkte(0).Y - 4, 8, 8)
                End If
            End Using
            n += 1
        Next
    End Sub

    ''' <summary>The set operating points as crosses with their number; the point maxIndex in red.</summary>
    Public Sub VorgabenZeichnen(ByVal g As Graphics, ByVal pic As obj_pic, ByVal vorgaben() As obj_BPVorgabe, ByVal maxIndex As Integer)
        If vorgaben Is Nothing Then Return
        Using f As Font = Schrift()
            For i As Integer = 0 To vorgaben.GetUpperBound(0)
                If IsNothing(vorgaben(i)) OrElse vorgaben(i).Vol <= 0 Then Continue For
                Dim x As Single = PixelX(pic, vorgaben(i).Vol * VolumenFaktor)
                Dim y As Single = PixelY(pic, Normdruck(vorgaben(i).dP, vorgaben(i).Rho))
                Using stift As New Pen(If(i = maxIndex, Color.Red, Color.Black), If(i = maxIndex, 2.0F, 1.0F))
                    g.DrawLine(stift, x - 6, y - 6, x + 6, y + 6)
                    g.DrawLine(stift, x - 6, y + 6, x + 6, y - 6)
                End Using
                g.DrawString(i.ToString(), f, Brushes.Black, x + 6, y - 16)
            Next
        End Using
    End Sub

    ''' <summary>One operating point of a calculated fan: filled when current, else a ring, in the colour given (ARGB).</summary>
    Public Sub BetriebspunktZeichnen(ByVal g As Graphics, ByVal pic As obj_pic, ByVal punkt As obj_Betriebspunkt, ByVal aktuell As Boolean, ByVal farbe As Integer)
        If IsNothing(punkt) OrElse IsNothing(punkt.Vorgabe) Then Return
        Dim x As Single = PixelX(pic, punkt.Vorgabe.Vol * VolumenFaktor)
        Dim y As Single = PixelY(pic, Normdruck(punkt.Vorgabe.dP, punkt.Vorgabe.Rho))
        Dim c As Color = Color.FromArgb(255, Color.FromArgb(farbe))
        If aktuell Then
            Using pinsel As New SolidBrush(c)
                g.FillEllipse(pinsel, x - 5, y - 5, 10, 10)
            End Using
        Else
            Using stift As New Pen(c, 2)
                g.DrawEllipse(stift, x - 5, y - 5, 10, 10)
            End Using
        End If
    End Sub

    ''' <summary>The chosen grid point (chart values x, y): a red ring with cross hairs.</summary>
    Public Sub PunktMarkieren(ByVal g As Graphics, ByVal pic As obj_pic, ByVal x As Single, ByVal y As Single)
        Dim px As Single = PixelX(pic, x)
        Dim py As Single = PixelY(pic, y)
        Using stift As New Pen(Color.Red, 2)
            g.DrawEllipse(stift, px - 6, py - 6, 12, 12)
            g.DrawLine(stift, px - 10, py, px + 10, py)
            g.DrawLine(stift, px, py - 10, px, py + 10)
        End Using
    End Sub

    ''' <summary>The number of price list entries that name the type.</summary>
    Public Function GetTypeLineCount(ByVal P_Venti As Array, ByVal TYP As String) As Integer
        Dim count As Integer = 0
        If P_Venti Is Nothing Then Return 0
        For Each eintrag As Object In P_Venti
            If eintrag IsNot Nothing AndAlso CStr(eintrag) = TYP Then count += 1
        Next
        Return count
    End Function

    ''' <summary>
    ''' The data table of operating point index of the fan, written line by line below the point
    ''' buttons: type, point, volume flow, pressure, density, the inlet losses when present, the
    ''' characteristic numbers and the number of price list entries of the type.
    ''' </summary>
    Public Sub DrawPointData(ByVal index As Integer, ByVal fan As obj_Ventilator, ByVal knrDp As Object, ByVal knrPw As Object, ByVal g As Graphics, ByVal width As Integer, ByVal P_Venti As Array)
        Dim zeilen As New List(Of String)
        zeilen.Add("" & fan.Vorgabe.TYP)
        zeilen.Add("BP " & index.ToString())
        If fan.BP IsNot Nothing AndAlso index >= 0 AndAlso index <= fan.BP.GetUpperBound(0) Then
            With fan.BP(index)
                zeilen.Add("V = " & (.Vorgabe.Vol * VolumenFaktor).ToString("0") & " m³/h")
                zeilen.Add("Δp = " & .Vorgabe.dP.ToString("0") & " Pa")
                zeilen.Add("ρ = " & .Vorgabe.Rho.ToString("0.000") & " kg/m³")
                If .Daten.dpv1_Abs > 0 Then zeilen.Add("Δp v1 = " & .Daten.dpv1_Abs.ToString("0") & " Pa")
                If .Daten.dpv1_Zeta > 0 Then zeilen.Add("ζ v1 = " & .Daten.dpv1_Zeta.ToString("0.00"))
            End With
        End If
        zeilen.Add("Knr = " & CStr(knrDp) & " / " & CStr(knrPw))
        zeilen.Add("P = " & GetTypeLineCount(P_Venti, fan.Vorgabe.TYP).ToString())
        Using f As Font = Schrift()
            Dim hoehe As Single = f.GetHeight(g)
            Dim y As Single = 2 * hoehe + 4
            For Each zeile As String In zeilen
                g.DrawString(zeile, f, Brushes.Black, New RectangleF(4, y, width - 8, hoehe))
                y += hoehe
            Next
        End Using
    End Sub
End Class
End Namespace
