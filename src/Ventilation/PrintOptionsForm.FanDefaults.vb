' Fills the print options form's controls from the active fan's stored defaults and the caption
' settings. The radio pair follows the BAUFORM value, and the checkboxes mirror flags on the
' defaults.
Imports MessageBox = System.Windows.Forms.MessageBox
Namespace Ventilation
Partial Friend Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    Private Sub LoadDefaults()
        With AppState.ActiveFan.Vorgabe
            ' Only "KR" and "KR-FV" check FirstRadio; any other BAUFORM, including an empty one,
            ' checks SecondRadio.
            If .BAUFORM = "KR" Or .BAUFORM = "KR-FV" Then
                Me.FirstRadio.Checked = 1
                Me.SecondRadio.Checked = 0
            Else
                Me.FirstRadio.Checked = 0
                Me.SecondRadio.Checked = 1
            End If
            Me.BlocklagerCheck.Checked = .Blocklager
            Me.SecondChoiceBox.Text = .BAUFORM
            Me.AtexCheck.Checked = .ATEX

            'Tab Bedienfeld ////////////
            Me.ThirdChoiceBox.Text = "VR - Vorratsraum"
            NinthChoiceBox.Text = AppState.ActiveFan.Vorgabe.Vol_Index
            Me.TenthChoiceBox.Text = AppState.ActiveFan.Vorgabe.KEINANZAHLABLAEUFE
            Me.FirstChoiceButton.Text = AppState.Settings.capt(13)


            'Extrameter, tdat, Paramerter

            Me.FepaCheck.Checked = .ChkFEPA
            Me.KenndPgleichCheck.Checked = .ChkKenPgleich
            Me.PoptTdat2Check.Checked = .ChkPoptTdat2
            Me.PoptTdat3Check.Checked = .ChkPoptTdat3


            ' This block runs last, so its caption texts replace the BAUFORM, room text and
            ' Vol_Index values set earlier in these three boxes.
            With AppState.Settings
                SecondChoiceBox.Text = .capt(66) 'Bauart
                ThirdChoiceBox.Text = .capt(68)  '101
                NinthChoiceBox.Text = .capt(70)  '102 Zone
            End With


        End With

    End Sub


End Class
End Namespace
