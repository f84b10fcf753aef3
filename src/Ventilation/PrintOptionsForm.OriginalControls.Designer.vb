Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtBP5 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtBP4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtBP3 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtBP2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtBP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Lbl1_00 As System.Windows.Forms.Label
    Friend WithEvents Txt1_00 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl3_00 As System.Windows.Forms.Label
    Friend WithEvents Lbl2_00 As System.Windows.Forms.Label
    Friend WithEvents Txt2_00 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ChkLogo As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPoptCaddat As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPoptPreisdat As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPoptAusdat As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPoptMomdat As System.Windows.Forms.CheckBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ChkKennPSt2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKennDif As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKennpv1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ChkPdf As System.Windows.Forms.CheckBox
    Friend WithEvents DocPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ChkKennEtatotLR As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKennnM As System.Windows.Forms.CheckBox
    Friend WithEvents ChkKennDrallPw As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
End Namespace
