Imports System.Windows.Forms

Namespace Ventilation

Friend NotInheritable Class BoundsReader
    Friend Shared Function GetBounds(ByVal screen As Screen) As Rectangle
        Return screen.WorkingArea
    End Function
End Class

Friend NotInheritable Class CedarLedger
    Friend Shared Function Invoke(ByVal value As Object) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
    Friend Shared Function ToText(ByVal value As Object) As String
        Return Invoke(value)
    End Function
    Friend Shared Function Fetch(ByVal value As Object) As String
        Return Invoke(value)
    End Function
End Class

''' <summary>
''' Enabled of a control or toolbar item (ImageSelector enables its scroll bars with it).
''' </summary>
Friend NotInheritable Class ControlEnabler
    Friend Shared Sub Host(ByVal target As Object, ByVal value As Boolean)
        target.Enabled = value
    End Sub
    Friend Shared Sub SetEnabled(ByVal target As Object, ByVal value As Boolean)
        Host(target, value)
    End Sub
End Class

Friend NotInheritable Class ToolStripItemWidthSetter
    Friend Shared Sub Invoke(ByVal item As ToolStripItem, ByVal value As Integer)
        item.Width = value
    End Sub
End Class

Friend NotInheritable Class Elm2
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripLabel
        Return form.TSBLblProjekt
    End Function
    Friend Shared Function GetLabel(ByVal form As TELSANIX.FrmAnzeige) As ToolStripLabel
        Return GetControl(form)
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripLabel
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class EmberVault
    Friend Shared Function GetHeaderLabel(ByVal form As TELSANIX.FrmAnzeige) As MenuItem
        Return form.M_Lang
    End Function
End Class

Friend NotInheritable Class EnabledSetter
    Friend Shared Sub Invoke(ByVal item As ToolStripItem, ByVal value As Boolean)
        item.Enabled = value
    End Sub
End Class

Friend NotInheritable Class ExtraLocator
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSBHilfe
    End Function
End Class

Friend NotInheritable Class FieldReader
    Friend Shared Function Read(ByVal value As Object) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
End Class

Friend NotInheritable Class AllPointsBoxAccessor
    Friend Shared Function GetControl(ByVal selector As ImageSelector) As CheckBox
        Return selector.ChkAlle
    End Function
    Friend Shared Function Invoke(ByVal selector As ImageSelector) As CheckBox
        Return GetControl(selector)
    End Function
End Class

Friend NotInheritable Class Gale
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB30
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class GaleVault
    Friend Shared Sub SetLabelText(ByVal item As Object, ByVal text As String)
        item.Text = text
    End Sub
End Class

Friend NotInheritable Class HandleSlot020
    Friend Shared Function GetText() As String
        Return Application.ProductVersion
    End Function
    Friend Shared Function GetVersion() As String
        Return GetText()
    End Function
End Class

Friend NotInheritable Class HandleSlot031
    Friend Shared Sub Invoke(ByVal item As ToolStripItem, ByVal value As Object)
        item.Tag = value
    End Sub
End Class

''' <summary>Rectangle.Width read (RestoreWindowLayout centres the window horizontally with it).</summary>
Friend NotInheritable Class AreaWidthReader
    Friend Shared Function GetWidth(ByVal area As Rectangle) As Integer
        Return area.Width
    End Function
End Class

Friend NotInheritable Class Heron
    Friend Shared Sub Assign(ByVal item As MenuItem, ByVal value As Integer)
        item.MergeOrder = value
    End Sub
End Class

Friend NotInheritable Class Hub
    Friend Shared Sub Apply(ByVal target As Control, ByVal value As Boolean)
        target.Visible = value
    End Sub
    Friend Shared Sub Host(ByVal target As Control, ByVal value As Boolean)
        Apply(target, value)
    End Sub
    Friend Shared Sub Invoke(ByVal target As Control, ByVal value As Boolean)
        Apply(target, value)
    End Sub
    Friend Shared Sub SetVisible(ByVal target As Control, ByVal value As Boolean)
        Apply(target, value)
    End Sub
End Class

Friend NotInheritable Class InstanceHolder019
    Friend Shared Sub Run(ByVal form As Form)
        form.Close()
    End Sub
    Friend Shared Sub Invoke(ByVal form As Form)
        Run(form)
    End Sub
End Class

