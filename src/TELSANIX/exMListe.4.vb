Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class exMListe
    Inherits System.Windows.Forms.UserControl

    Public Sub Motor_Such(ByVal Mot As RVent2.obj_Motor)
        Dim ix As Integer
        Dim msx As Integer = -1

        txt_Motorenausfuehrung.Text = Mot.Motorenausfuehrung
        Call cc_ListVal(Me)
        txt_fabrikat.Text = Mot.Fabrikat
        txt_Bauform.Text = Mot.Bauform
        txt_Polzahl.Text = CStr(Mot.Polzahl)
        txt_Frequenz.Text = CStr(Mot.Frequenz)
        txt_isoklasse.Text = Mot.Isolationsklasse
        txt_schutzart.Text = Mot.Schutzart
        txt_Effzklasse.Text = Mot.Effizienzklasse
        If Mot.Schaltung Then
            cmb_Schaltung.Text = ""
        Else
            cmb_Schaltung.Text = Mot.Schaltung
        End If
        txt_Ztyp.Text = Mot.Standard


        Call cc_Color_write_Last(Me)
        ' _motors must be assigned before this call, because UBound fails on an array that is
        ' Nothing.
        ix = UBound(_motors)

        ' Index 0 is never compared, so a motor stored only at position 0 is never found. The
        ' first entry with the same Artikelnr wins.
        For i As Integer = 1 To ix
            If _motors(i).Artikelnr = Mot.Artikelnr Then
                msx = i
                Exit For
            End If
        Next i

        ' If no entry matches, msx stays -1 and the current table selection is left as it is.
        If msx > 0 Then
            ' The array index is used directly as the table row, so row i has to show _motors(i).
            tbl_view_Motor.RowIndex = msx
            Call cc_select_Line(Me, msx)
        End If
    End Sub

    Public Sub MList_lock(ByVal locked As Boolean)
        Me.txt_Motorenausfuehrung.Enabled = Not locked
        Me.txt_fabrikat.Enabled = Not locked
        Me.txt_Bauform.Enabled = Not locked
        Me.txt_Polzahl.Enabled = Not locked
        Me.txt_Frequenz.Enabled = Not locked
        Me.txt_isoklasse.Enabled = Not locked
        Me.txt_schutzart.Enabled = Not locked
        Me.txt_Effzklasse.Enabled = Not locked
        Me.cmb_Schaltung.Enabled = Not locked
        Me.tbl_view_Motor.Enabled = Not locked
        Me.txt_Ztyp.Enabled = Not locked
    End Sub
    ''' <summary>
    ''' This differs from MList_lock only in Bauform, Polzahl and Frequenz. Preset "1" unlocks
    ''' Bauform, preset "2" unlocks Polzahl and Frequenz, and any other preset keeps all three
    ''' disabled even when locked is False.
    ''' </summary>
    Public Sub MList_lock_Projekt(ByVal locked As Boolean)
        Me.txt_Motorenausfuehrung.Enabled = Not locked
        Me.txt_fabrikat.Enabled = Not locked
        If AppState.ActiveFan.Vorgabe.BAUFORM = "1" Then
            Me.txt_Bauform.Enabled = Not locked
        Else
            Me.txt_Bauform.Enabled = False
        End If
        If AppState.ActiveFan.Vorgabe.BAUFORM = "2" Then
            Me.txt_Polzahl.Enabled = Not locked
            Me.txt_Frequenz.Enabled = Not locked
        Else
            Me.txt_Polzahl.Enabled = False
            Me.txt_Frequenz.Enabled = False
        End If
        Me.txt_isoklasse.Enabled = Not locked
        Me.txt_schutzart.Enabled = Not locked
        Me.txt_Effzklasse.Enabled = Not locked
        Me.cmb_Schaltung.Enabled = Not locked
        Me.tbl_view_Motor.Enabled = Not locked
        Me.txt_Ztyp.Enabled = Not locked
    End Sub
    ''' <summary>
    ''' Settings.capt needs at least 31 entries (0 to 30), which are read in this fixed order.
    ''' </summary>
    Private Sub LoadCaptions()
        With AppState.Settings

            txt_DahlMot.Text = ""
            lbl_Motorenausfuehrung.Text = .capt(0)
            lbl_fabrikat.Text = .capt(1)
            lbl_Bauform.Text = .capt(2)
            lbl_Polzahl.Text = .capt(3)
            lbl_Frequenz.Text = .capt(4)
            lbl_isoklasse.Text = .capt(5)
            lbl_schutzart.Text = .capt(6)
            lbl_Effzklasse.Text = .capt(7)
            lbl_Pmot.Text = .capt(8)
            lbl_Upm.Text = .capt(9)
            lbl_Baugroesse.Text = .capt(10)
            lbl_Mbr.Text = .capt(11)
            lbl_Remotor.Text = .capt(12)
            lbl_BauMass11.Text = .capt(13)
            lbl_BauMass12.Text = .capt(14)
            lbl_BauMass13.Text = .capt(15)
            lbl_BauMass21.Text = .capt(16)
            lbl_BauMass22.Text = .capt(17)
            lbl_BauMass23.Text = .capt(18)
            lbl_BauMass31.Text = .capt(19)
            lbl_BauMass32.Text = .capt(20)
            txt_VKm.Text = ""
            lbl_BauMass33.Text = .capt(21)
            lbl_Tragf.Text = .capt(22)
            lbl_Gewicht.Text = .capt(23)
            lbl_Kondensator.Text = .capt(24)
            txt_Wellenende.Text = ""
            lbl_Wellenzapfen.Text = .capt(25)
            lbl_Wellendurchm.Text = .capt(26)
            lbl_Wellendurchl.Text = .capt(27)
            txt_H0.Text = ""
            lbl_Passfeder.Text = .capt(28)
            lbl_InternNr.Text = .capt(29)
            ' txt_Ztyp gets caption 30 as its text rather than as a label.
            txt_Ztyp.Text = .capt(30)
        End With
    End Sub
End Class
End Namespace
