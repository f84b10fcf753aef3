' Holders of the CAD drawing order (MainForm2): the control getters take the form and return one
' of its controls (the comment names the control's job); the others forward one call each.
Imports System.IO

Namespace Ventilation

' Caption label of the design.
Friend NotInheritable Class CaptionHolder1
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblBauform
    End Function
End Class

' Caption label of the housing position.
Friend NotInheritable Class CaptionHolder2
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblStellung
    End Function
End Class

' Caption label of the rotation.
Friend NotInheritable Class HandleSlot040
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblDreh
    End Function
End Class

' Caption label of the suction-side flange.
Friend NotInheritable Class SingletonHolder1052
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblFlanschSS
    End Function
End Class

' Caption label of the pressure-side flange.
Friend NotInheritable Class SentinelHolder090
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblFlanschDS
    End Function
End Class

' Caption label of the order number.
Friend NotInheritable Class SingletonHolder1242
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblAuftrag
    End Function
End Class

' Caption label of the offer number and position.
Friend NotInheritable Class Sentinel141
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblAngebot
    End Function
End Class

' Caption label of the year.
Friend NotInheritable Class HandleSlot109
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblJahr
    End Function
End Class

' Caption label of the comments.
Friend NotInheritable Class SelfHolder047
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblKommentar
    End Function
End Class

' Anti-vibration mounts check box (hidden in server mode).
Friend NotInheritable Class InstanceHolder0632
    Friend Shared Function Invoke(ByVal form As MainForm2) As CheckBox
        Return form.ChkSchwing
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As CheckBox
        Return Invoke(form)
    End Function
End Class

' Base frame check box.
Friend NotInheritable Class CaptionHolder3
    Friend Shared Function Invoke(ByVal form As MainForm2) As CheckBox
        Return form.ChkGrundrahmen
    End Function
End Class

' OK button: creates the drawing order.
Friend NotInheritable Class InstanceHolder0502
    Friend Shared Function Invoke(ByVal form As MainForm2) As Button
        Return form.BtnOK
    End Function
End Class

' Hood check box (design 1185).
Friend NotInheritable Class SingletonHolder0752
    Friend Shared Function Invoke(ByVal form As MainForm2) As CheckBox
        Return form.ChkHaube
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As CheckBox
        Return Invoke(form)
    End Function
End Class

' Inner/outer design check box (design 1185).
Friend NotInheritable Class InstanceHolder402
    Friend Shared Function Invoke(ByVal form As MainForm2) As CheckBox
        Return form.ChkInEx
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As CheckBox
        Return Invoke(form)
    End Function
End Class

' Insulation check box (design 3241).
Friend NotInheritable Class Sentinel1234
    Friend Shared Function Invoke(ByVal form As MainForm2) As CheckBox
        Return form.ChkIso
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As CheckBox
        Return Invoke(form)
    End Function
End Class

' Right-hand option check box (design 3241).
Friend NotInheritable Class RightControlFinder
    Friend Shared Function Invoke(ByVal form As MainForm2) As CheckBox
        Return form.ChkRechts
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As CheckBox
        Return Invoke(form)
    End Function
End Class

' Left-hand option check box (design 3241).
Friend NotInheritable Class LeftControlFinder
    Friend Shared Function Invoke(ByVal form As MainForm2) As CheckBox
        Return form.ChkLinks
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As CheckBox
        Return Invoke(form)
    End Function
End Class

' Duct bend check box (design 3241; enabled for one housing position).
Friend NotInheritable Class SingletonHolder119
    Friend Shared Function Invoke(ByVal form As MainForm2) As CheckBox
        Return form.ChkKanalbogen
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As CheckBox
        Return Invoke(form)
    End Function
End Class

' Further option check box (design 3241).
Friend NotInheritable Class Sentinel0264
    Friend Shared Function Invoke(ByVal form As MainForm2) As CheckBox
        Return form.ChkOption
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As CheckBox
        Return Invoke(form)
    End Function
End Class

' Accessory type combo (three entries; shown by the accessories check box).
Friend NotInheritable Class InstanceHolder1113
    Friend Shared Function Invoke(ByVal form As MainForm2) As ComboBox
        Return form.CboZubehoer
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As ComboBox
        Return Invoke(form)
    End Function
