' Holders of the operating-point input (FrmEingabe), the gas mixture and the diffusor dialog.
Imports RVent2

Namespace Ventilation

''' <summary>Control.Text get.</summary>
Friend NotInheritable Class ControlTextReader
    Friend Shared Function Invoke(ByVal control As Control) As String
        Return control.Text
    End Function
    Friend Shared Function GetText(ByVal control As Control) As String
        Return Invoke(control)
    End Function
End Class

''' <summary>Control getter: the static pressure option (OBox5) of the input form.</summary>
Friend NotInheritable Class AmberVault
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox5
    End Function
End Class

''' <summary>Control getter: the caption of kappa (Label3) of the input form.</summary>
Friend NotInheritable Class BasaltTide
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label3
    End Function
End Class

''' <summary>Control getter: the design list (ComBoxBauform) of the input form.</summary>
Friend NotInheritable Class BauformAccessor
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.ComBoxBauform
    End Function
End Class

''' <summary>Control getter: the first regulation option (OBox13) of the input form.</summary>
Friend NotInheritable Class OBox13Accessor
    Friend Shared Function GetButton(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox13
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return GetButton(form)
    End Function
End Class

''' <summary>Control getter: the percent sign of the suction-side share (Label13) of the input form.</summary>
Friend NotInheritable Class CedarRelay
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label13
    End Function
End Class

''' <summary>RadioButton.Checked get.</summary>
Friend NotInheritable Class CheckReader
    Friend Shared Function Invoke(ByVal button As RadioButton) As Boolean
        Return button.Checked
    End Function
End Class

''' <summary>RadioButton.Checked get.</summary>
Friend NotInheritable Class CheckedReader
    Friend Shared Function Invoke(ByVal button As RadioButton) As Boolean
        Return button.Checked
    End Function
End Class

''' <summary>Control.Tag get (the input form keeps each field's kind there).</summary>
Friend NotInheritable Class ControlAccessor
    Friend Shared Function Invoke(ByVal control As Control) As Object
        Return control.Tag
    End Function
    Friend Shared Function InvokeOn(ByVal control As Control) As Object
        Return Invoke(control)
    End Function
End Class

''' <summary>Control getter: the diffusor check box (ChkBox6) of the input form.</summary>
Friend NotInheritable Class ChkBox6Accessor
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox6
    End Function
End Class

''' <summary>Control getter: the dew point (TBox5) of the input form.</summary>
Friend NotInheritable Class ControlHolder667
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox5
    End Function
End Class

''' <summary>Control getter: the volume flow (TBox6) of the input form.</summary>
Friend NotInheritable Class ControlHolder8A5
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox6
    End Function
End Class

''' <summary>Control getter: the altitude given (ChkBox4) of the input form.</summary>
Friend NotInheritable Class ControlHolder921
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox4
    End Function
End Class

''' <summary>Control.Text get.</summary>
Friend NotInheritable Class ControlHost
    Friend Shared Function Invoke(ByVal control As Control) As String
        Return control.Text
    End Function
    Friend Shared Function Execute(ByVal control As Control) As String
        Return Invoke(control)
    End Function
    Friend Shared Function GetText(ByVal control As Control) As String
        Return Invoke(control)
    End Function
    Friend Shared Function InvokeOn(ByVal control As Control) As String
        Return Invoke(control)
    End Function
    Friend Shared Function Run(ByVal control As Control) As String
        Return Invoke(control)
    End Function
End Class

''' <summary>Control getter: the caption of the loss coefficient (Label19) of the input form.</summary>
Friend NotInheritable Class ControlProxyI
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label19
    End Function
End Class

''' <summary>Control getter: the caption of the power unit (Label20) of the input form.</summary>
Friend NotInheritable Class ControlProxyJ
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label20
    End Function
End Class

''' <summary>Control getter: the caption of the air state (Label21) of the input form.</summary>
Friend NotInheritable Class ControlProxyK
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label21
    End Function
End Class

''' <summary>Control getter: the caption of the dust remark (Label16) of the input form.</summary>
Friend NotInheritable Class ControlProxyL
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label16
    End Function
End Class

