' Holders of the output dialog (PrintOptionsForm): small classes, each forwarding one call to a
' .NET or Visual Basic member, to a control of the dialog, or to an RVent member (see DESIGN.md).
' Getters return the dialog's declared controls; the names that other areas' holders lacked are
' added to them as Partial classes at the end.
Namespace Ventilation

''' <summary>Control getter: SecondTabPage of the output dialog.</summary>
Friend NotInheritable Class Beacon2
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As TabPage
        Return form.SecondTabPage
    End Function
End Class

''' <summary>The sheet renderer on a picture (PrintFunctions.DrawVentilatorSheet).</summary>
Friend NotInheritable Class Briar
    Friend Shared Sub Apply(ByVal service As RVent2.Ausgabe, ByVal fan As RVent2.obj_Ventilator, ByVal preise As RVent2.Obj_Preisliste, ByVal g As Graphics, ByVal optionen As RVent2.obj_DruckOptionen, ByVal woerterbuch(,) As String, ByVal intern As Boolean, ByVal pfade As RVent2.obj_Daten, ByVal breite As Single, ByVal hoehe As Single, ByVal x0 As Single, ByVal y0 As Single, ByVal blattBreite As Single, ByVal blattHoehe As Single, ByVal stand As Object)
        DrawVentilatorSheet(service, fan, preise, g, optionen, woerterbuch, intern, pfade, breite, hoehe, x0, y0, blattBreite, blattHoehe, stand)
    End Sub
End Class

''' <summary>Control getter: MotorButton of the output dialog.</summary>
Friend NotInheritable Class Cinder
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Button
        Return form.MotorButton
    End Function
End Class

''' <summary>Control.Location get.</summary>
Friend NotInheritable Class ClientOriginProvider
    Friend Shared Function Invoke(ByVal control As Control) As Point
        Return control.Location
    End Function
End Class

''' <summary>Control getter: FourthTabPage of the output dialog.</summary>
Friend NotInheritable Class Clover
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As TabPage
        Return form.FourthTabPage
    End Function
End Class

''' <summary>Control getter: FourthButton of the output dialog.</summary>
Friend NotInheritable Class Cobalt
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Button
        Return form.FourthButton
    End Function
End Class

''' <summary>The back color of the value cells (SystemColors.Window).</summary>
Friend NotInheritable Class ColorProvider
    Friend Shared Function Invoke() As Color
        Return SystemColors.Window
    End Function
End Class

''' <summary>Control getter: BP0Check of the output dialog.</summary>
Friend NotInheritable Class ControlFlags
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.BP0Check
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

''' <summary>Control getter: KennPStCheck of the output dialog.</summary>
Friend NotInheritable Class ControlProxy01
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennPStCheck
    End Function
End Class

''' <summary>Control getter: KennPd1Check of the output dialog.</summary>
Friend NotInheritable Class ControlProxy02
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennPd1Check
    End Function
End Class

''' <summary>Control getter: KennEtatotCheck of the output dialog.</summary>
Friend NotInheritable Class ControlProxy03
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennEtatotCheck
    End Function
End Class

''' <summary>Control getter: KennBpCheck of the output dialog.</summary>
Friend NotInheritable Class ControlProxy04
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennBpCheck
    End Function
End Class

''' <summary>Control getter: KennDrallCheck of the output dialog.</summary>
Friend NotInheritable Class ControlProxy05
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennDrallCheck
    End Function
End Class

''' <summary>Control getter: KennNReiheCheck of the output dialog.</summary>
Friend NotInheritable Class ControlProxy06
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennNReiheCheck
    End Function
End Class

''' <summary>Control getter: KennPv1Check of the output dialog.</summary>
Friend NotInheritable Class ControlProxy07
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennPv1Check
    End Function
End Class

''' <summary>Control getter: KenndPgleichCheck of the output dialog.</summary>
Friend NotInheritable Class ControlProxy08
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KenndPgleichCheck
    End Function
End Class

''' <summary>Control getter: TwentySixthLabel of the output dialog.</summary>
Friend NotInheritable Class ControlProxy09
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TwentySixthLabel
    End Function
End Class

''' <summary>Control getter: FourthLabel of the output dialog.</summary>
Friend NotInheritable Class ControlProxy10
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.FourthLabel
    End Function
End Class