Friend NotInheritable Class InstanceHolder0402
    Friend Shared Sub Apply(ByVal box As PictureBox, ByVal image As Image)
        box.Image = image
    End Sub
    Friend Shared Sub Execute(ByVal box As PictureBox, ByVal image As Image)
        Apply(box, image)
    End Sub
    Friend Shared Sub Host(ByVal box As PictureBox, ByVal image As Image)
        Apply(box, image)
    End Sub
    Friend Shared Sub Invoke(ByVal box As PictureBox, ByVal image As Image)
        Apply(box, image)
    End Sub
    Friend Shared Sub SetImage(ByVal box As PictureBox, ByVal image As Image)
        Apply(box, image)
    End Sub
End Class

Friend NotInheritable Class InstanceHolder042
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripLabel
        Return form.TSBLblPrj
    End Function
End Class

Friend NotInheritable Class InstanceHolder07
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB22
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class InstanceHolder0722
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB20
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class InstanceHolder0852
    Friend Shared Sub SetText(ByVal panel As StatusBarPanel, ByVal text As String)
        panel.Text = text
    End Sub
End Class

Friend NotInheritable Class InstanceHolder1043
    Friend Shared Sub Apply(ByVal form As Form)
        form.Activate()
    End Sub
End Class

Friend NotInheritable Class InstanceHolder108
    Friend Shared Function GetPanels(ByVal bar As StatusBar) As StatusBar.StatusBarPanelCollection
        Return bar.Panels
    End Function
End Class

Friend NotInheritable Class InstanceHolder114
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSBPrjDelete
    End Function
End Class

Friend NotInheritable Class InstanceHolder1173
    Friend Shared Function Add(ByVal items As Menu.MenuItemCollection, ByVal text As String, ByVal onClick As EventHandler) As MenuItem
        Return items.Add(text, onClick)
    End Function
End Class

Friend NotInheritable Class InstanceHolder125
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB32
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class InstanceHolder1292
    Friend Shared Function Parse(ByVal text As String) As Double
        Return Conversion.Val(text)
    End Function
    Friend Shared Function Invoke(ByVal text As String) As Double
        Return Parse(text)
    End Function
    Friend Shared Function Execute(ByVal text As String) As Double
        Return Parse(text)
    End Function
    Friend Shared Function ToDouble(ByVal text As String) As Double
        Return Invoke(text)
    End Function
    Friend Shared Function Apply(ByVal text As String) As Double
        Return Parse(text)
    End Function
End Class

Friend NotInheritable Class InstanceHolder1502
    Friend Shared Sub Invoke(ByVal item As ToolStripItem, ByVal value As Boolean)
        item.AutoSize = value
    End Sub
End Class

Friend NotInheritable Class InstanceHolder192
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As Panel
        Return form._mainPanel
    End Function
End Class

Friend NotInheritable Class InstanceHolder44
    Friend Shared Sub Apply(ByVal item As MenuItem, ByVal value As Boolean)
        item.Checked = value
    End Sub
    Friend Shared Sub Invoke(ByVal item As MenuItem, ByVal value As Boolean)
        Apply(item, value)
    End Sub
End Class

Friend NotInheritable Class InstanceHolder58
    Friend Shared Sub Invoke(ByVal strip As ToolStrip, ByVal images As ImageList)
        strip.ImageList = images
    End Sub
End Class

Friend NotInheritable Class InstanceHolder75
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As StatusBar
        Return form.StatusBar1
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As StatusBar
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class InstanceHolder99
    Friend Shared Function GetPanel(ByVal panels As StatusBar.StatusBarPanelCollection, ByVal index As Integer) As StatusBarPanel
        Return panels(index)
    End Function
End Class

''' <summary>
''' Adds an item to a collection (a ComboBox list in FrmEingabe).
''' </summary>
Friend NotInheritable Class ItemAdder
    Friend Shared Sub Invoke(ByVal items As Object, ByVal item As Object)
        items.Add(item)
    End Sub
End Class

''' <summary>
''' First step of HandleFormLoad: shows the window, so the status text refreshed next is seen
''' while the settings load.
''' </summary>
Friend NotInheritable Class Jasmine
    Friend Shared Sub Apply(ByVal form As Form)
        form.Show()
    End Sub
End Class

''' <summary>
''' Reloads the captions of the chosen language; the same call as SettingsSaver at start-up.
''' </summary>
Friend NotInheritable Class LanguageApplier
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByRef settings As RVent2.obj_Einstellungen, ByVal mode As Integer, ByVal table As DataTable)
        SettingsSaver.Apply(service, settings, mode, table)
    End Sub
End Class

