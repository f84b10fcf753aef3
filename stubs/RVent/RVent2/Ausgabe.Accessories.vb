' Stand-in for the maker's RVent2 library, written from its callers: the member of the output
' service that the accessory layout editor (MainForm5) calls when an accessory is placed in a
' slot or turned. It works on the CAD list's accessory list (Zub_List, read from the shipped
' accessory table) and the fan's nominal sizes.
Namespace RVent2
Partial Public Class Ausgabe

    ''' <summary>
    ''' Writes the properties of the accessory in slot <paramref name="zone"/> (slots 0-3 the
    ''' inlet side, 4-7 the outlet side, counted from the fan) into the slot's column of Z_Prop:
    ''' row 0 CAD number, 1 name, 2-4 DN/B/H of the end at the fan side, 5-7 DN/B/H of the far
    ''' end, 8 and 9 the flanges of both ends, 10 length, 11 weight, 12 the orientation mark the
    ''' slot had when the accessory was placed. Row 14 holds the accessory's column in Zub_List
    ''' (rows 1 name, 2 CAD number, 3 and 4 the shape of the fan-side and far end, R round or
    ''' E rectangular, 5 length, 6 flange, 7 weight); row 13 its orientation mark, which this
    ''' leaves as it is. Both ends take the size of what the slot joins: the far end of the
    ''' accessory in the slot before, or for the first slot of a side the fan's inlet (GrosseDN1)
    ''' or outlet (GrosseDN2, or GrosseB x GrosseH when it is rectangular). A round end on a
    ''' rectangular neighbour takes the diameter of the same area, a rectangular end on a round
    ''' one the square of that diameter.
    ''' </summary>
    Public Sub UpdateZone(ByRef list As Obj_CADListe, ByVal zone As Integer, ByVal controlData As DataSet)
        Dim z(,) As String = list.Z_Prop
        Dim index As Integer = CInt(Val(z(14, zone)))
        Dim dn, b, h As Integer
        If zone = 0 Then
            dn = list.GrosseDN1
        ElseIf zone = 4 Then
            dn = list.GrosseDN2
            b = list.GrosseB
            h = list.GrosseH
        Else
            dn = CInt(Val(z(5, zone - 1)))
            b = CInt(Val(z(6, zone - 1)))
            h = CInt(Val(z(7, zone - 1)))
        End If

        z(0, zone) = list.Zub_List(2, index)
        z(1, zone) = list.Zub_List(1, index)
        Ende(z, 2, zone, list.Zub_List(3, index), dn, b, h)
        Ende(z, 5, zone, list.Zub_List(4, index), dn, b, h)
        z(8, zone) = list.Zub_List(6, index)
        z(9, zone) = list.Zub_List(6, index)
        z(10, zone) = list.Zub_List(5, index)
        z(11, zone) = list.Zub_List(7, index)
        If String.IsNullOrEmpty(z(12, zone)) Then z(12, zone) = z(13, zone)
    End Sub

    ' One end (rows DN, B, H from row) in the shape R (round) or E (rectangular), sized to the
    ' neighbour's dn or b x h; the other shape's rows stay empty.
    Private Shared Sub Ende(ByVal z(,) As String, ByVal row As Integer, ByVal zone As Integer, ByVal shape As String, ByVal dn As Integer, ByVal b As Integer, ByVal h As Integer)
        If shape = "R" Then
            If dn = 0 Then dn = CInt(Math.Round(Math.Sqrt(4.0 * b * h / Math.PI)))
            z(row, zone) = CStr(dn)
            z(row + 1, zone) = ""
            z(row + 2, zone) = ""
        Else
            If dn <> 0 Then
                b = dn
                h = dn
            End If
            z(row, zone) = "0"
            z(row + 1, zone) = CStr(b)
            z(row + 2, zone) = CStr(h)
        End If
    End Sub
End Class
End Namespace