''' <summary>Control getter: the OK button (Cmd2) of the input form.</summary>
Friend NotInheritable Class ControlProxyM
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Button
        Return form.Cmd2
    End Function
End Class

''' <summary>Control getter: the design point 1 (RBtnBP1) of the input form.</summary>
Friend NotInheritable Class Dogwood
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.RBtnBP1
    End Function
End Class

''' <summary>Control getter: the dew point (TBox5) of the input form.</summary>
Friend NotInheritable Class FieldHolder01
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox5
    End Function
End Class

''' <summary>Control getter: the pressure unit list (CBox3) of the input form.</summary>
Friend NotInheritable Class FieldHolder02
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox3
    End Function
End Class

''' <summary>Control getter: the density unit list (CBox8) of the input form.</summary>
Friend NotInheritable Class FieldHolder03
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox8
    End Function
End Class

''' <summary>Control getter: the temperature unit list (CBox9) of the input form.</summary>
Friend NotInheritable Class FieldHolder04
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox9
    End Function
End Class

''' <summary>Control getter: the absolute pressure unit list (CBox10) of the input form.</summary>
Friend NotInheritable Class FieldHolder05
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox10
    End Function
End Class

''' <summary>Control getter: the duct inlet option (OBox7) of the input form.</summary>
Friend NotInheritable Class FieldHolder0590
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox7
    End Function
End Class

''' <summary>Control getter: the percent sign of the suction-side share (Label13) of the input form.</summary>
Friend NotInheritable Class FieldHolder06
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label13
    End Function
End Class

''' <summary>Control getter: the dew point (TBox5) of the input form.</summary>
Friend NotInheritable Class FieldHolder0667
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox5
    End Function
End Class

''' <summary>Control getter: the dust kind list (CBox4) of the input form.</summary>
Friend NotInheritable Class FieldHolder0676
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox4
    End Function
End Class

''' <summary>Control getter: the percent sign of the suction-side share (Label13) of the input form.</summary>
Friend NotInheritable Class FieldHolder0691
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label13
    End Function
End Class

''' <summary>Control getter: the duct inlet option (OBox7) of the input form.</summary>
Friend NotInheritable Class FieldHolder07
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox7
    End Function
End Class

''' <summary>Control getter: the dust in the pressure check box (ChkBox8) of the input form.</summary>
Friend NotInheritable Class FieldHolder08
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox8
    End Function
End Class

''' <summary>Control getter: the dust kind list (CBox4) of the input form.</summary>
Friend NotInheritable Class FieldHolder09
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox4
    End Function
End Class

''' <summary>Control getter: the dust in the pressure check box (ChkBox8) of the input form.</summary>
Friend NotInheritable Class FieldHolder0919
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox8
    End Function
End Class

''' <summary>Control getter: the altitude given (ChkBox4) of the input form.</summary>
Friend NotInheritable Class FieldHolder0921
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox4
    End Function
End Class

''' <summary>Control getter: the altitude given (ChkBox4) of the input form.</summary>
Friend NotInheritable Class FieldHolder10
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox4
    End Function
End Class

''' <summary>Control getter: the volume flow (TBox6) of the input form.</summary>
Friend NotInheritable Class FieldHolder11
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox6
    End Function
End Class

''' <summary>Control getter: the suction-side share 100 option (OBox9) of the input form.</summary>
Friend NotInheritable Class FlintAnchor
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox9
    End Function
End Class

''' <summary>Single to text.</summary>
Friend NotInheritable Class FloatFormatter
    Friend Shared Function Apply(ByVal value As Single) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
    Friend Shared Function Run(ByVal value As Single) As String
        Return Apply(value)
    End Function
    Friend Shared Function Convert(ByVal value As Single) As String
        Return Apply(value)
    End Function
    Friend Shared Function Invoke(ByVal value As Single) As String
        Return Apply(value)
    End Function
    Friend Shared Function Execute(ByVal value As Single) As String
        Return Apply(value)
    End Function
End Class

''' <summary>Control getter: the free inlet option (OBox6) of the input form.</summary>
Friend NotInheritable Class GaleRelay
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox6
    End Function
End Class

''' <summary>Control getter: the pressure addition (TBox9) of the input form.</summary>
Friend NotInheritable Class HandleSlot005
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox9
    End Function
End Class

''' <summary>Control getter: the design point 3 (RBtnBP3) of the input form.</summary>
Friend NotInheritable Class HandleSlot035
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.RBtnBP3
    End Function
