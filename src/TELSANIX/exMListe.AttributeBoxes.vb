' Loads a motor's attributes into the motor list's attribute boxes and enables or disables those
' boxes. Motor_Such copies each attribute into the nine combo boxes and the standard text box,
' calling the cc_ helpers to refresh list values and colours. It then finds the motor in _motors
' by article number and selects that row. The project lock variant keeps some boxes disabled
' depending on the active fan's BAUFORM.
Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class exMListe
    Inherits System.Windows.Forms.UserControl

    Public Sub Motor_Such(ByVal Mot As RVent2.obj_Motor)
        Dim ix As Integer
        Dim msx As Integer = -1

        M_CBox01.Text = Mot.Motorenausfuehrung
        Call cc_ListVal(Me)
        M_CBox02.Text = Mot.Fabrikat
        M_CBox03.Text = Mot.Bauform
        M_CBox04.Text = CStr(Mot.Polzahl)
        M_CBox05.Text = CStr(Mot.Frequenz)
        M_CBox06.Text = Mot.Isolationsklasse
        M_CBox07.Text = Mot.Schutzart
        M_CBox08.Text = Mot.Effizienzklasse
        If Mot.Schaltung = "" Then
            M_CBox09.Text = ""
        Else
            M_CBox09.Text = Mot.Schaltung
        End If
        M_TBox00.Text = Mot.Standard


        Call cc_Color_write_Last(Me)
        ix = UBound(_motors)

        ' The search starts at index 1, so element 0 is never matched; with no match msx stays -1
        ' and no row is selected.
        For i As Integer = 1 To ix
            If _motors(i).Artikelnr = Mot.Artikelnr Then
                msx = i
                Exit For
            End If
        Next i

        If msx > 0 Then
            tbl_view_Motor.RowIndex = msx
            Call cc_select_Line(Me, msx)
        End If
    End Sub

    Public Sub MList_lock(ByVal locked As Boolean)
        Me.M_CBox01.Enabled = Not locked
        Me.M_CBox02.Enabled = Not locked
        Me.M_CBox03.Enabled = Not locked
        Me.M_CBox04.Enabled = Not locked
        Me.M_CBox05.Enabled = Not locked
        Me.M_CBox06.Enabled = Not locked
        Me.M_CBox07.Enabled = Not locked
        Me.M_CBox08.Enabled = Not locked
        Me.M_CBox09.Enabled = Not locked
        Me.tbl_view_Motor.Enabled = Not locked
        Me.M_TBox00.Enabled = Not locked
    End Sub
    Public Sub MList_lock_Projekt(ByVal locked As Boolean)
        Me.M_CBox01.Enabled = Not locked
        Me.M_CBox02.Enabled = Not locked
        If AppState.ActiveFan.Vorgabe.BAUFORM = "1" Then
            Me.M_CBox03.Enabled = Not locked
        Else
            Me.M_CBox03.Enabled = False
        End If
        ' Only BAUFORM "2" lets boxes 04 and 05 follow the flag; for example, BAUFORM "1" with
        ' locked False enables box 03 but leaves 04 and 05 disabled.
        If AppState.ActiveFan.Vorgabe.BAUFORM = "2" Then
            Me.M_CBox04.Enabled = Not locked
            Me.M_CBox05.Enabled = Not locked
        Else
            Me.M_CBox04.Enabled = False
            Me.M_CBox05.Enabled = False
        End If
        Me.M_CBox06.Enabled = Not locked
        Me.M_CBox07.Enabled = Not locked
        Me.M_CBox08.Enabled = Not locked
        Me.M_CBox09.Enabled = Not locked
        Me.tbl_view_Motor.Enabled = Not locked
        Me.M_TBox00.Enabled = Not locked
    End Sub
End Class
End Namespace