Friend NotInheritable Class MapleLedger
    Friend Shared Function GetCount(ByVal items As Menu.MenuItemCollection) As Integer
        Return items.Count
    End Function
End Class

Friend NotInheritable Class MenuItemsAccessor
    Friend Shared Function GetItems(ByVal item As MenuItem) As Menu.MenuItemCollection
        Return item.MenuItems
    End Function
    Friend Shared Function Invoke(ByVal item As MenuItem) As Menu.MenuItemCollection
        Return GetItems(item)
    End Function
End Class

Friend NotInheritable Class OnyxMarker
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB11
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class Orchid
    Friend Shared Function Invoke(ByVal item As MenuItem) As Object
        Return item.Tag
    End Function
End Class

''' <summary>
''' The chart control's horizontal scale strip, one of the heights OnFormResize adds up.
''' </summary>
Friend NotInheritable Class TextHAccessor
    Friend Shared Function Invoke(ByVal selector As ImageSelector) As PictureBox
        Return selector.TextH
    End Function
End Class

Friend NotInheritable Class RowReader
    Friend Shared Function GetItem(ByVal row As DataRow, ByVal column As String) As Object
        Return row(column)
    End Function
End Class

''' <summary>
''' Starts a new project header in the project table (RVent2ClsProjekt.KopfdatenNeu).
''' </summary>
Friend NotInheritable Class Salvia
    Friend Shared Function Invoke(ByVal service As RVent2.RVent2ClsProjekt, ByVal data As DataSet, ByVal seriesIndex As Integer, ByVal user As RVent2.obj_UserData) As Integer
        Return service.KopfdatenNeu(data, seriesIndex, user)
    End Function
    Friend Shared Function LoadHeader(ByVal service As RVent2.RVent2ClsProjekt, ByVal data As DataSet, ByVal seriesIndex As Integer, ByVal user As RVent2.obj_UserData) As Integer
        Return Invoke(service, data, seriesIndex, user)
    End Function
End Class

Friend NotInheritable Class SelfHolder036
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB13
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class SelfHolder135
    Friend Shared Function Execute(ByVal value As Object) As Integer
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(value)
    End Function
    Friend Shared Function Invoke(ByVal value As Object) As Integer
        Return Execute(value)
    End Function
    Friend Shared Function Run(ByVal value As Object) As Integer
        Return Execute(value)
    End Function
    Friend Shared Function ToIndex(ByVal value As Object) As Integer
        Return Execute(value)
    End Function
    Friend Shared Function Apply(ByVal value As Object) As Integer
        Return Execute(value)
    End Function
End Class

Friend NotInheritable Class SelfHolder147
    Friend Shared Function GetScreen() As Screen
        Return Screen.PrimaryScreen
    End Function
End Class

Friend NotInheritable Class Sentinel0012
    Friend Shared Function Execute(ByVal control As Control) As Size
        Return control.ClientSize
    End Function
    Friend Shared Function GetValue(ByVal control As Control) As Size
        Return Execute(control)
    End Function
End Class

Friend NotInheritable Class Sentinel0033
    Friend Shared Function Execute(ByVal size As Size) As Integer
        Return size.Width
    End Function
    Friend Shared Function Apply(ByVal size As Size) As Integer
        Return Execute(size)
    End Function
    Friend Shared Function GetValue(ByVal size As Size) As Integer
        Return Execute(size)
    End Function
End Class

Friend NotInheritable Class Sentinel0122
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB21
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class Sentinel0183
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB12
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class Sentinel0292
    Friend Shared Function Invoke(ByVal selector As ImageSelector) As CheckBox
        Return selector.ChkAlle
    End Function
End Class

Friend NotInheritable Class Sentinel0383
    Friend Shared Sub SetTag(ByVal item As MenuItem, ByVal value As Object)
        item.Tag = value
    End Sub
End Class

Friend NotInheritable Class Sentinel0503
    Friend Shared Sub Attach(ByVal controls As Control.ControlCollection, ByVal child As Control)
        controls.Add(child)
    End Sub
    Friend Shared Sub Host(ByVal controls As Control.ControlCollection, ByVal child As Control)
        Attach(controls, child)
    End Sub
    Friend Shared Sub Invoke(ByVal controls As Control.ControlCollection, ByVal child As Control)
        Attach(controls, child)
    End Sub
    Friend Shared Sub Apply(ByVal controls As Control.ControlCollection, ByVal child As Control)
        Attach(controls, child)
    End Sub
End Class

