' Holders of the project and fan-calculation area (ProjectOperations, FanCalculator.FanLoading/.CharacteristicCurves): each
' forwards one call, to a .NET/VB member, to a control of the fan design form or to an RVent member.
Namespace Ventilation

' Laufrad1.FillSelectedData: prepares the tables of the fan record (plain twin in SettingsForm).
Friend NotInheritable Class BasaltMarker
    Friend Shared Sub Invoke(ByVal impeller As RVent1.Laufrad1, ByVal data As DataSet, ByVal lookup(,) As String, ByVal paths As RVent2.obj_Daten)
        impeller.FillSelectedData(data, lookup, paths)
    End Sub
End Class

Friend NotInheritable Class DecimalComparer
    Friend Shared Function Invoke(ByVal left As Decimal, ByVal right As Decimal) As Integer
        Return Decimal.Compare(left, right)
    End Function
    Friend Shared Function Apply(ByVal left As Decimal, ByVal right As Decimal) As Integer
        Return Invoke(left, right)
    End Function
    Friend Shared Function Compare(ByVal left As Decimal, ByVal right As Decimal) As Integer
        Return Invoke(left, right)
    End Function
    Friend Shared Function Execute(ByVal left As Decimal, ByVal right As Decimal) As Integer
        Return Invoke(left, right)
    End Function
End Class

' Decimal to text.
Friend NotInheritable Class DecimalToText
    Friend Shared Function Invoke(ByVal value As Decimal) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
    Friend Shared Function Apply(ByVal value As Decimal) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Execute(ByVal value As Decimal) As String
        Return Invoke(value)
    End Function
End Class

' Frequency field of the fan design form.
Friend NotInheritable Class FrequencyControlSlot
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox5
    End Function
End Class

' Ausgabe.BetriebspunkteBerechnen: working data of every operating point on the fan's curve.
Friend NotInheritable Class HandleSlot024
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByRef fan As RVent2.obj_Ventilator)
        service.BetriebspunkteBerechnen(fan)
    End Sub
End Class

' Ausgabe.KennlinienBerechnen: the fan's curve at each operating point's speed and density.
Friend NotInheritable Class HandleSlot079
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByRef fan As RVent2.obj_Ventilator)
        service.KennlinienBerechnen(fan)
    End Sub
End Class

' Text setter of a control (or any item with a Text).
Friend NotInheritable Class HandleSlot139
    Friend Shared Sub Invoke(ByVal control As Object, ByVal text As String)
        control.Text = text
    End Sub
    Friend Shared Sub Apply(ByVal control As Object, ByVal text As String)
        Invoke(control, text)
    End Sub
    Friend Shared Sub Execute(ByVal control As Object, ByVal text As String)
        Invoke(control, text)
    End Sub
    Friend Shared Sub InvokeOn(ByVal control As Object, ByVal text As String)
        Invoke(control, text)
    End Sub
    Friend Shared Sub Run(ByVal control As Object, ByVal text As String)
        Invoke(control, text)
    End Sub
    Friend Shared Sub SetText(ByVal control As Object, ByVal text As String)
        Invoke(control, text)
    End Sub
End Class

' Ausgabe.BetriebspunktBerechnen: recalculates one operating point.
Friend NotInheritable Class InstanceHolder0742
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByRef fan As RVent2.obj_Ventilator, ByVal index As Integer)
        service.BetriebspunktBerechnen(fan, index)
    End Sub
End Class

' Inlet temperature field of the fan design form.
Friend NotInheritable Class InstanceHolder0910
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox3
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TextBox
        Return Invoke(form)
    End Function
End Class

' Ausgabe.LuftdatenLaden: gas data of the operating points for the chosen fan.
Friend NotInheritable Class InstanceHolder110
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByRef fan As RVent2.obj_Ventilator, ByRef airData As RVent2.obj_LufttechnischeDaten, ByVal table As DataTable, ByVal paths As RVent2.obj_Daten)
        service.LuftdatenLaden(fan, airData, table, paths)
    End Sub
    Friend Shared Sub LoadAirData(ByVal service As RVent2.Ausgabe, ByRef fan As RVent2.obj_Ventilator, ByRef airData As RVent2.obj_LufttechnischeDaten, ByVal table As DataTable, ByVal paths As RVent2.obj_Daten)
        Invoke(service, fan, airData, table, paths)
    End Sub
End Class

' Speed field of the fan design form.
Friend NotInheritable Class Ixora
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox6
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TextBox
        Return Invoke(form)
    End Function
End Class

' Ausgabe.KennlinieBilden: the fan's relative curve from the characteristic value sets.
Friend NotInheritable Class Jetty
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByVal sets() As RVent2.obj_Kennwerte, ByRef airData As RVent2.obj_LufttechnischeDaten, ByVal sideFactor As Single, ByRef curve As RVent2.obj_Kennlinie, ByRef dphi As Single, ByRef dpsi As Single)
        service.KennlinieBilden(sets, airData, sideFactor, curve, dphi, dpsi)
    End Sub
End Class