End Class

''' <summary>Image.RotateFlip.</summary>
Friend NotInheritable Class HandleSlot070
    Friend Shared Sub RotateFlip(ByVal image As Image, ByVal type As RotateFlipType)
        image.RotateFlip(type)
    End Sub
End Class

''' <summary>Control getter: the caption of the volume flow (Label4) of the input form.</summary>
Friend NotInheritable Class HandleSlot124
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label4
    End Function
End Class

''' <summary>Control.DrawToBitmap.</summary>
Friend NotInheritable Class ImageDrawer
    Friend Shared Sub Draw(ByVal control As Control, ByVal bitmap As Bitmap, ByVal bounds As Rectangle)
        control.DrawToBitmap(bitmap, bounds)
    End Sub
End Class

''' <summary>FrmEingabe.chkbox5Check (the closed-cycle check box changed).</summary>
Friend NotInheritable Class InstanceHolder0122
    Friend Shared Sub Apply(ByVal form As TELSANIX.FrmEingabe, ByVal check As Boolean)
        form.chkbox5Check(check)
    End Sub
End Class

''' <summary>Control getter: the gas constant (TBox1) of the input form.</summary>
Friend NotInheritable Class InstanceHolder014
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox1
    End Function
End Class

''' <summary>KeyPressEventArgs.KeyChar as its character code.</summary>
Friend NotInheritable Class InstanceHolder022
    Friend Shared Function Invoke(ByVal e As KeyPressEventArgs) As Integer
        Return AscW(e.KeyChar)
    End Function
    Friend Shared Function Execute(ByVal e As KeyPressEventArgs) As Integer
        Return Invoke(e)
    End Function
End Class

''' <summary>KeyPressEventArgs.Handled set.</summary>
Friend NotInheritable Class InstanceHolder023
    Friend Shared Sub Invoke(ByVal e As KeyPressEventArgs, ByVal value As Boolean)
        e.Handled = value
    End Sub
    Friend Shared Sub Execute(ByVal e As KeyPressEventArgs, ByVal value As Boolean)
        Invoke(e, value)
    End Sub
End Class

''' <summary>Control getter: the humidity as dew point option (OBox3) of the input form.</summary>
Friend NotInheritable Class InstanceHolder0552
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox3
    End Function
End Class

''' <summary>Control getter: the third regulation option (OBox15) of the input form.</summary>
Friend NotInheritable Class InstanceHolder059
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox15
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return GetControl(form)
    End Function
End Class

''' <summary>ComboBox.ObjectCollection.Clear.</summary>
Friend NotInheritable Class InstanceHolder0832
    Friend Shared Sub Invoke(ByVal items As ComboBox.ObjectCollection)
        items.Clear()
    End Sub
End Class

''' <summary>Control getter: the caption of the pressure addition (Label18) of the input form.</summary>
Friend NotInheritable Class InstanceHolder109
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label18
    End Function
End Class

''' <summary>ComboBox.SelectedIndex set.</summary>
Friend NotInheritable Class InstanceHolder1142
    Friend Shared Sub Invoke(ByVal box As ComboBox, ByVal index As Integer)
        box.SelectedIndex = index
    End Sub
    Friend Shared Sub Apply(ByVal box As ComboBox, ByVal index As Integer)
        Invoke(box, index)
    End Sub
End Class

''' <summary>Control getter: the 50 Hz option (OBox11) of the input form.</summary>
Friend NotInheritable Class InstanceHolder1183
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox11
    End Function
End Class

''' <summary>Control getter: the suction-side share (TBox12) of the input form.</summary>
Friend NotInheritable Class InstanceHolder1262
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox12
    End Function
End Class

''' <summary>Control getter: the pressure (TBox7) of the input form.</summary>
Friend NotInheritable Class InstanceHolder1272
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox7
    End Function
End Class

''' <summary>Control getter: the design point 6 (RBtnBP6) of the input form.</summary>
Friend NotInheritable Class InstanceHolder1482
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.RBtnBP6
    End Function
End Class