Friend NotInheritable Class Sentinel0672
    Friend Shared Sub Apply(ByVal item As ToolStripItem, ByVal value As Boolean)
        item.Enabled = value
    End Sub
    Friend Shared Sub Execute(ByVal item As ToolStripItem, ByVal value As Boolean)
        Apply(item, value)
    End Sub
    Friend Shared Sub Invoke(ByVal item As ToolStripItem, ByVal value As Boolean)
        Apply(item, value)
    End Sub
    Friend Shared Sub SetEnabled(ByVal item As ToolStripItem, ByVal value As Boolean)
        Apply(item, value)
    End Sub
End Class

Friend NotInheritable Class Sentinel0872
    Friend Shared Function GetTarget(ByVal control As Control) As Control.ControlCollection
        Return control.Controls
    End Function
    Friend Shared Function Host(ByVal control As Control) As Control.ControlCollection
        Return GetTarget(control)
    End Function
    Friend Shared Function Invoke(ByVal control As Control) As Control.ControlCollection
        Return GetTarget(control)
    End Function
    Friend Shared Function Apply(ByVal control As Control) As Control.ControlCollection
        Return GetTarget(control)
    End Function
    Friend Shared Function Execute(ByVal control As Control) As Control.ControlCollection
        Return GetTarget(control)
    End Function
End Class

Friend NotInheritable Class Sentinel1004
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSBDrucken
    End Function
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return Invoke(form)
    End Function
End Class

Friend NotInheritable Class Sentinel1084
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As PictureBox
        Return form._pictureBox
    End Function
End Class

Friend NotInheritable Class Sentinel1214
    Friend Shared Function JoinValues(ByVal left As Object, ByVal right As Object) As Object
        Return Microsoft.VisualBasic.CompilerServices.Operators.ConcatenateObject(left, right)
    End Function
    Friend Shared Function Concat(ByVal left As Object, ByVal right As Object) As Object
        Return JoinValues(left, right)
    End Function
    Friend Shared Function Invoke(ByVal left As Object, ByVal right As Object) As Object
        Return JoinValues(left, right)
    End Function
End Class

Friend NotInheritable Class Sentinel1262
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSBCalc
    End Function
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return Invoke(form)
    End Function
End Class

Friend NotInheritable Class Sentinel1274
    Friend Shared Function GetRows(ByVal table As DataTable) As DataRowCollection
        Return table.Rows
    End Function
    Friend Shared Function Execute(ByVal table As DataTable) As DataRowCollection
        Return GetRows(table)
    End Function
    Friend Shared Function Invoke(ByVal table As DataTable) As DataRowCollection
        Return GetRows(table)
    End Function
End Class

''' <summary>
''' The chart control's vertical axis title.
''' </summary>
Friend NotInheritable Class Sentinel1472
    Friend Shared Function Host(ByVal selector As ImageSelector) As PictureBox
        Return selector.K_Graph1
    End Function
    Friend Shared Function Invoke(ByVal selector As ImageSelector) As PictureBox
        Return Host(selector)
    End Function
End Class

''' <summary>
''' Checked of a view button or check box.
''' </summary>
Friend NotInheritable Class Sentinel1474
    Friend Shared Function Invoke(ByVal item As Object) As Boolean
        Return CBool(item.Checked)
    End Function
    Friend Shared Function IsChecked(ByVal item As Object) As Boolean
        Return Invoke(item)
    End Function
End Class

Friend NotInheritable Class Sentinel1513
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.BtnRDE
    End Function
End Class