''' <summary>Control getter: EleventhLabel of the output dialog.</summary>
Friend NotInheritable Class ControlProxy11
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.EleventhLabel
    End Function
End Class

''' <summary>Control getter: FourteenthLabel of the output dialog.</summary>
Friend NotInheritable Class ControlProxy12
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.FourteenthLabel
    End Function
End Class

''' <summary>Control getter: ThirtiethLabel of the output dialog.</summary>
Friend NotInheritable Class ControlProxy13
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirtiethLabel
    End Function
End Class

''' <summary>Control getter: ThirtyThirdLabel of the output dialog.</summary>
Friend NotInheritable Class ControlProxy14
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirtyThirdLabel
    End Function
End Class

''' <summary>Control getter: ThirtySixthLabel of the output dialog.</summary>
Friend NotInheritable Class ControlProxy15
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirtySixthLabel
    End Function
End Class

''' <summary>Control getter: ThirtyEighthLabel of the output dialog.</summary>
Friend NotInheritable Class ControlProxy16
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirtyEighthLabel
    End Function
End Class

''' <summary>Control.Text set.</summary>
Friend NotInheritable Class ControlWriter
    Friend Shared Sub Invoke(ByVal control As Control, ByVal text As String)
        control.Text = text
    End Sub
    Friend Shared Sub SetText(ByVal control As Control, ByVal text As String)
        Invoke(control, text)
    End Sub
End Class

''' <summary>RVent2ClsProjekt.ProjektGeaendert: the fan and its print options differ from the stored project.</summary>
Friend NotInheritable Class Dell
    Friend Shared Function Execute(ByVal service As RVent2.RVent2ClsProjekt, ByVal projekt As RVent2.obj_ProjektVentilator, ByVal fan As RVent2.obj_Ventilator, ByVal druck As RVent2.obj_DruckOptionen) As Boolean
        Return service.ProjektGeaendert(projekt, fan, druck)
    End Function
End Class

''' <summary>Control getter: PdfCheck of the output dialog.</summary>
Friend NotInheritable Class DriftTide
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.PdfCheck
    End Function
End Class

''' <summary>Control getter: LogoCheck of the output dialog.</summary>
Friend NotInheritable Class Dusk
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.LogoCheck
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

''' <summary>Application.DoEvents (after a mail was sent or failed).</summary>
Friend NotInheritable Class FallbackHolder02
    Friend Shared Sub Invoke()
        Application.DoEvents()
    End Sub
End Class

''' <summary>MessageBox.Show(text, caption).</summary>
Friend NotInheritable Class FallbackHolder17
    Friend Shared Function Run(ByVal text As String, ByVal caption As String) As DialogResult
        Return MessageBox.Show(text, caption)
    End Function
End Class

''' <summary>Conversion.Val: the number at the start of a text.</summary>
Friend NotInheritable Class FallbackHolder18
    Friend Shared Function Apply(ByVal text As String) As Double
        Return Conversion.Val(text)
    End Function
    Friend Shared Function Execute(ByVal text As String) As Double
        Return Apply(text)
    End Function
End Class

''' <summary>Control getter: ThirtyFirstLabel of the output dialog.</summary>
Friend NotInheritable Class Fell
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirtyFirstLabel
    End Function
End Class

''' <summary>Control getter: FifthLabel of the output dialog.</summary>
Friend NotInheritable Class Ferrule
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.FifthLabel
    End Function
End Class

''' <summary>Control getter: SixteenthLabel of the output dialog.</summary>
Friend NotInheritable Class Fir2
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.SixteenthLabel
    End Function
End Class

''' <summary>Control getter: PoptKennCheck of the output dialog.</summary>
Friend NotInheritable Class Flint
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.PoptKennCheck
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

''' <summary>Control getter: MotorPanel of the output dialog.</summary>
Friend NotInheritable Class FormAccessor
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As Panel
        Return form.MotorPanel
    End Function
End Class

''' <summary>Control getter: BP6Check of the output dialog.</summary>
Friend NotInheritable Class FormPartSeven
    Friend Shared Function Apply(ByVal form As PrintOptionsForm) As CheckBox
        Return form.BP6Check
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
End Class

''' <summary>Control getter: BP5TextBox of the output dialog.</summary>
Friend NotInheritable Class HandleSlot036
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.BP5TextBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: KennPwCheck of the output dialog.</summary>
Friend NotInheritable Class HandleSlot043
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennPwCheck
    End Function
End Class