End Class

' Suction-side flange combo.
Friend NotInheritable Class InstanceHolder1412
    Friend Shared Function GetControl(ByVal form As MainForm2) As ComboBox
        Return form.CboFlanschSS
    End Function
End Class

' Pressure-side flange combo.
Friend NotInheritable Class DsListHolder
    Friend Shared Function GetControl(ByVal form As MainForm2) As ComboBox
        Return form.CboFlanschDS
    End Function
End Class

' Inlet-box position combo.
Friend NotInheritable Class Vine
    Friend Shared Function Invoke(ByVal form As MainForm2) As ComboBox
        Return form.CboAnsaugkasten
    End Function
End Class

' Send-mail check box.
Friend NotInheritable Class Sentinel1033
    Friend Shared Function GetControl(ByVal form As MainForm2) As CheckBox
        Return form.ChkMail
    End Function
End Class

' Rotation combo.
Friend NotInheritable Class SingletonHolder1452
    Friend Shared Function Invoke(ByVal form As MainForm2) As ComboBox
        Return form.CboDreh
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As ComboBox
        Return Invoke(form)
    End Function
End Class

' Year field.
Friend NotInheritable Class HandleSlot006
    Friend Shared Function Invoke(ByVal form As MainForm2) As TextBox
        Return form.TxtJahr
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As TextBox
        Return Invoke(form)
    End Function
End Class

' Design (Bauform) of the fan, shown read-only.
Friend NotInheritable Class HandleSlot103
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.TxtBauform
    End Function
    Friend Shared Function GetControl(ByVal form As MainForm2) As Label
        Return Invoke(form)
    End Function
    Friend Shared Function Execute(ByVal form As MainForm2) As Label
        Return Invoke(form)
    End Function
End Class

' Housing position combo.
Friend NotInheritable Class InstanceHolder65
    Friend Shared Function Invoke(ByVal form As MainForm2) As ComboBox
        Return form.CboStellung
    End Function
End Class

' Order number field.
Friend NotInheritable Class SelfHolder122
    Friend Shared Function Invoke(ByVal form As MainForm2) As TextBox
        Return form.TxtAuftrag
    End Function
End Class

' Offer number field.
Friend NotInheritable Class OfferBoxAccessor
    Friend Shared Function Invoke(ByVal form As MainForm2) As TextBox
        Return form.TxtAngebot
    End Function
End Class

' Offer position field.
Friend NotInheritable Class Sentinel1483
    Friend Shared Function Invoke(ByVal form As MainForm2) As TextBox
        Return form.TxtPosition
    End Function
End Class

' First comment field.
Friend NotInheritable Class Glen
    Friend Shared Function Invoke(ByVal form As MainForm2) As TextBox
        Return form.TxtKommentar
    End Function
End Class

' Second comment field.
Friend NotInheritable Class Sentinel0022
    Friend Shared Function Invoke(ByVal form As MainForm2) As TextBox
        Return form.TxtKommentar1
    End Function
End Class

' Help label.
Friend NotInheritable Class HelpBox
    Friend Shared Function Invoke(ByVal form As MainForm2) As Label
        Return form.LblHilfe
    End Function
End Class

' Status text of the mail.
Friend NotInheritable Class InstanceHolder16
    Friend Shared Function Run(ByVal form As MainForm2) As TextBox
        Return form.TxtStatus
    End Function
End Class

''' <summary>Control.Text get.</summary>
Friend NotInheritable Class SingletonHolder100
    Friend Shared Function Invoke(ByVal control As Control) As String
        Return control.Text
    End Function
    Friend Shared Function Execute(ByVal control As Control) As String
        Return Invoke(control)
    End Function
End Class

''' <summary>Year (Visual Basic DateAndTime.Year).</summary>
Friend NotInheritable Class YearReader
    Friend Shared Function Convert(ByVal value As Date) As Integer
        Return DateAndTime.Year(value)
    End Function
End Class

''' <summary>Year of a date (DateAndTime.Year).</summary>
Friend NotInheritable Class YearOfDateReader
    Friend Shared Function Apply(ByVal value As Date) As Integer
        Return DateAndTime.Year(value)
    End Function
End Class

''' <summary>Month of a date (DateAndTime.Month).</summary>
Friend NotInheritable Class MonthReader
    Friend Shared Function Apply(ByVal value As Date) As Integer
        Return DateAndTime.Month(value)
    End Function