''' <summary>ComboBox.ObjectCollection.Count.</summary>
Friend NotInheritable Class InstanceHolder262
    Friend Shared Function Invoke(ByVal items As ComboBox.ObjectCollection) As Integer
        Return items.Count
    End Function
End Class

''' <summary>Control getter: the gas mixture button (Button2) of the input form.</summary>
Friend NotInheritable Class InstanceHolder372
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Button
        Return form.Button2
    End Function
End Class

''' <summary>Text to Double (CDbl).</summary>
Friend NotInheritable Class InstanceHolder452
    Friend Shared Function Run(ByVal text As String) As Double
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(text)
    End Function
    Friend Shared Function Apply(ByVal text As String) As Double
        Return Run(text)
    End Function
    Friend Shared Function Execute(ByVal text As String) As Double
        Return Run(text)
    End Function
    Friend Shared Function Invoke(ByVal text As String) As Double
        Return Run(text)
    End Function
    Friend Shared Function ToDouble(ByVal text As String) As Double
        Return Run(text)
    End Function
End Class

''' <summary>Control.Text set.</summary>
Friend NotInheritable Class InstanceHolder50
    Friend Shared Sub Invoke(ByVal control As Control, ByVal text As String)
        control.Text = text
    End Sub
    Friend Shared Sub SetText(ByVal control As Control, ByVal text As String)
        Invoke(control, text)
    End Sub
End Class

''' <summary>Control getter: the density given (ChkBox1) of the input form.</summary>
Friend NotInheritable Class IrisMarker
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox1
    End Function
End Class

''' <summary>Control getter: the humidity as relative humidity option (OBox2) of the input form.</summary>
Friend NotInheritable Class JasperSignal
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox2
    End Function
End Class

''' <summary>Control getter: the loss coefficient (TBox10) of the input form.</summary>
Friend NotInheritable Class JasperToken
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox10
    End Function
End Class

''' <summary>Control getter: the power unit list (CBox13) of the input form.</summary>
Friend NotInheritable Class Juniper2
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox13
    End Function
End Class

''' <summary>Control getter: the caption of the design list (Label10) of the input form.</summary>
Friend NotInheritable Class KelpAnchor
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label10
    End Function
End Class

''' <summary>FrmEingabe.Set_T_Input_Handler (wires the input handlers by Tag).</summary>
Friend NotInheritable Class NectarBeacon
    Friend Shared Sub Process(ByVal form As TELSANIX.FrmEingabe)
        form.Set_T_Input_Handler()
    End Sub
End Class

''' <summary>Object to text.</summary>
Friend NotInheritable Class ObjectFormatter
    Friend Shared Function Run(ByVal value As Object) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
End Class

''' <summary>Control getter: the dew point (TBox5) of the input form.</summary>
Friend NotInheritable Class OptionBoxHolder
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox5
    End Function
End Class

''' <summary>Control getter: the design point 2 (RBtnBP2) of the input form.</summary>
Friend NotInheritable Class PointRadio2Accessor
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.RBtnBP2
    End Function
End Class

''' <summary>Control getter: the vertical caption picture (PictureBox1) of the input form.</summary>
Friend NotInheritable Class PictureAccessor
    Friend Shared Function GetPicture(ByVal form As TELSANIX.FrmEingabe) As PictureBox
        Return form.PictureBox1
    End Function
End Class

''' <summary>Control getter: the temperature (TBox14) of the input form.</summary>
Friend NotInheritable Class Pike
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox14
    End Function
End Class

''' <summary>Rectangle.Width set.</summary>
Friend NotInheritable Class RectangleWidthSetter
    Friend Shared Sub SetWidth(ByRef bounds As Rectangle, ByVal width As Integer)
        bounds.Width = width
    End Sub
End Class

''' <summary>CheckBox.CheckState set.</summary>
Friend NotInheritable Class Rosemary
    Friend Shared Sub Invoke(ByVal box As CheckBox, ByVal state As CheckState)
        box.CheckState = state
    End Sub
End Class

''' <summary>Control getter: the 60 Hz option (OBox12) of the input form.</summary>
Friend NotInheritable Class SelfHolder041
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox12
    End Function
End Class

''' <summary>Control getter: the dust (TBox17) of the input form.</summary>
Friend NotInheritable Class SelfHolder050
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox17
    End Function
End Class

''' <summary>Control getter: the caption of the medium (Label1) of the input form.</summary>
Friend NotInheritable Class SelfHolder062
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label1
    End Function