''' <summary>A new Label.</summary>
Friend NotInheritable Class HandleSlot052
    Friend Shared Function Invoke() As Label
        Return New Label()
    End Function
End Class

''' <summary>Control getter: ThirdTabPage of the output dialog.</summary>
Friend NotInheritable Class HandleSlot060
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As TabPage
        Return form.ThirdTabPage
    End Function
End Class

''' <summary>Control getter: SecondTextBox of the output dialog.</summary>
Friend NotInheritable Class HandleSlot101
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.SecondTextBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: BP0Check of the output dialog.</summary>
Friend NotInheritable Class HandleSlot105
    Friend Shared Function Apply(ByVal form As PrintOptionsForm) As CheckBox
        Return form.BP0Check
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
End Class

''' <summary>RVent2 Ausgabe.EmailClientSenden: the mail through the mail program; "" when sent.</summary>
Friend NotInheritable Class HandleSlot152
    Friend Shared Function Execute(ByVal service As RVent2.Ausgabe, ByVal mail As RVent2.obj_eMail) As String
        Return service.EmailClientSenden(mail)
    End Function
    Friend Shared Function Invoke(ByVal service As RVent2.Ausgabe, ByVal mail As RVent2.obj_eMail) As String
        Return Execute(service, mail)
    End Function
    Friend Shared Function Run(ByVal service As RVent2.Ausgabe, ByVal mail As RVent2.obj_eMail) As String
        Return Execute(service, mail)
    End Function
End Class

''' <summary>Control getter: KennEtatotLrCheck of the output dialog.</summary>
Friend NotInheritable Class Hyacinth
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennEtatotLrCheck
    End Function
End Class

''' <summary>Control getter: KennnMCheck of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder006
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennnMCheck
    End Function
End Class

''' <summary>RVent2 Ausgabe.EmailSenden: the mail by SMTP; "" when sent, else the error text.</summary>
Friend NotInheritable Class InstanceHolder025
    Friend Shared Function Execute(ByVal service As RVent2.Ausgabe, ByVal mail As RVent2.obj_eMail) As String
        Return service.EmailSenden(mail)
    End Function
    Friend Shared Function Fetch(ByVal service As RVent2.Ausgabe, ByVal mail As RVent2.obj_eMail) As String
        Return Execute(service, mail)
    End Function
    Friend Shared Function Invoke(ByVal service As RVent2.Ausgabe, ByVal mail As RVent2.obj_eMail) As String
        Return Execute(service, mail)
    End Function
    Friend Shared Function Run(ByVal service As RVent2.Ausgabe, ByVal mail As RVent2.obj_eMail) As String
        Return Execute(service, mail)
    End Function
End Class

''' <summary>Control getter: BP2TextBox of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder034
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.BP2TextBox
    End Function
End Class

''' <summary>Control getter: RotationComboBox of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder0372
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As ComboBox
        Return form.RotationComboBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As ComboBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: PositionTextBox of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder0432
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.PositionTextBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: FirstComboBox of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder0482
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As ComboBox
        Return form.FirstComboBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As ComboBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: BlocklagerOptionCheck of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder057
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As CheckBox
        Return form.BlocklagerOptionCheck
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
    Friend Shared Function Run(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: Akz1ComboBox of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder068
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As ComboBox
        Return form.Akz1ComboBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As ComboBox
        Return Execute(form)
    End Function
    Friend Shared Function Run(ByVal form As PrintOptionsForm) As ComboBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: FirstTextBox of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder0692
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.FirstTextBox
    End Function
End Class

''' <summary>Control getter: ThirdTextBox of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder0693
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.ThirdTextBox
    End Function
End Class

''' <summary>Control getter: FifteenthLabel of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder075
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.FifteenthLabel
    End Function
End Class

''' <summary>Control getter: the dialog itself (the value grid is built on it) of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder081
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Control
        Return form
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As Control
        Return GetControl(form)
    End Function
End Class

''' <summary>Control getter: MotorPositionYesRadio of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder098
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As RadioButton
        Return form.MotorPositionYesRadio
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As RadioButton
        Return Execute(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As RadioButton
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: TwentyThirdLabel of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder1072
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TwentyThirdLabel
    End Function
End Class

''' <summary>Control getter: SecondRowTextBox of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder1213
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.SecondRowTextBox
    End Function
End Class