End Class

''' <summary>Day of a date (DateAndTime.Day).</summary>
Friend NotInheritable Class DayReader
    Friend Shared Function Apply(ByVal value As Date) As Integer
        Return DateAndTime.Day(value)
    End Function
End Class

''' <summary>A new two-dimensional String array with the given upper bounds.</summary>
Friend NotInheritable Class SingletonHolder123
    Friend Shared Function Combine(ByVal bound1 As Integer, ByVal bound2 As Integer) As String(,)
        Return New String(bound1, bound2) {}
    End Function
End Class

''' <summary>ReDim Preserve of a one-dimensional array (Utils.CopyArray).</summary>
Friend NotInheritable Class InstanceHolder011
    Friend Shared Function Invoke(ByVal source As Array, ByVal target As Array) As Array
        Return Microsoft.VisualBasic.CompilerServices.Utils.CopyArray(source, target)
    End Function
    Friend Shared Function Execute(ByVal source As Array, ByVal target As Array) As Array
        Return Invoke(source, target)
    End Function
End Class

''' <summary>RVent2 Ausgabe: the CAD list's housing positions from the limit data.</summary>
Friend NotInheritable Class CadListLoader
    Friend Shared Sub Load(ByVal service As RVent2.Ausgabe, ByRef list As RVent2.Obj_CADListe, ByVal data As DataSet)
        service.CADListeLaden(list, data)
    End Sub
End Class

''' <summary>RVent2 Ausgabe: the CAD list's flanges from the control data.</summary>
Friend NotInheritable Class SingletonHolder038
    Friend Shared Sub Load(ByVal service As RVent2.Ausgabe, ByRef list As RVent2.Obj_CADListe, ByVal data As DataSet)
        service.CADFlanscheLaden(list, data)
    End Sub
End Class

''' <summary>New StreamReader(path).</summary>
Friend NotInheritable Class InstanceHolder083
    Friend Shared Function Invoke(ByVal path As String) As StreamReader
        Return New StreamReader(path)
    End Function
End Class

''' <summary>StreamReader.ReadToEnd.</summary>
Friend NotInheritable Class SingletonHolder082
    Friend Shared Function Execute(ByVal reader As StreamReader) As String
        Return reader.ReadToEnd()
    End Function
End Class

''' <summary>StreamReader.Close.</summary>
Friend NotInheritable Class SelfHolder073
    Friend Shared Sub Execute(ByVal reader As StreamReader)
        reader.Close()
    End Sub
End Class

''' <summary>New FileStream(path, FileMode.Create): the file is written anew.</summary>
Friend NotInheritable Class HarborAnchor
    Friend Shared Function Invoke(ByVal path As String) As FileStream
        Return New FileStream(path, FileMode.Create)
    End Function
End Class

''' <summary>Encoding.Default.</summary>
Friend NotInheritable Class SingletonHolder1532
    Friend Shared Function Invoke() As System.Text.Encoding
        Return System.Text.Encoding.Default
    End Function
End Class

''' <summary>Encoding.GetBytes(text).</summary>
Friend NotInheritable Class Lark
    Friend Shared Function Execute(ByVal encoding As System.Text.Encoding, ByVal text As String) As Byte()
        Return encoding.GetBytes(text)
    End Function
End Class

''' <summary>Stream.Write(bytes, offset, count).</summary>
Friend NotInheritable Class WriteHolder
    Friend Shared Sub Execute(ByVal stream As Stream, ByVal bytes As Byte(), ByVal offset As Integer, ByVal count As Integer)
        stream.Write(bytes, offset, count)
    End Sub
End Class

''' <summary>Stream.Close.</summary>
Friend NotInheritable Class InstanceHolder0152
    Friend Shared Sub Execute(ByVal stream As Stream)
        stream.Close()
    End Sub
End Class

''' <summary>Exception.Message.</summary>
Friend NotInheritable Class ExceptionMessageGetter
    Friend Shared Function Execute(ByVal ex As Exception) As String
        Return ex.Message
    End Function
End Class

End Namespace
