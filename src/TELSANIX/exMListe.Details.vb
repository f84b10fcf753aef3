' Moved from exMListe.AttributeBoxes.vb: the captions of a motor-detail panel that the motor list doesn't
' have (30 labels and 4 boxes: the attributes, power, speed, frame size, brake, dimensions, load,
' weight, capacitor, shaft end, key, internal number); never called. It stays out of the build.
Imports Ventilation

Namespace TELSANIX
Partial Public Class exMListe
    Inherits System.Windows.Forms.UserControl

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