' Pressure field of the fan design form.
Friend NotInheritable Class NectarAnchor
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox2
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TextBox
        Return Invoke(form)
    End Function
    Friend Shared Function InvokeOn(ByVal form As ItemListForm) As TextBox
        Return Invoke(form)
    End Function
End Class

' Double to text.
Friend NotInheritable Class NumberFormatter
    Friend Shared Function Invoke(ByVal value As Double) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
    Friend Shared Function Apply(ByVal value As Double) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Execute(ByVal value As Double) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Run(ByVal value As Double) As String
        Return Invoke(value)
    End Function
End Class

' RVent2ClsProjektADO.ProjektSchluesselPruefen: "" when the current project may be stored.
Friend NotInheritable Class ProjectKeyReader
    Friend Shared Function Invoke(ByVal service As RVent2.RVent2ClsProjektADO, ByVal data As DataSet, ByVal overwrite As Boolean, ByVal paths As RVent2.obj_Daten) As String
        Return service.ProjektSchluesselPruefen(data, overwrite, paths)
    End Function
End Class

' RVent2ClsProjekt.VentilatorLaden (plain twin in ProjectListForm.OpenProject).
Friend NotInheritable Class ProjectLoader
    Friend Shared Function Invoke(ByVal service As RVent2.RVent2ClsProjekt, ByVal data As DataSet, ByRef fan As RVent2.obj_ProjektVentilator, ByVal paths As RVent2.obj_Daten, ByVal units() As RVent2.obj_Einheit, ByVal keepUnits As Boolean) As Boolean
        Return service.VentilatorLaden(data, fan, paths, units, keepUnits)
    End Function
End Class

' RVent2ClsProjektADO.ProjektSchreiben: stores the fan record tables under the project key.
Friend NotInheritable Class ProjectWriter
    Friend Shared Function Invoke(ByVal service As RVent2.RVent2ClsProjektADO, ByVal data As DataSet, ByVal key As String, ByVal replace As Boolean, ByVal paths As RVent2.obj_Daten) As Integer
        Return service.ProjektSchreiben(data, key, replace, paths)
    End Function
End Class

' Math.Round to a number of decimals.
Friend NotInheritable Class Sentinel004
    Friend Shared Function Apply(ByVal value As Double, ByVal digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function Run(ByVal value As Double, ByVal digits As Integer) As Double
        Return Apply(value, digits)
    End Function
End Class

' Maximum temperature field of the fan design form.
Friend NotInheritable Class Sentinel0504
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox4
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TextBox
        Return Invoke(form)
    End Function
End Class

' DataTable.AcceptChanges.
Friend NotInheritable Class Sentinel0903
    Friend Shared Sub Invoke(ByVal table As DataTable)
        table.AcceptChanges()
    End Sub
End Class

' Ausgabe.Kompressibilitaet: compressibility factor of a pressure rise.
Friend NotInheritable Class Sentinel1283
    Friend Shared Function Invoke(ByVal service As RVent2.Ausgabe, ByVal dp As Single, ByVal dpFactor As Single, ByVal pressureOffset As Single, ByVal efficiency As Single, ByVal pressure As Single, ByVal kappa As Single, ByVal polytropic As Boolean) As Single
        Return service.Kompressibilitaet(dp, dpFactor, pressureOffset, efficiency, pressure, kappa, polytropic)
    End Function
End Class

' "Speed from frequency and poles" check box of the fan design form.
Friend NotInheritable Class Sentinel152
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox19
    End Function
End Class

' Ausgabe.DrehzahlAnpassen: the speed at which the curve meets one operating point.
Friend NotInheritable Class Sentinel1524
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByRef fan As RVent2.obj_Ventilator, ByVal index As Integer)
        service.DrehzahlAnpassen(fan, index)
    End Sub
End Class

' Laufrad1.FillDataTable: writes the fan into the fan record tables (plain twin in SettingsForm).
Friend NotInheritable Class SingletonHolder0322
    Friend Shared Sub Invoke(ByVal impeller As RVent1.Laufrad1, ByVal data As DataSet, ByRef fan As RVent2.obj_Ventilator, ByVal lookup(,) As String, ByVal userText As String)
        impeller.FillDataTable(data, fan, lookup, userText)
    End Sub
End Class

' Pole-pair list of the fan design form.
Friend NotInheritable Class SingletonHolder0952
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox8
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return Invoke(form)
    End Function
End Class

' Ausgabe unit factors (same target as the Start area's UnitFactorLoader).
Friend NotInheritable Class UnitSelectionFiller
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByRef units() As RVent2.obj_Einheit, ByVal settingsUnits() As RVent2.obj_Einheit)
        service.EinheitenFaktorenLaden(units, settingsUnits)
    End Sub
End Class

' Ausgabe unit list (same target as the Start area's UnitListBuilder).
Friend NotInheritable Class UnitSelectionLoader
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByRef units() As RVent2.obj_Einheit)
        service.EinheitenListeAufbauen(units)
    End Sub
End Class

' Flow field of the fan design form.
Friend NotInheritable Class VolumeControlSlot
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox1
    End Function
End Class

End Namespace
