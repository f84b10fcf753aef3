Namespace TELSANIX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEingabe
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents LblBaureihe As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents M_Baureihen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents RBtnBP1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP5 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBP6 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents ChkBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents OBox15 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox13 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox14 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents OBox11 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox12 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Cmd2 As System.Windows.Forms.Button
    Friend WithEvents PanelBPs As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents CBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TBox17 As System.Windows.Forms.TextBox
    Friend WithEvents CBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TBox16 As System.Windows.Forms.TextBox
    Friend WithEvents ChkBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TBox15 As System.Windows.Forms.TextBox
    Friend WithEvents ChkBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ChkBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TBox14 As System.Windows.Forms.TextBox
    Friend WithEvents ChkBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ChkBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents LblErg4 As System.Windows.Forms.Label
    Friend WithEvents LblErg3 As System.Windows.Forms.Label
    Friend WithEvents LblErg2 As System.Windows.Forms.Label
    Friend WithEvents LblErg1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TBox12 As System.Windows.Forms.TextBox
    Friend WithEvents OBox10 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox8 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox9 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents OBox4 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox5 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents OBox3 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox2 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox1 As System.Windows.Forms.RadioButton
    Friend WithEvents TBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents OBox6 As System.Windows.Forms.RadioButton
    Friend WithEvents OBox7 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelBP As System.Windows.Forms.Panel
    Friend WithEvents CmdBP3 As System.Windows.Forms.Button
    Friend WithEvents CmdBP4 As System.Windows.Forms.Button
    Friend WithEvents CmdBP2 As System.Windows.Forms.Button
    Friend WithEvents CmdBP5 As System.Windows.Forms.Button
    Friend WithEvents CmdBP0 As System.Windows.Forms.Button
    Friend WithEvents CmdBP1 As System.Windows.Forms.Button
    Friend WithEvents CmdBPDel As System.Windows.Forms.Button
    Friend WithEvents CmdBP As System.Windows.Forms.Button
    Friend WithEvents ComBoxBauform As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CmdCalc As System.Windows.Forms.Button
    Friend WithEvents Cmd1 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TBox13 As System.Windows.Forms.TextBox

    Private _selectedIndex As Integer
    Private _lastIndex As Integer
    Private _currentIndex As Integer
    Private _bpDefaults As RVent2.obj_BPVorgabe()
    Friend _gasList As RVent2.obj_Gasliste()
    Private _flagState1 As Boolean
    Private _flagState2 As Boolean
    Private _flagState3 As Boolean
End Class
End Namespace