''' <summary>
''' The chart control's horizontal axis title.
''' </summary>
Friend NotInheritable Class SentinelHolder023
    Friend Shared Function Host(ByVal selector As ImageSelector) As PictureBox
        Return selector.K_Graph2
    End Function
    Friend Shared Function Invoke(ByVal selector As ImageSelector) As PictureBox
        Return Host(selector)
    End Function
End Class

Friend NotInheritable Class SentinelHolder056
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB10
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

Friend NotInheritable Class SentinelHolder123
    Friend Shared Function GetText(ByVal panel As StatusBarPanel) As String
        Return panel.Text
    End Function
End Class

Friend NotInheritable Class SingletonHolder0082
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSBEingabe
    End Function
End Class

Friend NotInheritable Class SingletonHolder0362
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStrip
        Return form.ToolStrip1
    End Function
End Class

Friend NotInheritable Class SingletonHolder050
    Friend Shared Function GetLabel(ByVal form As TELSANIX.FrmAnzeige) As ToolStripLabel
        Return form.ToolStripLabel1
    End Function
End Class

Friend NotInheritable Class SingletonHolder0582
    Friend Shared Function GetRow(ByVal rows As DataRowCollection, ByVal index As Integer) As DataRow
        Return rows(index)
    End Function
    Friend Shared Function Execute(ByVal rows As DataRowCollection, ByVal index As Integer) As DataRow
        Return GetRow(rows, index)
    End Function
    Friend Shared Function Invoke(ByVal rows As DataRowCollection, ByVal index As Integer) As DataRow
        Return GetRow(rows, index)
    End Function
End Class

Friend NotInheritable Class SingletonHolder0682
    Friend Shared Function GetItem(ByVal items As Menu.MenuItemCollection, ByVal index As Integer) As MenuItem
        Return items(index)
    End Function
End Class

Friend NotInheritable Class SingletonHolder0882
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSBProjekt
    End Function
End Class

Friend NotInheritable Class SingletonHolder092
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ImageList
        Return form.ImageList2
    End Function
End Class

Friend NotInheritable Class SingletonHolder0922
    Friend Shared Function Invoke(ByVal item As ToolStripItem) As ToolStrip
        Return item.Owner
    End Function
End Class

Friend NotInheritable Class SingletonHolder093
    Friend Shared Sub Invoke(ByVal item As ToolStripItem, ByVal index As Integer)
        item.ImageIndex = index
    End Sub
End Class

Friend NotInheritable Class SingletonHolder1222
    Friend Shared Function Apply(ByVal value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function Invoke(ByVal value As Double) As Double
        Return Apply(value)
    End Function
    Friend Shared Function Resolve(ByVal value As Double) As Double
        Return Apply(value)
    End Function
    Friend Shared Function Round(ByVal value As Double) As Double
        Return Apply(value)
    End Function
    Friend Shared Function RoundValue(ByVal value As Double) As Double
        Return Apply(value)
    End Function
    Friend Shared Function Run(ByVal value As Double) As Double
        Return Apply(value)
    End Function
    Friend Shared Function Evaluate(ByVal value As Double) As Double
        Return Apply(value)
    End Function
    Friend Shared Function GetValue(ByVal value As Double) As Double
        Return Apply(value)
    End Function
    Friend Shared Function Execute(ByVal value As Double) As Double
        Return Apply(value)
    End Function
End Class

Friend NotInheritable Class SingletonHolder1262
    Friend Shared Sub Apply(ByVal box As CheckBox, ByVal value As Boolean)
        box.Checked = value
    End Sub
    Friend Shared Sub Invoke(ByVal box As CheckBox, ByVal value As Boolean)
        Apply(box, value)
    End Sub
End Class

Friend NotInheritable Class SizeReader
    Friend Shared Function Execute(ByVal size As Size) As Integer
        Return size.Height
    End Function
End Class

Friend NotInheritable Class StringHelper
    Friend Shared Function Execute(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
        Return Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function
    Friend Shared Function Apply(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
        Return Execute(left, right, textCompare)
    End Function
    Friend Shared Function Invoke(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
        Return Execute(left, right, textCompare)
    End Function
    Friend Shared Function InvokeStatic(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
        Return Execute(left, right, textCompare)
    End Function
End Class

Friend NotInheritable Class TextConverter
    Friend Shared Function ConvertText(ByVal value As Object) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
End Class

Friend NotInheritable Class ValueLocator
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSB31
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class

''' <summary>
''' ToolStripButton.Checked set (FanCalculator moves it from one button of a group to another).
''' </summary>
Friend NotInheritable Class CheckedSetter
    Friend Shared Sub Apply(ByVal button As ToolStripButton, ByVal value As Boolean)
        button.Checked = value
    End Sub
    Friend Shared Sub Invoke(ByVal button As ToolStripButton, ByVal value As Boolean)
        Apply(button, value)
    End Sub
    Friend Shared Sub SetChecked(ByVal button As ToolStripButton, ByVal value As Boolean)
        Apply(button, value)
    End Sub
End Class

Friend NotInheritable Class Weir
    Friend Shared Sub SetText(ByVal item As MenuItem, ByVal text As String)
        item.Text = text
    End Sub
End Class

Friend NotInheritable Class Wicket
    Friend Shared Function GetControl(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return form.TSBTab
    End Function
    Friend Shared Function Invoke(ByVal form As TELSANIX.FrmAnzeige) As ToolStripButton
        Return GetControl(form)
    End Function
End Class
End Namespace