''' <summary>Control getter: EighthLabel of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder1242
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.EighthLabel
    End Function
End Class

''' <summary>Control getter: NinthLabel of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder1362
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.NinthLabel
    End Function
End Class

''' <summary>RVent2ClsProjekt.PdfOrdnerAnlegen: the project's PDF folder exists; True when the file is in it.</summary>
Friend NotInheritable Class InstanceHolder26
    Friend Shared Function Invoke(ByVal service As RVent2.RVent2ClsProjekt, ByVal ordner As String, ByVal datei As String) As Boolean
        Return service.PdfOrdnerAnlegen(ordner, datei)
    End Function
End Class

''' <summary>Control getter: BP1TextBox of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder33
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.BP1TextBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: TwentyFirstLabel of the output dialog.</summary>
Friend NotInheritable Class InstanceHolder492
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TwentyFirstLabel
    End Function
End Class

''' <summary>Control getter: ThirtyNinthLabel of the output dialog.</summary>
Friend NotInheritable Class JasperBeacon
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirtyNinthLabel
    End Function
End Class

''' <summary>Graphics.Clear with a color.</summary>
Friend NotInheritable Class Kayak
    Friend Shared Sub Apply(ByVal g As Graphics, ByVal farbe As Color)
        g.Clear(farbe)
    End Sub
End Class

''' <summary>Control getter: ThirtySeventhLabel of the output dialog.</summary>
Friend NotInheritable Class KelpBeacon
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirtySeventhLabel
    End Function
End Class

''' <summary>Control getter: ThirteenthLabel of the output dialog.</summary>
Friend NotInheritable Class KelpMarker
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirteenthLabel
    End Function
End Class

''' <summary>Control getter: ArchiveCheck of the output dialog.</summary>
Friend NotInheritable Class Lichen
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As CheckBox
        Return form.ArchiveCheck
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: BP2Check of the output dialog.</summary>
Friend NotInheritable Class MapleLantern
    Friend Shared Function Apply(ByVal form As PrintOptionsForm) As CheckBox
        Return form.BP2Check
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
End Class

''' <summary>Control getter: SecondLabel of the output dialog.</summary>
Friend NotInheritable Class Mosaic
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.SecondLabel
    End Function
End Class

''' <summary>Control getter: KennEtastatCheck of the output dialog.</summary>
Friend NotInheritable Class NectarRelay
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennEtastatCheck
    End Function
End Class

''' <summary>Control getter: SixthLabel of the output dialog.</summary>
Friend NotInheritable Class Parapet
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.SixthLabel
    End Function
End Class

''' <summary>Math.Abs of a Decimal (the density difference of two points).</summary>
Friend NotInheritable Class Petunia
    Friend Shared Function Apply(ByVal value As Decimal) As Decimal
        Return Math.Abs(value)
    End Function
End Class

''' <summary>Point.Y get.</summary>
Friend NotInheritable Class PointYExtractor
    Friend Shared Function Invoke(ByVal p As Point) As Integer
        Return p.Y
    End Function
End Class

''' <summary>RVent2ClsProjekt.ProjektSerialisieren: the project record of the fan and its XML bytes.</summary>
Friend NotInheritable Class ProjectSerializer
    Friend Shared Function Execute(ByVal service As RVent2.RVent2ClsProjekt, ByRef projekt As RVent2.obj_ProjektVentilator, ByVal pfade As RVent2.obj_Daten, ByRef daten() As Byte, ByVal fan As RVent2.obj_Ventilator, ByVal bildschirm As RVent2.obj_ScreenOptionen, ByVal druck As RVent2.obj_DruckOptionen) As Boolean
        Return service.ProjektSerialisieren(projekt, pfade, daten, fan, bildschirm, druck)
    End Function
End Class

''' <summary>Control getter: FirstTextBox of the output dialog.</summary>
Friend NotInheritable Class ProxySlot01
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.FirstTextBox
    End Function
End Class

''' <summary>Control getter: ThirdTextBox of the output dialog.</summary>
Friend NotInheritable Class ProxySlot02
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.ThirdTextBox
    End Function
End Class

''' <summary>Control getter: SeventhTextBox of the output dialog.</summary>
Friend NotInheritable Class ProxySlot03
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.SeventhTextBox
    End Function
End Class

