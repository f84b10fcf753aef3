' Holders of the start-up (AppState, LoginForm): each forwards one call to a .NET or Visual Basic
' member, to a control of one of the program's forms, or to a member of the RVent replacement
' library. The target of each was worked out from all of its call sites.
Imports System.IO
Imports System.Reflection
Imports RVent2

Namespace Ventilation

''' <summary>Opens the project database (RVent2.Ausgabe.ProjektDBOeffnen).</summary>
Friend NotInheritable Class Acorn2
    Friend Shared Function Apply(ByVal service As Ausgabe, ByVal appPath As String, ByVal tag As String, ByVal user As obj_UserData, ByVal limits As DataSet, ByVal limitsAlt As DataSet) As Boolean
        Return service.ProjektDBOeffnen(appPath, tag, user, limits, limitsAlt)
    End Function
End Class

''' <summary>New RVent2.RVent2ClsProjekt.</summary>
Friend NotInheritable Class AmberToken
    Friend Shared Function Invoke() As RVent2ClsProjekt
        Return New RVent2ClsProjekt()
    End Function
End Class

''' <summary>FilePut of an array.</summary>
Friend NotInheritable Class ArrayWriter
    Friend Shared Sub Invoke(ByVal fileNumber As Integer, ByVal value As Array, ByVal recordNumber As Integer, ByVal arrayIsDynamic As Boolean, ByVal stringIsFixedLength As Boolean)
        FileSystem.FilePut(fileNumber, value, recordNumber, arrayIsDynamic, stringIsFixedLength)
    End Sub
End Class

''' <summary>RuntimeHelpers.GetObjectValue, the decompiler's wrapper around object values.</summary>
Friend NotInheritable Class ObjectValueGetter
    Friend Shared Function Invoke(ByVal value As Object) As Object
        Return System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(value)
    End Function
    Friend Shared Function Apply(ByVal value As Object) As Object
        Return Invoke(value)
    End Function
    Friend Shared Function GetSender(ByVal value As Object) As Object
        Return Invoke(value)
    End Function
    Friend Shared Function GetValue(ByVal value As Object) As Object
        Return Invoke(value)
    End Function
    Friend Shared Function InvokeStatic(ByVal value As Object) As Object
        Return Invoke(value)
    End Function
    Friend Shared Function Resolve(ByVal value As Object) As Object
        Return Invoke(value)
    End Function
    Friend Shared Function Run(ByVal value As Object) As Object
        Return Invoke(value)
    End Function
End Class