End Class

''' <summary>TextBoxBase.SelectAll.</summary>
Friend NotInheritable Class SelfHolder080
    Friend Shared Sub Invoke(ByVal box As TextBox)
        box.SelectAll()
    End Sub
    Friend Shared Sub Execute(ByVal box As TextBox)
        Invoke(box)
    End Sub
End Class

''' <summary>Control getter: the closed cycle check box (ChkBox5) of the input form.</summary>
Friend NotInheritable Class SelfHolder126
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox5
    End Function
End Class

''' <summary>Control getter: the caption of the series (LblBaureihe) of the input form.</summary>
Friend NotInheritable Class SelfHolder128
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.LblBaureihe
    End Function
End Class

''' <summary>Control getter: the second regulation option (OBox14) of the input form.</summary>
Friend NotInheritable Class SelfHolder139
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox14
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return GetControl(form)
    End Function
End Class

''' <summary>Rectangle.Height set.</summary>
Friend NotInheritable Class Sentinel0052
    Friend Shared Sub Apply(ByRef bounds As Rectangle, ByVal height As Integer)
        bounds.Height = height
    End Sub
End Class

''' <summary>ComboBox.SelectedIndex get.</summary>
Friend NotInheritable Class Sentinel023
    Friend Shared Function Invoke(ByVal box As ComboBox) As Integer
        Return box.SelectedIndex
    End Function
    Friend Shared Function Apply(ByVal box As ComboBox) As Integer
        Return Invoke(box)
    End Function
End Class

''' <summary>Control getter: the caption of the units (Label22) of the input form.</summary>
Friend NotInheritable Class Sentinel026
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label22
    End Function
End Class

''' <summary>ComboBox.Items.</summary>
Friend NotInheritable Class Sentinel0372
    Friend Shared Function Invoke(ByVal box As ComboBox) As ComboBox.ObjectCollection
        Return box.Items
    End Function
    Friend Shared Function GetItems(ByVal box As ComboBox) As ComboBox.ObjectCollection
        Return Invoke(box)
    End Function
End Class

''' <summary>Control getter: the dust check box (ChkBox7) of the input form.</summary>
Friend NotInheritable Class Sentinel0373
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox7
    End Function
End Class

''' <summary>Control getter: the caption of the dust (Label14) of the input form.</summary>
Friend NotInheritable Class Sentinel0434
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label14
    End Function
End Class

''' <summary>Control getter: the caption of the gas constant (Label2) of the input form.</summary>
Friend NotInheritable Class Sentinel0514
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label2
    End Function
End Class

''' <summary>Control getter: the altitude unit list (CBox11) of the input form.</summary>
Friend NotInheritable Class Sentinel0522
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox11
    End Function
End Class

''' <summary>Control getter: the humidity unit list (CBox12) of the input form.</summary>
Friend NotInheritable Class Sentinel0702
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox12
    End Function
End Class

''' <summary>Control getter: the total pressure option (OBox4) of the input form.</summary>
Friend NotInheritable Class Sentinel0724
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox4
    End Function
End Class

''' <summary>Control getter: the unit of the pressure loss (Label17) of the input form.</summary>
Friend NotInheritable Class Sentinel0733
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label17
    End Function
End Class

''' <summary>Control getter: the entered suction-side share option (OBox10) of the input form.</summary>
Friend NotInheritable Class Sentinel0772
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox10
    End Function
End Class

''' <summary>Control getter: the design point 5 (RBtnBP5) of the input form.</summary>
Friend NotInheritable Class Sentinel0912
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.RBtnBP5
    End Function
End Class

''' <summary>RadioButton.Checked set.</summary>
Friend NotInheritable Class Sentinel0953
    Friend Shared Sub Invoke(ByVal button As RadioButton, ByVal value As Boolean)
        button.Checked = value
    End Sub
    Friend Shared Sub SetChecked(ByVal button As RadioButton, ByVal value As Boolean)
        Invoke(button, value)
    End Sub
End Class