''' <summary>Control getter: BP2TextBox of the output dialog.</summary>
Friend NotInheritable Class ProxySlot04
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.BP2TextBox
    End Function
End Class

''' <summary>User.Name get (the signed-in account, "domain\user").</summary>
Friend NotInheritable Class ProxySlot05
    Friend Shared Function Invoke(ByVal user As Microsoft.VisualBasic.ApplicationServices.User) As String
        Return user.Name
    End Function
End Class

''' <summary>Control getter: FirstPictureBox of the output dialog.</summary>
Friend NotInheritable Class Rill
    Friend Shared Function Apply(ByVal form As PrintOptionsForm) As PictureBox
        Return form.FirstPictureBox
    End Function
End Class

''' <summary>DataRow.Item set.</summary>
Friend NotInheritable Class RowValueSetter
    Friend Shared Sub Execute(ByVal row As DataRow, ByVal column As String, ByVal value As Object)
        row(column) = value
    End Sub
End Class

''' <summary>Control getter: PoptCaddatCheck of the output dialog.</summary>
Friend NotInheritable Class SelfHolder002
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.PoptCaddatCheck
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

''' <summary>Control getter: TwentyEighthLabel of the output dialog.</summary>
Friend NotInheritable Class SelfHolder043
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TwentyEighthLabel
    End Function
End Class

''' <summary>Control.Enabled set (the dialog while it works).</summary>
Friend NotInheritable Class SelfHolder117
    Friend Shared Sub Invoke(ByVal control As Control, ByVal value As Boolean)
        control.Enabled = value
    End Sub
    Friend Shared Sub Run(ByVal control As Control, ByVal value As Boolean)
        Invoke(control, value)
    End Sub
End Class

''' <summary>A Size as a Point (for New Size(Point)).</summary>
Friend NotInheritable Class SelfHolder129
    Friend Shared Function Invoke(ByVal size As Size) As Point
        Return New Point(size.Width, size.Height)
    End Function
End Class

''' <summary>Control getter: KennPtCheck of the output dialog.</summary>
Friend NotInheritable Class SelfHolder130
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennPtCheck
    End Function
End Class

''' <summary>Control getter: ThirdButton of the output dialog.</summary>
Friend NotInheritable Class Sentinel0053
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Button
        Return form.ThirdButton
    End Function
End Class

''' <summary>Control getter: ThirdRowLabel of the output dialog.</summary>
Friend NotInheritable Class Sentinel0073
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirdRowLabel
    End Function
End Class

''' <summary>Control getter: FourthTextBox of the output dialog.</summary>
Friend NotInheritable Class Sentinel0112
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.FourthTextBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: BP4TextBox of the output dialog.</summary>
Friend NotInheritable Class Sentinel0193
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.BP4TextBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: NinthTextBox of the output dialog.</summary>
Friend NotInheritable Class Sentinel025
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.NinthTextBox
    End Function
End Class

''' <summary>Control.Size get.</summary>
Friend NotInheritable Class Sentinel0303
    Friend Shared Function Invoke(ByVal control As Control) As Size
        Return control.Size
    End Function
End Class

''' <summary>Control getter: BP1Check of the output dialog.</summary>
Friend NotInheritable Class Sentinel0343
    Friend Shared Function Apply(ByVal form As PrintOptionsForm) As CheckBox
        Return form.BP1Check
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
End Class

''' <summary>Control getter: FirstRowTextBox of the output dialog.</summary>
Friend NotInheritable Class Sentinel038
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.FirstRowTextBox
    End Function
End Class

''' <summary>Control getter: KennAkCheck of the output dialog.</summary>
Friend NotInheritable Class Sentinel0433
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennAkCheck
    End Function
End Class

''' <summary>TextBox.TextAlign get.</summary>
Friend NotInheritable Class Sentinel0482
    Friend Shared Function Invoke(ByVal box As TextBox) As HorizontalAlignment
        Return box.TextAlign
    End Function
End Class

''' <summary>Control getter: FifthTextBox of the output dialog.</summary>
Friend NotInheritable Class Sentinel0484
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.FifthTextBox
    End Function
End Class

''' <summary>Control getter: FirstLabel of the output dialog.</summary>
Friend NotInheritable Class Sentinel054
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.FirstLabel
    End Function
End Class

''' <summary>Control getter: KennPSt2Check of the output dialog.</summary>
Friend NotInheritable Class Sentinel055
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennPSt2Check
    End Function
End Class