''' <summary>The chart's horizontal axis picture (scrolls with the horizontal bar only).</summary>
Friend NotInheritable Class ControlHeightAccessor
    Friend Shared Function Invoke(ByVal chart As ImageSelector) As PictureBox
        Return chart.TextH
    End Function
    Friend Shared Function Apply(ByVal chart As ImageSelector) As PictureBox
        Return Invoke(chart)
    End Function
    Friend Shared Function Execute(ByVal chart As ImageSelector) As PictureBox
        Return Invoke(chart)
    End Function
    Friend Shared Function Host(ByVal chart As ImageSelector) As PictureBox
        Return Invoke(chart)
    End Function
End Class

''' <summary>Control.Left set (not a size, despite the name).</summary>
Friend NotInheritable Class LeftSetter
    Friend Shared Sub Invoke(ByVal control As Control, ByVal value As Integer)
        control.Left = value
    End Sub
    Friend Shared Sub Apply(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub Execute(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub Host(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub SetLeft(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
End Class

''' <summary>FilePut of a Date.</summary>
Friend NotInheritable Class DateWriter
    Friend Shared Sub Invoke(ByVal fileNumber As Integer, ByVal value As Date, ByVal recordNumber As Integer)
        FileSystem.FilePut(fileNumber, value, recordNumber)
    End Sub
End Class

''' <summary>Reads the AKZ3 code list (RVent1.Laufrad1.AKZ3Laden).</summary>
Friend NotInheritable Class DriftSignal
    Friend Shared Sub Apply(ByVal impeller As RVent1.Laufrad1, ByRef codes() As obj_AKZ3, ByVal paths As obj_Daten)
        impeller.AKZ3Laden(codes, paths)
    End Sub
End Class

''' <summary>Control.Height set.</summary>
Friend NotInheritable Class DualHolder01
    Friend Shared Sub Invoke(ByVal control As Control, ByVal value As Integer)
        control.Height = value
    End Sub
    Friend Shared Sub Apply(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub ApplyValue(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub Host(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
End Class

''' <summary>Rectangle.Height.</summary>
Friend NotInheritable Class EmberLantern
    Friend Shared Function Invoke(ByVal area As Rectangle) As Integer
        Return area.Height
    End Function
    Friend Shared Function GetHeight(ByVal area As Rectangle) As Integer
        Return Invoke(area)
    End Function
End Class

''' <summary>File.Exists.</summary>
Friend NotInheritable Class FallbackHolder05
    Friend Shared Function Invoke(ByVal path As String) As Boolean
        Return File.Exists(path)
    End Function
    Friend Shared Function Apply(ByVal path As String) As Boolean
        Return Invoke(path)
    End Function
    Friend Shared Function Run(ByVal path As String) As Boolean
        Return Invoke(path)
    End Function
End Class

''' <summary>Opens the fan database (RVent2.Ausgabe.VentilatorDBOeffnen).</summary>
Friend NotInheritable Class FanDatabaseOpener
    Friend Shared Function Apply(ByVal service As Ausgabe, ByVal appPath As String, ByVal tag As String, ByVal user As obj_UserData, ByVal catalog As DataSet, ByVal materials As DataSet) As Boolean
        Return service.VentilatorDBOeffnen(appPath, tag, user, catalog, materials)
    End Function
End Class

''' <summary>Reads the project (fan) table (RVent2.RVent2ClsProjektADO.VentilatorTabelleLesen).</summary>
Friend NotInheritable Class FanTableReader
    Friend Shared Function Apply(ByVal service As RVent2ClsProjektADO, ByVal data As DataSet, ByVal seriesIndex As Integer, ByVal user As obj_UserData, ByVal paths As obj_Daten) As Long
        Return service.VentilatorTabelleLesen(data, seriesIndex, user, paths)
    End Function
End Class

''' <summary>Control.Top get.</summary>
Friend NotInheritable Class Fennel2
    Friend Shared Function Invoke(ByVal control As Control) As Integer
        Return control.Top
    End Function
    Friend Shared Function Apply(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function Execute(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function GetValue(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function Host(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
End Class

''' <summary>FileOpen.</summary>
Friend NotInheritable Class FileOpener
    Friend Shared Sub Invoke(ByVal fileNumber As Integer, ByVal fileName As String, ByVal mode As OpenMode, ByVal access As OpenAccess, ByVal share As OpenShare, ByVal recordLength As Integer)
        FileSystem.FileOpen(fileNumber, fileName, mode, access, share, recordLength)
    End Sub
End Class

''' <summary>Loads the unit table into the settings (RVent2.Ausgabe.EinheitenLaden).</summary>
Friend NotInheritable Class FlintTide
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef settings As obj_Einstellungen)
        service.EinheitenLaden(settings)
    End Sub
End Class

''' <summary>Control.Refresh.</summary>
Friend NotInheritable Class FormRefresher
    Friend Shared Sub Invoke(ByVal control As Control)
        control.Refresh()
    End Sub
    Friend Shared Sub Apply(ByVal control As Control)
        Invoke(control)
    End Sub
    Friend Shared Sub Execute(ByVal control As Control)
        Invoke(control)
    End Sub
    Friend Shared Sub Host(ByVal control As Control)
        Invoke(control)
    End Sub
    Friend Shared Sub Refresh(ByVal control As Control)
        Invoke(control)
    End Sub
End Class

''' <summary>New DataTable.</summary>
Friend NotInheritable Class Gable
    Friend Shared Function Invoke() As DataTable
        Return New DataTable()
    End Function
End Class

''' <summary>DataTableCollection item by name.</summary>
Friend NotInheritable Class Gravel
    Friend Shared Function Invoke(ByVal tables As DataTableCollection, ByVal name As String) As DataTable
        Return tables(name)
    End Function
    Friend Shared Function Apply(ByVal tables As DataTableCollection, ByVal name As String) As DataTable
        Return Invoke(tables, name)
    End Function
    Friend Shared Function Concat(ByVal tables As DataTableCollection, ByVal name As String) As DataTable
        Return Invoke(tables, name)
    End Function
    Friend Shared Function Execute(ByVal tables As DataTableCollection, ByVal name As String) As DataTable
        Return Invoke(tables, name)
    End Function
    Friend Shared Function GetTable(ByVal tables As DataTableCollection, ByVal name As String) As DataTable
        Return Invoke(tables, name)
    End Function
End Class

''' <summary>The main window's CAD toolbar button, enabled when results exist.</summary>
Friend NotInheritable Class HandleSlot010
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSBCAD
    End Function
    Friend Shared Function Apply(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return Invoke(form)
    End Function
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return Invoke(form)
    End Function
End Class

''' <summary>String.Concat of three strings (not Replace).</summary>
Friend NotInheritable Class HandleSlot012
    Friend Shared Function Invoke(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return String.Concat(first, second, third)
    End Function
    Friend Shared Function Apply(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return Invoke(first, second, third)
    End Function
    Friend Shared Function [Call](ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return Invoke(first, second, third)
    End Function
    Friend Shared Function Concat(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return Invoke(first, second, third)
    End Function
    Friend Shared Function Evaluate(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return Invoke(first, second, third)
    End Function
    Friend Shared Function Execute(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return Invoke(first, second, third)
    End Function
    Friend Shared Function FormatText(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return Invoke(first, second, third)
    End Function
    Friend Shared Function ReplaceText(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return Invoke(first, second, third)
    End Function
    Friend Shared Function Run(ByVal first As String, ByVal second As String, ByVal third As String) As String
        Return Invoke(first, second, third)
    End Function
End Class

''' <summary>Application.OpenForms.</summary>
Friend NotInheritable Class HandleSlot054
    Friend Shared Function Invoke() As FormCollection
        Return Application.OpenForms
    End Function
End Class

''' <summary>Element of a two-dimensional array.</summary>
Friend NotInheritable Class HandleSlot065
    Friend Shared Function Invoke(ByVal values As Array, ByVal index1 As Integer, ByVal index2 As Integer) As Object
        Return values.GetValue(index1, index2)
    End Function
    Friend Shared Function Apply(ByVal values As Array, ByVal index1 As Integer, ByVal index2 As Integer) As Object
        Return Invoke(values, index1, index2)
    End Function
    Friend Shared Function Execute(ByVal values As Array, ByVal index1 As Integer, ByVal index2 As Integer) As Object
        Return Invoke(values, index1, index2)
    End Function
End Class

''' <summary>Control.Height get.</summary>
Friend NotInheritable Class HandleSlot092
    Friend Shared Function Invoke(ByVal control As Control) As Integer
        Return control.Height
    End Function
    Friend Shared Function Apply(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function Execute(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function GetHeight(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function Host(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
End Class

''' <summary>FileGet of an array.</summary>
Friend NotInheritable Class HandleSlot111
    Friend Shared Sub Invoke(ByVal fileNumber As Integer, ByRef value As Array, ByVal recordNumber As Integer, ByVal arrayIsDynamic As Boolean, ByVal stringIsFixedLength As Boolean)
        FileSystem.FileGet(fileNumber, value, recordNumber, arrayIsDynamic, stringIsFixedLength)
    End Sub
End Class

''' <summary>String.Concat of four strings.</summary>
Friend NotInheritable Class HandleSlot133
    Friend Shared Function Invoke(ByVal first As String, ByVal second As String, ByVal third As String, ByVal fourth As String) As String
        Return String.Concat(first, second, third, fourth)
    End Function
    Friend Shared Function Concat(ByVal first As String, ByVal second As String, ByVal third As String, ByVal fourth As String) As String
        Return Invoke(first, second, third, fourth)
    End Function
    Friend Shared Function FormatText(ByVal first As String, ByVal second As String, ByVal third As String, ByVal fourth As String) As String
        Return Invoke(first, second, third, fourth)
    End Function
    Friend Shared Function Run(ByVal first As String, ByVal second As String, ByVal third As String, ByVal fourth As String) As String
        Return Invoke(first, second, third, fourth)
    End Function
End Class

''' <summary>New RVent2.Ausgabe.</summary>
Friend NotInheritable Class HarborVault
    Friend Shared Function Invoke() As Ausgabe
        Return New Ausgabe()
    End Function
End Class

''' <summary>Application.Exit.</summary>
Friend NotInheritable Class InstanceHolder0222
    Friend Shared Sub Invoke()
        Application.Exit()
    End Sub
End Class

''' <summary>Rectangle.X.</summary>
Friend NotInheritable Class InstanceHolder0332
    Friend Shared Function Invoke(ByVal area As Rectangle) As Integer
        Return area.X
    End Function
End Class

''' <summary>Form.WindowState get.</summary>
Friend NotInheritable Class InstanceHolder0382
    Friend Shared Function Apply(ByVal form As Form) As FormWindowState
        Return form.WindowState
    End Function
End Class

''' <summary>Strings.Mid.</summary>
Friend NotInheritable Class InstanceHolder0662
    Friend Shared Function Invoke(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
        Return Strings.Mid(text, start, length)
    End Function
    Friend Shared Function Apply(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
        Return Invoke(text, start, length)
    End Function
    Friend Shared Function InvokeStatic(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
        Return Invoke(text, start, length)
    End Function
    Friend Shared Function Run(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
        Return Invoke(text, start, length)
    End Function
End Class

''' <summary>The chart's horizontal scroll bar.</summary>
Friend NotInheritable Class InstanceHolder070
    Friend Shared Function Invoke(ByVal chart As ImageSelector) As HScrollBar
        Return chart.Bild_Scroll_H
    End Function
    Friend Shared Function Apply(ByVal chart As ImageSelector) As HScrollBar
        Return Invoke(chart)
    End Function
    Friend Shared Function Execute(ByVal chart As ImageSelector) As HScrollBar
        Return Invoke(chart)
    End Function
    Friend Shared Function Host(ByVal chart As ImageSelector) As HScrollBar
        Return Invoke(chart)
    End Function
End Class

''' <summary>Form.ShowDialog.</summary>
Friend NotInheritable Class InstanceHolder078
    Friend Shared Function Invoke(ByVal form As Form) As DialogResult
        Return form.ShowDialog()
    End Function
    Friend Shared Function Activate(ByVal form As Form) As DialogResult
        Return Invoke(form)
    End Function
    Friend Shared Function Apply(ByVal form As Form) As DialogResult
        Return Invoke(form)
    End Function
    Friend Shared Function Execute(ByVal form As Form) As DialogResult
        Return Invoke(form)
    End Function
    Friend Shared Function Run(ByVal form As Form) As DialogResult
        Return Invoke(form)
    End Function
End Class

''' <summary>Assembly.GetExecutingAssembly.</summary>
Friend NotInheritable Class InstanceHolder0802
    Friend Shared Function Invoke() As [Assembly]
        Return [Assembly].GetExecutingAssembly()
    End Function
End Class

''' <summary>New RVent2.Rvent2ClassUser.</summary>
Friend NotInheritable Class InstanceHolder0842
    Friend Shared Function Invoke() As Rvent2ClassUser
        Return New Rvent2ClassUser()
    End Function
End Class

''' <summary>DateTime.FromOADate.</summary>
Friend NotInheritable Class InstanceHolder1003
    Friend Shared Function Invoke(ByVal value As Double) As Date
        Return DateTime.FromOADate(value)
    End Function
End Class

''' <summary>FileClose.</summary>
Friend NotInheritable Class InstanceHolder1152
    Friend Shared Sub Invoke(ByVal ParamArray fileNumbers() As Integer)
        FileSystem.FileClose(fileNumbers)
    End Sub
End Class

''' <summary>The chart's main picture (scrolls with both bars).</summary>
Friend NotInheritable Class InstanceHolder136
    Friend Shared Function Invoke(ByVal chart As ImageSelector) As PictureBox
        Return chart.Bild_Liste
    End Function
    Friend Shared Function Apply(ByVal chart As ImageSelector) As PictureBox
        Return Invoke(chart)
    End Function
    Friend Shared Function Execute(ByVal chart As ImageSelector) As PictureBox
        Return Invoke(chart)
    End Function
    Friend Shared Function Host(ByVal chart As ImageSelector) As PictureBox
        Return Invoke(chart)
    End Function
End Class

''' <summary>Builds the series names the user may choose (RVent2.Ausgabe.BaureihenNamenLaden).</summary>
Friend NotInheritable Class InstanceHolder222
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef names() As String, ByVal admin As Boolean, ByVal userSeries() As String, ByVal catalog As DataTable)
        service.BaureihenNamenLaden(names, admin, userSeries, catalog)
    End Sub
End Class

''' <summary>Extends the execution list from a second table (RVent2.Ausgabe.AusfuehrungenErgaenzen).</summary>
Friend NotInheritable Class InstanceHolder97
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef list As obj_AusführungsAuflistung, ByVal table As DataTable)
        service.AusfuehrungenErgaenzen(list, table)
    End Sub
End Class

''' <summary>FileGet of an Integer.</summary>
Friend NotInheritable Class IntegerReader
    Friend Shared Sub Invoke(ByVal fileNumber As Integer, ByRef value As Integer, ByVal recordNumber As Integer)
        FileSystem.FileGet(fileNumber, value, recordNumber)
    End Sub
End Class

''' <summary>FilePut of an Integer.</summary>
Friend NotInheritable Class IntegerWriter
    Friend Shared Sub Invoke(ByVal fileNumber As Integer, ByVal value As Integer, ByVal recordNumber As Integer)
        FileSystem.FilePut(fileNumber, value, recordNumber)
    End Sub
End Class

''' <summary>DataTable.AcceptChanges.</summary>
Friend NotInheritable Class Iris
    Friend Shared Sub Apply(ByVal table As DataTable)
        table.AcceptChanges()
    End Sub
End Class

''' <summary>Form.WindowState set.</summary>
Friend NotInheritable Class IrisVault
    Friend Shared Sub Apply(ByVal form As Form, ByVal state As FormWindowState)
        form.WindowState = state
    End Sub
    Friend Shared Sub SetWindowState(ByVal form As Form, ByVal state As FormWindowState)
        Apply(form, state)
    End Sub
End Class

''' <summary>Control.Width set (not Left, despite the name).</summary>
Friend NotInheritable Class WidthSetter
    Friend Shared Sub Invoke(ByVal control As Control, ByVal value As Integer)
        control.Width = value
    End Sub
    Friend Shared Sub Apply(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub Host(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub SetWidth(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
End Class

''' <summary>Loads the second limit table (RVent2.Ausgabe.GrenzwerteAltLaden).</summary>
Friend NotInheritable Class LimitAltTableLoader
    Friend Shared Function Apply(ByVal service As Ausgabe, ByVal data As DataSet, ByVal paths As obj_Daten) As Long
        Return service.GrenzwerteAltLaden(data, paths)
    End Function
End Class

''' <summary>Loads the limit table (RVent2.Ausgabe.GrenzwerteLaden).</summary>
Friend NotInheritable Class LimitTableLoader
    Friend Shared Function Apply(ByVal service As Ausgabe, ByVal data As DataSet, ByVal paths As obj_Daten) As Long
        Return service.GrenzwerteLaden(data, paths)
    End Function
End Class

''' <summary>Control.Text set (the window title).</summary>
Friend NotInheritable Class LumenToken
    Friend Shared Sub SetFormText(ByVal control As Control, ByVal text As String)
        control.Text = text
    End Sub
End Class

''' <summary>Image.FromStream.</summary>
Friend NotInheritable Class MapleAnchor
    Friend Shared Function Invoke(ByVal stream As Stream) As Image
        Return Image.FromStream(stream)
    End Function
End Class

''' <summary>Reads the price factors (RVent1.Laufrad1.PreiseLaden).</summary>
Friend NotInheritable Class Moss
    Friend Shared Sub Apply(ByVal impeller As RVent1.Laufrad1, ByRef prices() As Decimal, ByVal paths As obj_Daten)
        impeller.PreiseLaden(prices, paths)
    End Sub
End Class

''' <summary>Application.EnableVisualStyles.</summary>
Friend NotInheritable Class NectarToken
    Friend Shared Sub Invoke()
        Application.EnableVisualStyles()
    End Sub
End Class

''' <summary>Strings.Format(Object, String).</summary>
Friend NotInheritable Class ObjectConverter
    Friend Shared Function Invoke(ByVal value As Object, ByVal style As String) As String
        Return Strings.Format(value, style)
    End Function
    Friend Shared Function Apply(ByVal value As Object, ByVal style As String) As String
        Return Invoke(value, style)
    End Function
    Friend Shared Function [Call](ByVal value As Object, ByVal style As String) As String
        Return Invoke(value, style)
    End Function
    Friend Shared Function Execute(ByVal value As Object, ByVal style As String) As String
        Return Invoke(value, style)
    End Function
    Friend Shared Function FormatObject(ByVal value As Object, ByVal style As String) As String
        Return Invoke(value, style)
    End Function
    Friend Shared Function FormatValue(ByVal value As Object, ByVal style As String) As String
        Return Invoke(value, style)
    End Function
    Friend Shared Function InvokeStatic(ByVal value As Object, ByVal style As String) As String
        Return Invoke(value, style)
    End Function
    Friend Shared Function Run(ByVal value As Object, ByVal style As String) As String
        Return Invoke(value, style)
    End Function
End Class

''' <summary>Interaction.MsgBox.</summary>
Friend NotInheritable Class OnyxBeacon
    Friend Shared Function Invoke(ByVal prompt As Object, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As Object = Nothing) As MsgBoxResult
        Return Interaction.MsgBox(prompt, buttons, title)
    End Function
    Friend Shared Function Apply(ByVal prompt As Object, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As Object = Nothing) As MsgBoxResult
        Return Invoke(prompt, buttons, title)
    End Function
    Friend Shared Function Run(ByVal prompt As Object, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As Object = Nothing) As MsgBoxResult
        Return Invoke(prompt, buttons, title)
    End Function
    Friend Shared Function ShowMessage(ByVal prompt As Object, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As Object = Nothing) As MsgBoxResult
        Return Invoke(prompt, buttons, title)
    End Function
End Class

''' <summary>Fills the paths from the setup data (RVent2.Ausgabe.PfadeLaden).</summary>
Friend NotInheritable Class PathLoader
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef paths As obj_Daten)
        service.PfadeLaden(paths)
    End Sub
End Class

''' <summary>FilePut of a record (structure).</summary>
Friend NotInheritable Class RecordWriter
    Friend Shared Sub Invoke(ByVal fileNumber As Integer, ByVal value As ValueType, ByVal recordNumber As Integer)
        FileSystem.FilePut(fileNumber, value, recordNumber)
    End Sub
End Class

''' <summary>Rectangle.Width.</summary>
Friend NotInheritable Class RectangleWidthReader
    Friend Shared Function Invoke(ByVal area As Rectangle) As Integer
        Return area.Width
    End Function
End Class

''' <summary>New DataSet.</summary>
Friend NotInheritable Class Reed
    Friend Shared Function Invoke() As DataSet
        Return New DataSet()
    End Function
    Friend Shared Function GetValue() As DataSet
        Return Invoke()
    End Function
End Class

''' <summary>Assembly.GetManifestResourceStream.</summary>
Friend NotInheritable Class ResourceStreamReader
    Friend Shared Function Apply(ByVal source As [Assembly], ByVal name As String) As Stream
        Return source.GetManifestResourceStream(name)
    End Function
End Class

''' <summary>Screen.AllScreens.</summary>
Friend NotInheritable Class ScreenListProvider
    Friend Shared Function Invoke() As Screen()
        Return Screen.AllScreens
    End Function
End Class

''' <summary>Reads the company list (RVent2.RVent2ClsProjektADO.FirmenLaden).</summary>
Friend NotInheritable Class SelfHolder030
    Friend Shared Sub Apply(ByVal service As RVent2ClsProjektADO, ByRef companies() As obj_Firma, ByVal paths As obj_Daten)
        service.FirmenLaden(companies, paths)
    End Sub
End Class

''' <summary>ToolStripItem.Enabled set.</summary>
Friend NotInheritable Class SelfHolder091
    Friend Shared Sub Invoke(ByVal item As ToolStripItem, ByVal value As Boolean)
        item.Enabled = value
    End Sub
    Friend Shared Sub Apply(ByVal item As ToolStripItem, ByVal value As Boolean)
        Invoke(item, value)
    End Sub
    Friend Shared Sub SetState(ByVal item As ToolStripItem, ByVal value As Boolean)
        Invoke(item, value)
    End Sub
End Class

''' <summary>Control.Top set.</summary>
Friend NotInheritable Class SelfHolder104
    Friend Shared Sub Invoke(ByVal control As Control, ByVal value As Integer)
        control.Top = value
    End Sub
    Friend Shared Sub Apply(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub ApplyValue(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub Execute(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
    Friend Shared Sub Host(ByVal control As Control, ByVal value As Integer)
        Invoke(control, value)
    End Sub
End Class

''' <summary>String.Concat of two strings.</summary>
Friend NotInheritable Class SelfHolder110
    Friend Shared Function FormatText(ByVal first As String, ByVal second As String) As String
        Return String.Concat(first, second)
    End Function
    Friend Shared Function InvokeStatic(ByVal first As String, ByVal second As String) As String
        Return FormatText(first, second)
    End Function
    Friend Shared Function Run(ByVal first As String, ByVal second As String) As String
        Return FormatText(first, second)
    End Function
End Class

''' <summary>Directory.Exists.</summary>
Friend NotInheritable Class SelfHolder111
    Friend Shared Function Invoke(ByVal path As String) As Boolean
        Return Directory.Exists(path)
    End Function
End Class

''' <summary>Signs the user in (RVent2.Rvent2ClassUser.Login, called plainly in LoginForm).</summary>
Friend NotInheritable Class SelfHolder125
    Friend Shared Sub Apply(ByVal service As Rvent2ClassUser, ByRef user As obj_UserData, ByVal paths As obj_Daten, ByRef baseTimeStamp As Double, ByRef representatives() As obj_Vertretung, ByVal byAccount As Boolean, ByVal keepStatus As Boolean)
        service.Login(user, paths, baseTimeStamp, representatives, byAccount, keepStatus)
    End Sub
End Class

''' <summary>The chart's vertical axis picture (scrolls with the vertical bar only).</summary>
Friend NotInheritable Class SelfHolder136
    Friend Shared Function Invoke(ByVal chart As ImageSelector) As PictureBox
        Return chart.TextV
    End Function
    Friend Shared Function Apply(ByVal chart As ImageSelector) As PictureBox
        Return Invoke(chart)
    End Function
    Friend Shared Function Execute(ByVal chart As ImageSelector) As PictureBox
        Return Invoke(chart)
    End Function
    Friend Shared Function Host(ByVal chart As ImageSelector) As PictureBox
        Return Invoke(chart)
    End Function
End Class

''' <summary>FileGet of a record (structure).</summary>
Friend NotInheritable Class SelfHolder148
    Friend Shared Sub Invoke(ByVal fileNumber As Integer, ByRef value As ValueType, ByVal recordNumber As Integer)
        FileSystem.FileGet(fileNumber, value, recordNumber)
    End Sub
End Class

''' <summary>Strings.UCase, the same normalisation for both names of a comparison.</summary>
Friend NotInheritable Class Sentinel0154
    Friend Shared Function Invoke(ByVal text As String) As String
        Return Strings.UCase(text)
    End Function
End Class

''' <summary>Screen.Bounds.</summary>
Friend NotInheritable Class Sentinel0293
    Friend Shared Function Apply(ByVal display As Screen) As Rectangle
        Return display.Bounds
    End Function
End Class

''' <summary>Encodes or decodes a user field in place with a key (RVent2.Rvent2ClassUser.Codieren).</summary>
Friend NotInheritable Class Sentinel040
    Friend Shared Sub Apply(ByVal service As Rvent2ClassUser, ByRef text As String, ByVal key As String, ByVal decode As Boolean)
        service.Codieren(text, key, decode)
    End Sub
End Class

''' <summary>Control.Name.</summary>
Friend NotInheritable Class Sentinel0414
    Friend Shared Function Apply(ByVal control As Control) As String
        Return control.Name
    End Function
    Friend Shared Function GetName(ByVal control As Control) As String
        Return Apply(control)
    End Function
    Friend Shared Function Invoke(ByVal control As Control) As String
        Return Apply(control)
    End Function
    Friend Shared Function Read(ByVal control As Control) As String
        Return Apply(control)
    End Function
    Friend Shared Function Run(ByVal control As Control) As String
        Return Apply(control)
    End Function
End Class

''' <summary>String.Concat of a string array.</summary>
Friend NotInheritable Class Sentinel073
    Friend Shared Function Invoke(ByVal parts() As String) As String
        Return String.Concat(parts)
    End Function
    Friend Shared Function Apply(ByVal parts() As String) As String
        Return Invoke(parts)
    End Function
    Friend Shared Function FormatText(ByVal parts() As String) As String
        Return Invoke(parts)
    End Function
    Friend Shared Function Join(ByVal parts() As String) As String
        Return Invoke(parts)
    End Function
    Friend Shared Function JoinTexts(ByVal parts() As String) As String
        Return Invoke(parts)
    End Function
    Friend Shared Function Run(ByVal parts() As String) As String
        Return Invoke(parts)
    End Function
End Class

''' <summary>Rectangle.Y.</summary>
Friend NotInheritable Class Sentinel076
    Friend Shared Function Invoke(ByVal area As Rectangle) As Integer
        Return area.Y
    End Function
End Class

''' <summary>Reads the characteristic value types (RVent2.Ausgabe.KennwerteLaden).</summary>
Friend NotInheritable Class Sentinel080
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef values() As obj_Kennwerte, ByVal table As DataTable)
        service.KennwerteLaden(values, table)
    End Sub
End Class

''' <summary>Conversion.Val.</summary>
Friend NotInheritable Class Sentinel0802
    Friend Shared Function Invoke(ByVal value As Object) As Double
        Return Conversion.Val(value)
    End Function
    Friend Shared Function Execute(ByVal value As Object) As Double
        Return Invoke(value)
    End Function
    Friend Shared Function Run(ByVal value As Object) As Double
        Return Invoke(value)
    End Function
    Friend Shared Function ToInteger(ByVal value As Object) As Double
        Return Invoke(value)
    End Function
End Class

''' <summary>Directory.CreateDirectory.</summary>
Friend NotInheritable Class Sentinel0813
    Friend Shared Sub Invoke(ByVal path As String)
        Directory.CreateDirectory(path)
    End Sub
End Class

''' <summary>Loads the fan catalogue (RVent2.Ausgabe.KatalogLaden).</summary>
Friend NotInheritable Class Sentinel092
    Friend Shared Function Apply(ByVal service As Ausgabe, ByVal catalog As DataSet, ByVal paths As obj_Daten) As Long
        Return service.KatalogLaden(catalog, paths)
    End Function
End Class

''' <summary>Reads the nozzle list (RVent1.Laufrad1.DuesenLaden).</summary>
Friend NotInheritable Class Sentinel1284
    Friend Shared Sub Apply(ByVal impeller As RVent1.Laufrad1, ByRef nozzles() As obj_Düse, ByVal paths As obj_Daten)
        impeller.DuesenLaden(nozzles, paths)
    End Sub
End Class

''' <summary>Reads the language list into the settings (RVent2.Ausgabe.SprachenLaden).</summary>
Friend NotInheritable Class Sentinel130
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef settings As obj_Einstellungen, ByVal table As DataTable)
        service.SprachenLaden(settings, table)
    End Sub
End Class

''' <summary>DateTime.Compare.</summary>
Friend NotInheritable Class Sentinel1403
    Friend Shared Function Invoke(ByVal first As Date, ByVal second As Date) As Integer
        Return DateTime.Compare(first, second)
    End Function
End Class

''' <summary>New RVent1.Laufrad1.</summary>
Friend NotInheritable Class Sentinel1404
    Friend Shared Function Invoke() As RVent1.Laufrad1
        Return New RVent1.Laufrad1()
    End Function
    Friend Shared Function Apply() As RVent1.Laufrad1
        Return Invoke()
    End Function
    Friend Shared Function CreateImpeller() As RVent1.Laufrad1
        Return Invoke()
    End Function
    Friend Shared Function GetValue() As RVent1.Laufrad1
        Return Invoke()
    End Function
End Class

''' <summary>The chart's vertical scroll bar.</summary>
Friend NotInheritable Class Sentinel1463
    Friend Shared Function Invoke(ByVal chart As ImageSelector) As VScrollBar
        Return chart.Bild_Scroll_V
    End Function
    Friend Shared Function Apply(ByVal chart As ImageSelector) As VScrollBar
        Return Invoke(chart)
    End Function
    Friend Shared Function Execute(ByVal chart As ImageSelector) As VScrollBar
        Return Invoke(chart)
    End Function
    Friend Shared Function Host(ByVal chart As ImageSelector) As VScrollBar
        Return Invoke(chart)
    End Function
End Class

''' <summary>DateTime.Now.</summary>
Friend NotInheritable Class Sentinel155
    Friend Shared Function Invoke() As Date
        Return DateTime.Now
    End Function
    Friend Shared Function Apply() As Date
        Return Invoke()
    End Function
    Friend Shared Function GetValue() As Date
        Return Invoke()
    End Function
    Friend Shared Function InvokeStatic() As Date
        Return Invoke()
    End Function
End Class

''' <summary>Reads the weight matrix (RVent1.Laufrad1.GewichtsmatrixLaden).</summary>
Friend NotInheritable Class SentinelHolder001
    Friend Shared Sub Apply(ByVal impeller As RVent1.Laufrad1, ByRef matrix(,) As Decimal, ByVal paths As obj_Daten)
        impeller.GewichtsmatrixLaden(matrix, paths)
    End Sub
End Class

''' <summary>Assembly.FullName.</summary>
Friend NotInheritable Class SentinelHolder041
    Friend Shared Function Apply(ByVal source As [Assembly]) As String
        Return source.FullName
    End Function
End Class

''' <summary>DataSet.Tables.</summary>
Friend NotInheritable Class SentinelHolder065
    Friend Shared Function Invoke(ByVal data As DataSet) As DataTableCollection
        Return data.Tables
    End Function
    Friend Shared Function Apply(ByVal data As DataSet) As DataTableCollection
        Return Invoke(data)
    End Function
    Friend Shared Function Execute(ByVal data As DataSet) As DataTableCollection
        Return Invoke(data)
    End Function
    Friend Shared Function GetPath(ByVal data As DataSet) As DataTableCollection
        Return Invoke(data)
    End Function
    Friend Shared Function GetTables(ByVal data As DataSet) As DataTableCollection
        Return Invoke(data)
    End Function
End Class

''' <summary>Application.Run with the main form.</summary>
Friend NotInheritable Class SentinelHolder091
    Friend Shared Sub Invoke(ByVal mainForm As Form)
        Application.Run(mainForm)
    End Sub
End Class

''' <summary>FileSystem.FreeFile.</summary>
Friend NotInheritable Class SentinelHolder129
    Friend Shared Function Invoke() As Integer
        Return FileSystem.FreeFile()
    End Function
End Class

''' <summary>Information.UBound.</summary>
Friend NotInheritable Class SentinelHolder141
    Friend Shared Function Invoke(ByVal values As Array, ByVal rank As Integer) As Integer
        Return Information.UBound(values, rank)
    End Function
    Friend Shared Function Apply(ByVal values As Array, ByVal rank As Integer) As Integer
        Return Invoke(values, rank)
    End Function
    Friend Shared Function Evaluate(ByVal values As Array, ByVal rank As Integer) As Integer
        Return Invoke(values, rank)
    End Function
    Friend Shared Function Execute(ByVal values As Array, ByVal rank As Integer) As Integer
        Return Invoke(values, rank)
    End Function
    Friend Shared Function GetBound(ByVal values As Array, ByVal rank As Integer) As Integer
        Return Invoke(values, rank)
    End Function
    Friend Shared Function GetUpperBound(ByVal values As Array, ByVal rank As Integer) As Integer
        Return Invoke(values, rank)
    End Function
    Friend Shared Function InvokeStatic(ByVal values As Array, ByVal rank As Integer) As Integer
        Return Invoke(values, rank)
    End Function
    Friend Shared Function Run(ByVal values As Array, ByVal rank As Integer) As Integer
        Return Invoke(values, rank)
    End Function
    Friend Shared Function UpperBound(ByVal values As Array, ByVal rank As Integer) As Integer
        Return Invoke(values, rank)
    End Function
End Class

''' <summary>The End statement (ProjectData.EndApp).</summary>
Friend NotInheritable Class SentinelHolder149
    Friend Shared Sub Invoke()
        End
    End Sub
    Friend Shared Sub Run()
        Invoke()
    End Sub
End Class

''' <summary>Reads the series groups (RVent2.Ausgabe.BaureihenGruppenLaden).</summary>
Friend NotInheritable Class Sequoia
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef groups() As obj_Baureihengruppierung, ByVal table As DataTable)
        service.BaureihenGruppenLaden(groups, table)
    End Sub
End Class

''' <summary>Loads the caption texts for the screen and print languages (RVent2.Ausgabe.TexteLaden).</summary>
Friend NotInheritable Class SettingsSaver
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef settings As obj_Einstellungen, ByVal mode As Integer, ByVal table As DataTable)
        service.TexteLaden(settings, mode, table)
    End Sub
    Friend Shared Sub Execute(ByVal service As Ausgabe, ByRef settings As obj_Einstellungen, ByVal mode As Integer, ByVal table As DataTable)
        Apply(service, settings, mode, table)
    End Sub
    Friend Shared Sub Invoke(ByVal service As Ausgabe, ByRef settings As obj_Einstellungen, ByVal mode As Integer, ByVal table As DataTable)
        Apply(service, settings, mode, table)
    End Sub
End Class

''' <summary>ScrollBar.Value get.</summary>
Friend NotInheritable Class SingletonHolder0042
    Friend Shared Function Invoke(ByVal bar As ScrollBar) As Integer
        Return bar.Value
    End Function
    Friend Shared Function Apply(ByVal bar As ScrollBar) As Integer
        Return Invoke(bar)
    End Function
    Friend Shared Function Execute(ByVal bar As ScrollBar) As Integer
        Return Invoke(bar)
    End Function
    Friend Shared Function Host(ByVal bar As ScrollBar) As Integer
        Return Invoke(bar)
    End Function
End Class

''' <summary>Operators.CompareString (0 when equal).</summary>
Friend NotInheritable Class SingletonHolder0102
    Friend Shared Function Invoke(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(left, right, textCompare)
    End Function
    Friend Shared Function Apply(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Invoke(left, right, textCompare)
    End Function
    Friend Shared Function [Call](ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Invoke(left, right, textCompare)
    End Function
    Friend Shared Function Compare(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Invoke(left, right, textCompare)
    End Function
    Friend Shared Function CompareText(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Invoke(left, right, textCompare)
    End Function
    Friend Shared Function Evaluate(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Invoke(left, right, textCompare)
    End Function
    Friend Shared Function Execute(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Invoke(left, right, textCompare)
    End Function
    Friend Shared Function GetValue(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Invoke(left, right, textCompare)
    End Function
    Friend Shared Function InvokeStatic(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Invoke(left, right, textCompare)
    End Function
    Friend Shared Function Run(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
        Return Invoke(left, right, textCompare)
    End Function
End Class

''' <summary>Loads the text tables of the material data set (RVent2.Ausgabe.TextDatenLaden).</summary>
Friend NotInheritable Class SingletonHolder018
    Friend Shared Function Apply(ByVal service As Ausgabe, ByVal materials As DataSet, ByVal paths As obj_Daten) As Long
        Return service.TextDatenLaden(materials, paths)
    End Function
End Class

''' <summary>ScrollBar.Value set.</summary>
Friend NotInheritable Class SingletonHolder025
    Friend Shared Sub Apply(ByVal bar As ScrollBar, ByVal value As Integer)
        bar.Value = value
    End Sub
    Friend Shared Sub Execute(ByVal bar As ScrollBar, ByVal value As Integer)
        Apply(bar, value)
    End Sub
    Friend Shared Sub Host(ByVal bar As ScrollBar, ByVal value As Integer)
        Apply(bar, value)
    End Sub
End Class

''' <summary>New RVent2.RVent2ClsProjektADO.</summary>
Friend NotInheritable Class SingletonHolder031
    Friend Shared Function Invoke() As RVent2ClsProjektADO
        Return New RVent2ClsProjektADO()
    End Function
End Class

''' <summary>Checks the data access (RVent2.Ausgabe.DatenzugriffPruefen).</summary>
Friend NotInheritable Class SingletonHolder037
    Friend Shared Function Apply(ByVal service As Ausgabe, ByVal paths As obj_Daten) As Long
        Return service.DatenzugriffPruefen(paths)
    End Function
End Class

''' <summary>Control.Left get.</summary>
Friend NotInheritable Class SingletonHolder0412
    Friend Shared Function Invoke(ByVal control As Control) As Integer
        Return control.Left
    End Function
    Friend Shared Function Apply(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function Execute(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function GetValue(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function Host(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
End Class

''' <summary>Reads the material list (RVent1.Laufrad1.WerkstoffeLaden).</summary>
Friend NotInheritable Class SingletonHolder081
    Friend Shared Sub Apply(ByVal impeller As RVent1.Laufrad1, ByRef materials() As obj_Werkstoff, ByVal paths As obj_Daten)
        impeller.WerkstoffeLaden(materials, paths)
    End Sub
End Class

''' <summary>Builds the execution list (RVent2.Ausgabe.AusfuehrungenLaden).</summary>
Friend NotInheritable Class SingletonHolder084
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef list As obj_AusführungsAuflistung, ByVal table As DataTable)
        service.AusfuehrungenLaden(list, table)
    End Sub
End Class

''' <summary>Queries the catalogue for the fans of a specification (RVent2.Ausgabe.VentilatorenAbfragen).</summary>
Friend NotInheritable Class SingletonHolder099
    Friend Shared Function Apply(ByVal service As Ausgabe, ByRef specifications() As obj_VorgabeListe, ByRef fans As obj_VentListe, ByVal admin As Boolean, ByVal unreleasedRight As Boolean, ByVal catalog As DataTable, ByVal checkRelease As Boolean, ByVal paths As obj_Daten, ByVal filter As String) As Integer
        Return service.VentilatorenAbfragen(specifications, fans, admin, unreleasedRight, catalog, checkRelease, paths, filter)
    End Function
End Class

''' <summary>Control.Width get.</summary>
Friend NotInheritable Class SingletonHolder0992
    Friend Shared Function Invoke(ByVal control As Control) As Integer
        Return control.Width
    End Function
    Friend Shared Function Apply(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function Execute(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function GetWidth(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
    Friend Shared Function Host(ByVal control As Control) As Integer
        Return Invoke(control)
    End Function
End Class

''' <summary>DataTable.Copy.</summary>
Friend NotInheritable Class SingletonHolder1292
    Friend Shared Function Apply(ByVal table As DataTable) As DataTable
        Return table.Copy()
    End Function
End Class

''' <summary>Conversion.Str (used with Trim, the Trim(Str(x)) idiom).</summary>
Friend NotInheritable Class SingletonHolder133
    Friend Shared Function Invoke(ByVal value As Object) As String
        Return Conversion.Str(value)
    End Function
    Friend Shared Function Apply(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Convert(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function ConvertValue(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Execute(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function FormatText(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function InvokeStatic(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function ToText(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Format(ByVal value As Object) As String
        Return Invoke(value)
    End Function
End Class

''' <summary>Component.Dispose of a form or control.</summary>
Friend NotInheritable Class SingletonHolder135
    Friend Shared Sub Apply(ByVal control As Control)
        control.Dispose()
    End Sub
    Friend Shared Sub DisposeForm(ByVal control As Control)
        Apply(control)
    End Sub
    Friend Shared Sub Invoke(ByVal control As Control)
        Apply(control)
    End Sub
    Friend Shared Sub Process(ByVal control As Control)
        Apply(control)
    End Sub
    Friend Shared Sub Run(ByVal control As Control)
        Apply(control)
    End Sub
End Class

''' <summary>FileGet of a Date.</summary>
Friend NotInheritable Class SingletonHolder1412
    Friend Shared Sub Invoke(ByVal fileNumber As Integer, ByRef value As Date, ByVal recordNumber As Integer)
        FileSystem.FileGet(fileNumber, value, recordNumber)
    End Sub
End Class

''' <summary>Reads the price matrix (RVent1.Laufrad1.PreismatrixLaden).</summary>
Friend NotInheritable Class SingletonHolder147
    Friend Shared Sub Apply(ByVal impeller As RVent1.Laufrad1, ByRef matrix(,) As Decimal, ByVal paths As obj_Daten)
        impeller.PreismatrixLaden(matrix, paths)
    End Sub
End Class

''' <summary>Runs first in Main, before any window exists: the text rendering default that
''' Windows Forms needs set before the first window is created.</summary>
Friend NotInheritable Class StartupHook
    Friend Shared Sub Initialize()
        Application.SetCompatibleTextRenderingDefault(False)
    End Sub
End Class

''' <summary>Conversions.ToString (CStr of an object).</summary>
Friend NotInheritable Class StringConvert
    Friend Shared Function Invoke(ByVal value As Object) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
    Friend Shared Function Apply(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Convert(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Execute(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Run(ByVal value As Object) As String
        Return Invoke(value)
    End Function
End Class

''' <summary>Strings.Trim.</summary>
Friend NotInheritable Class TextFormatter
    Friend Shared Function Invoke(ByVal text As String) As String
        Return Strings.Trim(text)
    End Function
    Friend Shared Function Apply(ByVal text As String) As String
        Return Invoke(text)
    End Function
    Friend Shared Function Execute(ByVal text As String) As String
        Return Invoke(text)
    End Function
    Friend Shared Function Format(ByVal text As String) As String
        Return Invoke(text)
    End Function
    Friend Shared Function FormatText(ByVal text As String) As String
        Return Invoke(text)
    End Function
    Friend Shared Function FormatValue(ByVal text As String) As String
        Return Invoke(text)
    End Function
    Friend Shared Function InvokeStatic(ByVal text As String) As String
        Return Invoke(text)
    End Function
    Friend Shared Function Run(ByVal text As String) As String
        Return Invoke(text)
    End Function
End Class

''' <summary>Sets the factors of a unit selection from the unit table (RVent2.Ausgabe.EinheitenFaktorenLaden).</summary>
Friend NotInheritable Class UnitFactorLoader
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef selection() As obj_Einheit, ByVal units() As obj_Einheit)
        service.EinheitenFaktorenLaden(selection, units)
    End Sub
End Class

''' <summary>Builds a point's unit selection with the default units (RVent2.Ausgabe.EinheitenListeAufbauen).</summary>
Friend NotInheritable Class UnitListBuilder
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef selection() As obj_Einheit)
        service.EinheitenListeAufbauen(selection)
    End Sub
End Class

''' <summary>Opens the user database (RVent2.Ausgabe.UserDBOeffnen).</summary>
Friend NotInheritable Class UserDatabaseOpener
    Friend Shared Function Apply(ByVal service As Ausgabe, ByVal appPath As String, ByVal tag As String, ByVal user As obj_UserData, ByVal controlData As DataSet) As Boolean
        Return service.UserDBOeffnen(appPath, tag, user, controlData)
    End Function
End Class

''' <summary>My.User.InitializeWithWindowsUser, as the Visual Basic application start does.</summary>
Friend NotInheritable Class UserInitializer
    Friend Shared Sub Apply(ByVal user As Microsoft.VisualBasic.ApplicationServices.User)
        user.InitializeWithWindowsUser()
    End Sub
End Class

''' <summary>Reads the price list (RVent2.Ausgabe.PreislisteLaden).</summary>
Friend NotInheritable Class Wattle
    Friend Shared Sub Apply(ByVal service As Ausgabe, ByRef list As Obj_Preisliste, ByVal table As DataTable)
        service.PreislisteLaden(list, table)
    End Sub
End Class

End Namespace