''' <summary>Control getter: the pressure loss (TBox8) of the input form.</summary>
Friend NotInheritable Class Sentinel0963
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox8
    End Function
End Class

''' <summary>ComboBox.ObjectCollection item get.</summary>
Friend NotInheritable Class Sentinel1294
    Friend Shared Function Invoke(ByVal items As ComboBox.ObjectCollection, ByVal index As Integer) As Object
        Return items(index)
    End Function
End Class

''' <summary>Control.Focus.</summary>
Friend NotInheritable Class Sentinel1364
    Friend Shared Function Invoke(ByVal control As Control) As Boolean
        Return control.Focus()
    End Function
End Class

''' <summary>Control getter: the relative humidity (TBox4) of the input form.</summary>
Friend NotInheritable Class Sentinel1482
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox4
    End Function
End Class

''' <summary>Control getter: the volume flow unit list (CBox2) of the input form.</summary>
Friend NotInheritable Class SentinelHolder004
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox2
    End Function
End Class

''' <summary>CheckBox.Checked get.</summary>
Friend NotInheritable Class SentinelHolder030
    Friend Shared Function Invoke(ByVal box As CheckBox) As Boolean
        Return box.Checked
    End Function
    Friend Shared Function Apply(ByVal box As CheckBox) As Boolean
        Return Invoke(box)
    End Function
    Friend Shared Function IsChecked(ByVal box As CheckBox) As Boolean
        Return Invoke(box)
    End Function
End Class

''' <summary>Control getter: the caption drawn upright into the picture (Label23) of the input form.</summary>
Friend NotInheritable Class SentinelHolder044
    Friend Shared Function GetView(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label23
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return GetView(form)
    End Function
End Class

''' <summary>Control getter: the cancel button (Cmd1) of the input form.</summary>
Friend NotInheritable Class SentinelHolder046
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Button
        Return form.Cmd1
    End Function
End Class

''' <summary>Control getter: the caption of the pressure loss (Label8) of the input form.</summary>
Friend NotInheritable Class SentinelHolder048
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label8
    End Function
End Class

''' <summary>Control getter: the percent sign of the relative humidity (Label6) of the input form.</summary>
Friend NotInheritable Class SentinelHolder104
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label6
    End Function
End Class

''' <summary>Control getter: the dust remark (TBox13) of the input form.</summary>
Friend NotInheritable Class SentinelHolder107
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox13
    End Function
End Class

''' <summary>Control getter: the caption of the pressure (Label7) of the input form.</summary>
Friend NotInheritable Class SentinelHolder118
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label7
    End Function
End Class

''' <summary>Control getter: the kappa (TBox2) of the input form.</summary>
Friend NotInheritable Class SentinelHolder148
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox2
    End Function
End Class

''' <summary>Control getter: the absolute humidity (TBox3) of the input form.</summary>
Friend NotInheritable Class SingletonHolder012
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox3
    End Function
End Class

''' <summary>Control getter: the altitude (TBox16) of the input form.</summary>
Friend NotInheritable Class SingletonHolder0172
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox16
    End Function
End Class

''' <summary>Control getter: the absolute pressure given (ChkBox3) of the input form.</summary>
Friend NotInheritable Class SingletonHolder0192
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox3
    End Function
End Class

''' <summary>Control getter: the humidity as absolute humidity option (OBox1) of the input form.</summary>
Friend NotInheritable Class SingletonHolder022
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox1
    End Function
End Class

''' <summary>Control getter: the series (Label24) of the input form.</summary>
Friend NotInheritable Class SingletonHolder0352
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label24
    End Function
End Class

''' <summary>Control getter: the density (TBox11) of the input form.</summary>
Friend NotInheritable Class SingletonHolder048
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox11
    End Function
End Class

''' <summary>TextBoxBase.SelectionStart set.</summary>
Friend NotInheritable Class SingletonHolder057
    Friend Shared Sub Invoke(ByVal box As TextBox, ByVal start As Integer)
        box.SelectionStart = start
    End Sub
End Class

''' <summary>Control getter: the suction-side share 0 option (OBox8) of the input form.</summary>
Friend NotInheritable Class SingletonHolder0592
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.OBox8
    End Function
End Class

''' <summary>Control getter: the unit of the dew point (Label5) of the input form.</summary>
Friend NotInheritable Class SingletonHolder063
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label5
    End Function
End Class