''' <summary>Control getter: PoptTdat1Check of the output dialog.</summary>
Friend NotInheritable Class Sentinel058
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.PoptTdat1Check
    End Function
End Class

''' <summary>Control getter: FirstRowLabel of the output dialog.</summary>
Friend NotInheritable Class Sentinel0633
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As Label
        Return form.FirstRowLabel
    End Function
End Class

''' <summary>Control getter: EighthTextBox of the output dialog.</summary>
Friend NotInheritable Class Sentinel0642
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.EighthTextBox
    End Function
End Class

''' <summary>Control getter: SecondRowLabel of the output dialog.</summary>
Friend NotInheritable Class Sentinel0712
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As Label
        Return form.SecondRowLabel
    End Function
End Class

''' <summary>Label.TextAlign get.</summary>
Friend NotInheritable Class Sentinel0762
    Friend Shared Function Invoke(ByVal label As Label) As ContentAlignment
        Return label.TextAlign
    End Function
End Class

''' <summary>Control getter: BP5Check of the output dialog.</summary>
Friend NotInheritable Class Sentinel0794
    Friend Shared Function Apply(ByVal form As PrintOptionsForm) As CheckBox
        Return form.BP5Check
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
End Class

''' <summary>Control getter: Popt3Check of the output dialog.</summary>
Friend NotInheritable Class Sentinel0824
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.Popt3Check
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

''' <summary>Control getter: OptionPanel of the output dialog.</summary>
Friend NotInheritable Class Sentinel0922
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As Panel
        Return form.OptionPanel
    End Function
End Class

''' <summary>Math.Abs of a Single (the density difference of two points).</summary>
Friend NotInheritable Class Sentinel0924
    Friend Shared Function Invoke(ByVal value As Single) As Single
        Return Math.Abs(value)
    End Function
End Class

''' <summary>Control getter: KennPd2Check of the output dialog.</summary>
Friend NotInheritable Class Sentinel0952
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennPd2Check
    End Function
End Class

''' <summary>Opens a file with the system's viewer (DocumentViewer).</summary>
Friend NotInheritable Class Sentinel0964
    Friend Shared Sub Run(ByVal path As String)
        DocumentViewer.Open(path)
    End Sub
End Class

''' <summary>Control getter: SecondButton of the output dialog.</summary>
Friend NotInheritable Class Sentinel1042
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Button
        Return form.SecondButton
    End Function
End Class

''' <summary>Control getter: TwentySeventhLabel of the output dialog.</summary>
Friend NotInheritable Class Sentinel110
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TwentySeventhLabel
    End Function
End Class

''' <summary>Control getter: TwentyFifthLabel of the output dialog.</summary>
Friend NotInheritable Class Sentinel1112
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TwentyFifthLabel
    End Function
End Class

''' <summary>Control getter: TwentyFourthLabel of the output dialog.</summary>
Friend NotInheritable Class Sentinel1124
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TwentyFourthLabel
    End Function
End Class

''' <summary>Control getter: PreviewCheck of the output dialog.</summary>
Friend NotInheritable Class Sentinel1194
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.PreviewCheck
    End Function
End Class

''' <summary>Control getter: SixthTextBox of the output dialog.</summary>
Friend NotInheritable Class Sentinel1312
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return form.SixthTextBox
    End Function
End Class

''' <summary>RVent2ClsProjekt.ProjektBild: a picture of the fan's curve as text.</summary>
Friend NotInheritable Class Sentinel1402
    Friend Shared Function Execute(ByVal service As RVent2.RVent2ClsProjekt, ByVal fan As RVent2.obj_Ventilator, ByRef text As String) As Boolean
        Return service.ProjektBild(fan, text)
    End Function
    Friend Shared Function Invoke(ByVal service As RVent2.RVent2ClsProjekt, ByVal fan As RVent2.obj_Ventilator, ByRef text As String) As Boolean
        Return Execute(service, fan, text)
    End Function
End Class

''' <summary>Control getter: TdatESeiteCheck of the output dialog.</summary>
Friend NotInheritable Class Sentinel1423
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.TdatESeiteCheck
    End Function
End Class

''' <summary>Control getter: NpeSeiteCheck of the output dialog.</summary>
Friend NotInheritable Class Sentinel1492
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.NpeSeiteCheck
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

