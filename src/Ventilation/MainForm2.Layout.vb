' Another program's code that came with MainForm2.vb: a unit-of-quantity layout read from that
' program's key lists (zf_getCadAufruf, ListAlleZBs, schlüsselZBListe, getCadWert, glb_z*) and
' its input flag activeKONTROLLvar. None of these exists in this program, so the file stays out of
' the build (README, "What stays out of the build").
Namespace Ventilation
Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.Button
    Friend WithEvents OptionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Combo3 As System.Windows.Forms.ComboBox

    Private Sub LoadLayout(ByVal index As String)

        Dim caX, caY, caZ As Integer

        zf_getCadAufruf(ListAlleZBs(caX, caY, caZ), 0, split(index, "."), schlüsselZBListe())
        ' When caX comes back as glb_zUndef, both unit flags are read from the unindexed list;
        ' otherwise they come from the entry at caX, caY, caZ.
        If caX = glb_zUndef Then
            EnableCheck.Checked = getCadWert(schlüsselZBListe(), "EIMengeneinheit")
            OptionCheck.Checked = getCadWert(schlüsselZBListe(), "EILVmengeneinheit")
        Else
            If getCadWert(schlüsselZBListe(caX, caY, caZ), "EIMengeneinheit") Then EnableCheck.Checked = True Else EnableCheck.Checked = False
            If getCadWert(schlüsselZBListe(caX, caY, caZ), "EILVmengeneinheit") Then OptionCheck.Checked = True Else OptionCheck.Checked = False
        End If
        ' The export flags use a different test from the one above: glb_zBUndef or glb_zX selects
        ' the unindexed list.
        If caX = glb_zBUndef Or caX = glb_zX Then
            RadioButton1.Checked = getCadWert(schlüsselZBListe(), "EIMengeneinheitsexp")
            ' ComboBox1 is shown exactly when RadioButton1 is checked, because both read the same
            ' key.
            ComboBox1.Visible = getCadWert(schlüsselZBListe(), "EIMengeneinheitsexp")
            RadioButton2.Checked = getCadWert(schlüsselZBListe(), "EILVMengeneinheitsexp")
        Else
            RadioButton1.Checked = getCadWert(schlüsselZBListe(caX, caY, caZ), "EIMengeneinheitsexp")
            ComboBox1.Visible = getCadWert(schlüsselZBListe(caX, caY, caZ), "EIMengeneinheitsexp")
            If getCadWert(schlüsselZBListe(caX, caY, caZ), "EILVMengeneinheitsexp") Then RadioButton2.Checked = True Else RadioButton2.Checked = False
        End If
        ' Always read from the unindexed list, whatever caX holds.
        Combo3.Enabled = getCadWert(schlüsselZBListe(), "EILVMengeneinheitsexp")

    End Sub

    ''' <summary>
    ''' Both key events set the flag, so typing counts even if only one of them fires.
    ''' </summary>
    Private Sub OnComboKeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Combo3.KeyDown
        activeKONTROLLvar = True
    End Sub

    Private Sub OnComboKeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Combo3.KeyPress
        activeKONTROLLvar = True
    End Sub

End Class
End Namespace