''' <summary>Control getter: the temperature given (ChkBox2) of the input form.</summary>
Friend NotInheritable Class SingletonHolder079
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As CheckBox
        Return form.ChkBox2
    End Function
End Class

''' <summary>Control getter: the caption of the regulation (Label15) of the input form.</summary>
Friend NotInheritable Class SingletonHolder0892
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Label
        Return form.Label15
    End Function
End Class

''' <summary>Control getter: the medium list (CBox1) of the input form.</summary>
Friend NotInheritable Class SingletonHolder1122
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As ComboBox
        Return form.CBox1
    End Function
End Class

''' <summary>Strings.Len.</summary>
Friend NotInheritable Class SingletonHolder1232
    Friend Shared Function Run(ByVal text As String) As Integer
        Return Strings.Len(text)
    End Function
    Friend Shared Function Invoke(ByVal text As String) As Integer
        Return Run(text)
    End Function
    Friend Shared Function Apply(ByVal text As String) As Integer
        Return Run(text)
    End Function
    Friend Shared Function Execute(ByVal text As String) As Integer
        Return Run(text)
    End Function
    Friend Shared Function InvokeStatic(ByVal text As String) As Integer
        Return Run(text)
    End Function
End Class

''' <summary>Temperature from or to the chosen unit (RVent2.Ausgabe.ConvertUnit).</summary>
Friend NotInheritable Class SingletonHolder1272
    Friend Shared Function Invoke(ByVal service As Ausgabe, ByVal value As Single, ByVal factor As Single, ByVal toUnit As Boolean) As Single
        Return service.ConvertUnit(value, factor, toUnit)
    End Function
End Class

''' <summary>TextBoxBase.SelectionLength set.</summary>
Friend NotInheritable Class SingletonHolder1342
    Friend Shared Sub Invoke(ByVal box As TextBox, ByVal length As Integer)
        box.SelectionLength = length
    End Sub
End Class

''' <summary>Control getter: the calculate button (CmdCalc) of the input form.</summary>
Friend NotInheritable Class ToggleAccessor
    Friend Shared Function GetToggle(ByVal form As TELSANIX.FrmEingabe) As Button
        Return form.CmdCalc
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As Button
        Return GetToggle(form)
    End Function
End Class

''' <summary>
''' The design list and the design options of the series in slot 0 of the points
''' (RVent2.Ausgabe.VariantenAuflisten and OptionenAuflisten).
''' </summary>
Friend NotInheritable Class VariantenFn
    Friend Shared Sub ListeAnzeigen(ByVal service As Ausgabe, ByRef list() As String, ByVal points() As obj_BPVorgabe, ByVal fans As obj_VentListe, ByVal admin As Boolean, ByVal unreleasedRight As Boolean, ByVal catalog As DataTable, ByVal server As Boolean, ByVal paths As obj_Daten)
        service.VariantenAuflisten(list, points, admin, unreleasedRight, catalog)
    End Sub
    Friend Shared Sub OptionenAnzeigen(ByVal service As Ausgabe, ByRef options() As Integer, ByVal points() As obj_BPVorgabe, ByVal fans As obj_VentListe, ByVal admin As Boolean, ByVal unreleasedRight As Boolean, ByVal catalog As DataTable, ByVal server As Boolean, ByVal paths As obj_Daten)
        service.OptionenAuflisten(options, points, admin, unreleasedRight, catalog)
    End Sub
End Class

''' <summary>Control.Text set (captions of check boxes, options and buttons).</summary>
Friend NotInheritable Class Velvet
    Friend Shared Sub SetContent(ByVal control As Control, ByVal text As String)
        control.Text = text
    End Sub
End Class

''' <summary>Control getter: the absolute pressure (TBox15) of the input form.</summary>
Friend NotInheritable Class Verbena
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As TextBox
        Return form.TBox15
    End Function
End Class

''' <summary>Math.Pow.</summary>
Friend NotInheritable Class Wisp
    Friend Shared Function Run(ByVal x As Double, ByVal y As Double) As Double
        Return Math.Pow(x, y)
    End Function
End Class

''' <summary>Control getter: the design point 4 (RBtnBP4) of the input form.</summary>
Friend NotInheritable Class Zigzag
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmEingabe) As RadioButton
        Return form.RBtnBP4
    End Function
End Class

End Namespace