''' <summary>Control getter: BP3TextBox of the output dialog.</summary>
Friend NotInheritable Class Sentinel1523
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.BP3TextBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: TwentySecondLabel of the output dialog.</summary>
Friend NotInheritable Class SentinelHolder026
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TwentySecondLabel
    End Function
End Class

''' <summary>Control getter: AtexOptionCheck of the output dialog.</summary>
Friend NotInheritable Class SentinelHolder071
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As CheckBox
        Return form.AtexOptionCheck
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
    Friend Shared Function Run(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: FirstTabPage of the output dialog.</summary>
Friend NotInheritable Class SentinelHolder095
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As TabPage
        Return form.FirstTabPage
    End Function
End Class

''' <summary>Control getter: FortiethLabel of the output dialog.</summary>
Friend NotInheritable Class SentinelHolder106
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.FortiethLabel
    End Function
End Class

''' <summary>Control getter: ThirtyFifthLabel of the output dialog.</summary>
Friend NotInheritable Class SentinelHolder127
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirtyFifthLabel
    End Function
End Class

''' <summary>Control.TabIndex set.</summary>
Friend NotInheritable Class SentinelHolder146
    Friend Shared Sub Invoke(ByVal control As Control, ByVal value As Integer)
        control.TabIndex = value
    End Sub
End Class

''' <summary>Control getter: SeventhLabel of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder005
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.SeventhLabel
    End Function
End Class

''' <summary>Control getter: TenthLabel of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder0212
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TenthLabel
    End Function
End Class

''' <summary>Control getter: SecondRowLabel of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder0222
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.SecondRowLabel
    End Function
End Class

''' <summary>Control getter: KennDpdCheck of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder024
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennDpdCheck
    End Function
End Class

''' <summary>TextBox.TextAlign set.</summary>
Friend NotInheritable Class SingletonHolder0262
    Friend Shared Sub Invoke(ByVal box As TextBox, ByVal value As HorizontalAlignment)
        box.TextAlign = value
    End Sub
End Class

''' <summary>Control getter: BP6TextBox of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder0292
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As TextBox
        Return form.BP6TextBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As TextBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: BP3Check of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder0332
    Friend Shared Function Apply(ByVal form As PrintOptionsForm) As CheckBox
        Return form.BP3Check
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
End Class

''' <summary>The text of UTF-8 bytes (the serialized project).</summary>
Friend NotInheritable Class SingletonHolder042
    Friend Shared Function Run(ByVal bytes() As Byte) As String
        Return System.Text.Encoding.UTF8.GetString(bytes)
    End Function
End Class

''' <summary>Control getter: Akz2ComboBox of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder0422
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As ComboBox
        Return form.Akz2ComboBox
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As ComboBox
        Return Execute(form)
    End Function
    Friend Shared Function Run(ByVal form As PrintOptionsForm) As ComboBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: KennDifCheck of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder0502
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennDifCheck
    End Function
End Class

''' <summary>Point.X get.</summary>
Friend NotInheritable Class SingletonHolder0622
    Friend Shared Function Invoke(ByVal p As Point) As Integer
        Return p.X
    End Function
End Class

''' <summary>Control getter: FirstRowLabel of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder080
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.FirstRowLabel
    End Function
End Class

''' <summary>Control getter: TwelfthLabel of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder0912
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.TwelfthLabel
    End Function
End Class

''' <summary>Control getter: KennDrallPwCheck of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder095
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennDrallPwCheck
    End Function
End Class

''' <summary>Control getter: PoptSdatCheck of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder1082
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.PoptSdatCheck
    End Function
End Class

''' <summary>Control getter: ThirdLabel of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder110
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirdLabel
    End Function
End Class

''' <summary>Control getter: KennESeiteCheck of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder114
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.KennESeiteCheck
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

''' <summary>Control getter: MotorPositionNoRadio of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder115
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As RadioButton
        Return form.MotorPositionNoRadio
    End Function
End Class

''' <summary>Control.BackColor set.</summary>
Friend NotInheritable Class SingletonHolder116
    Friend Shared Sub Invoke(ByVal control As Control, ByVal value As Color)
        control.BackColor = value
    End Sub
End Class

''' <summary>Control getter: FepaOptionCheck of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder118
    Friend Shared Function Execute(ByVal form As PrintOptionsForm) As CheckBox
        Return form.FepaOptionCheck
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
    Friend Shared Function Run(ByVal form As PrintOptionsForm) As CheckBox
        Return Execute(form)
    End Function
End Class

''' <summary>Control getter: ThirtySecondLabel of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder1202
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As Label
        Return form.ThirtySecondLabel
    End Function
End Class

''' <summary>A new TextBox.</summary>
Friend NotInheritable Class SingletonHolder1312
    Friend Shared Function Execute() As TextBox
        Return New TextBox()
    End Function
    Friend Shared Function Invoke() As TextBox
        Return Execute()
    End Function
End Class

''' <summary>Control getter: PoptMomdatCheck of the output dialog.</summary>
Friend NotInheritable Class SingletonHolder1502
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return form.PoptMomdatCheck
    End Function
End Class

''' <summary>Size.Height get.</summary>
Friend NotInheritable Class SizeHeightReader
    Friend Shared Function Invoke(ByVal size As Size) As Integer
        Return size.Height
    End Function
End Class

''' <summary>Label.TextAlign set.</summary>
Friend NotInheritable Class TextAlignSetter
    Friend Shared Sub Invoke(ByVal label As Label, ByVal value As ContentAlignment)
        label.TextAlign = value
    End Sub
End Class

''' <summary>Control getter: BP4Check of the output dialog.</summary>
Friend NotInheritable Class Thyme
    Friend Shared Function Apply(ByVal form As PrintOptionsForm) As CheckBox
        Return form.BP4Check
    End Function
    Friend Shared Function GetControl(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As CheckBox
        Return Apply(form)
    End Function
End Class

' ---- Names that the output dialog uses on holders written by other areas ----

Partial Friend NotInheritable Class ControlTextReader
    Friend Shared Function Execute(ByVal control As Control) As String
        Return Invoke(control)
    End Function
End Class

Partial Friend NotInheritable Class CedarLedger
    Friend Shared Function Execute(ByVal value As Object) As String
        Return Invoke(value)
    End Function
End Class

''' <summary>Besides Control.Tag get: the third column's reference label of the output dialog's value grid.</summary>
Partial Friend NotInheritable Class ControlAccessor
    Friend Shared Function Invoke(ByVal form As PrintOptionsForm) As Label
        Return form.ThirdRowLabel
    End Function
End Class

Partial Friend NotInheritable Class ControlChecker
    Friend Shared Sub Run(ByVal control As Control, ByVal value As Boolean)
        Host(control, value)
    End Sub
End Class

Partial Friend NotInheritable Class HandleSlot020
    Friend Shared Function Invoke() As String
        Return GetText()
    End Function
End Class

Partial Friend NotInheritable Class HandleSlot118
    Friend Shared Sub Run(ByVal control As Control, ByVal cursor As Cursor)
        Invoke(control, cursor)
    End Sub
End Class

Partial Friend NotInheritable Class HandleSlot146
    Friend Shared Function Run() As Cursor
        Return Resolve()
    End Function
End Class

Partial Friend NotInheritable Class InstanceHolder50
    Friend Shared Sub Run(ByVal control As Control, ByVal text As String)
        Invoke(control, text)
    End Sub
End Class

Partial Friend NotInheritable Class Jigsaw
    Friend Shared Function Cut(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
End Class

Partial Friend NotInheritable Class SelfHolder010
    Friend Shared Sub Invoke(ByVal label As Label, ByVal value As Boolean)
        Host(label, value)
    End Sub
End Class

Partial Friend NotInheritable Class Sentinel023
    Friend Shared Function Execute(ByVal box As ComboBox) As Integer
        Return Invoke(box)
    End Function
End Class

Partial Friend NotInheritable Class Sentinel0872
    Friend Shared Function GetControls(ByVal control As Control) As Control.ControlCollection
        Return GetTarget(control)
    End Function
End Class

Partial Friend NotInheritable Class Sentinel1313
    Friend Shared Sub Invoke(ByVal control As Control, ByVal location As Point)
        Host(control, location)
    End Sub
End Class

Partial Friend NotInheritable Class SentinelHolder030
    Friend Shared Function Execute(ByVal box As CheckBox) As Boolean
        Return Invoke(box)
    End Function
    Friend Shared Function Run(ByVal box As CheckBox) As Boolean
        Return Invoke(box)
    End Function
End Class

Partial Friend NotInheritable Class SingletonHolder1232
    Friend Shared Function [Call](ByVal text As String) As Integer
        Return Run(text)
    End Function
End Class

Partial Friend NotInheritable Class SingletonHolder1262
    Friend Shared Sub Run(ByVal box As CheckBox, ByVal value As Boolean)
        Apply(box, value)
    End Sub
End Class

End Namespace
