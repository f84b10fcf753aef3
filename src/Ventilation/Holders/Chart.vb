' Holders of the chart area (ImageSelector): each forwards one call, to a .NET member, to a
' control of the chart, or to a drawing member of the RVent2 stand-in (Ausgabe.Chart.vb).

Namespace Ventilation
Friend NotInheritable Class Camellia
    Friend Shared Function ToDouble(ByVal value As Decimal) As Double
        Return Convert.ToDouble(value)
    End Function
End Class

Friend NotInheritable Class CedarSignal
    Friend Shared Function Create(ByVal width As Integer, ByVal height As Integer, ByVal format As Imaging.PixelFormat) As Bitmap
        Return New Bitmap(width, height, format)
    End Function
    Friend Shared Function Execute(ByVal width As Integer, ByVal height As Integer, ByVal format As Imaging.PixelFormat) As Bitmap
        Return Create(width, height, format)
    End Function
    Friend Shared Function Invoke(ByVal width As Integer, ByVal height As Integer, ByVal format As Imaging.PixelFormat) As Bitmap
        Return Create(width, height, format)
    End Function
    Friend Shared Function CreateBitmap(ByVal width As Integer, ByVal height As Integer, ByVal format As Imaging.PixelFormat) As Bitmap
        Return Create(width, height, format)
    End Function
End Class

Friend NotInheritable Class CheckBoxLocator
    Friend Shared Function Host(ByVal control As ImageSelector) As CheckBox
        Return control.ChkAlle
    End Function
End Class

Friend NotInheritable Class ControlChecker
    Friend Shared Sub Host(ByVal control As Control, ByVal value As Boolean)
        control.Enabled = value
    End Sub

    Friend Shared Sub Invoke(ByVal control As Control, ByVal value As Boolean)
        Host(control, value)
    End Sub
    Friend Shared Sub SetEnabled(ByVal control As Control, ByVal value As Boolean)
        Host(control, value)
    End Sub
    Friend Shared Sub Apply(ByVal control As Control, ByVal value As Boolean)
        Invoke(control, value)
    End Sub
End Class

Friend NotInheritable Class ControlColorReader
    Friend Shared Function Invoke(ByVal control As Control) As Color
        Return control.BackColor
    End Function
End Class

Friend NotInheritable Class PointButton4Accessor
    Friend Shared Function Invoke(ByVal control As ImageSelector) As ToolStripButton
        Return control.CmdBP4
    End Function
End Class

Friend NotInheritable Class DecimalClearer
    Friend Shared Sub Assign(ByRef target As Decimal, ByVal value As Single)
        target = New Decimal(value)
    End Sub
    Friend Shared Sub Apply(ByRef target As Decimal, ByVal value As Single)
        Assign(target, value)
    End Sub
End Class

Friend NotInheritable Class DragCursorProvider
    Friend Shared Function Resolve() As Cursor
        Return Cursors.SizeAll
    End Function
End Class

Friend NotInheritable Class FMDI_GEN
    Friend Shared Sub cPintarPlanta()
        My.Forms.FrmAnzeige.DisplayPanel.Render()
    End Sub
End Class

Friend NotInheritable Class FallbackHolder13
    Friend Shared Function Apply() As Color
        Return Color.White
    End Function
End Class

Friend NotInheritable Class FlintBeacon
    Friend Shared Function Host(ByVal control As ImageSelector) As PictureBox
        Return control.K_Graph0
    End Function
    Friend Shared Function Invoke(ByVal control As ImageSelector) As PictureBox
        Return Host(control)
    End Function
End Class

Friend NotInheritable Class GaleAnchor
    Friend Shared Function Execute(ByVal bar As ScrollBar) As Integer
        Return bar.Maximum
    End Function
    Friend Shared Function Host(ByVal bar As ScrollBar) As Integer
        Return Execute(bar)
    End Function
End Class

Friend NotInheritable Class Gorse2
    Friend Shared Function Apply(ByVal value As Double) As Double
        Return Math.Floor(value)
    End Function
    Friend Shared Function Run(ByVal value As Double) As Double
        Return Apply(value)
    End Function
    Friend Shared Function Invoke(ByVal value As Double) As Double
        Return Apply(value)
    End Function
End Class

Friend NotInheritable Class HandleSlot001
    Friend Shared Function ItemAt(ByVal values(,,) As Integer, ByVal i As Integer, ByVal j As Integer, ByVal k As Integer) As Integer
        Return values(i, j, k)
    End Function
    Friend Shared Function Invoke(ByVal values(,,) As Integer, ByVal i As Integer, ByVal j As Integer, ByVal k As Integer) As Integer
        Return ItemAt(values, i, j, k)
    End Function
End Class

Friend NotInheritable Class HandleSlot042
    Friend Shared Function Invoke(ByVal e As MouseEventArgs) As Integer
        Return e.X
    End Function
End Class

Friend NotInheritable Class HandleSlot059
    Friend Shared Function Execute(ByVal items As ToolStripItemCollection) As Integer
        Return items.Count
    End Function
End Class

Friend NotInheritable Class HandleSlot106
    Friend Shared Function Host(ByVal control As ImageSelector) As PictureBox
        Return control.TextVBG
    End Function
End Class

Friend NotInheritable Class HandleSlot108
    Friend Shared Function Create(ByVal color As Color) As Brush
        Return New SolidBrush(color)
    End Function
    Friend Shared Function Execute(ByVal color As Color) As Brush
        Return Create(color)
    End Function
    Friend Shared Function Invoke(ByVal color As Color) As Brush
        Return Create(color)
    End Function
End Class

Friend NotInheritable Class HandleSlot118
    Friend Shared Sub Invoke(ByVal control As Control, ByVal cursor As Cursor)
        control.Cursor = cursor
    End Sub
    Friend Shared Sub Apply(ByVal control As Control, ByVal cursor As Cursor)
        Invoke(control, cursor)
    End Sub
    Friend Shared Sub Execute(ByVal control As Control, ByVal cursor As Cursor)
        Invoke(control, cursor)
    End Sub
End Class

Friend NotInheritable Class HandleSlot146
    Friend Shared Function Resolve() As Cursor
        Return Cursors.Default
    End Function
    Friend Shared Function GetValue() As Cursor
        Return Resolve()
    End Function
    Friend Shared Function Invoke() As Cursor
        Return Resolve()
    End Function
    Friend Shared Function Execute() As Cursor
        Return Resolve()
    End Function
End Class

Friend NotInheritable Class ImageSourceConverter
    Friend Shared Function Create(ByVal image As Image) As Bitmap
        Return New Bitmap(image)
    End Function
    Friend Shared Function Execute(ByVal image As Image) As Bitmap
        Return Create(image)
    End Function
    Friend Shared Function Invoke(ByVal image As Image) As Bitmap
        Return Create(image)
    End Function
End Class

Friend NotInheritable Class InstanceHolder035
    Friend Shared Sub Host(ByVal control As Control)
        control.BringToFront()
    End Sub
    Friend Shared Sub Invoke(ByVal control As Control)
        Host(control)
    End Sub
End Class

Friend NotInheritable Class InstanceHolder044
    Friend Shared Function Host(ByVal control As Control) As String
        Return control.Text
    End Function
    Friend Shared Function Invoke(ByVal control As Control) As String
        Return Host(control)
    End Function
    Friend Shared Function Fetch(ByVal control As Control) As String
        Return Host(control)
    End Function
End Class

Friend NotInheritable Class InstanceHolder045
    Friend Shared Function Create(ByVal value As Decimal) As Single
        Return Convert.ToSingle(value)
    End Function
    Friend Shared Function Execute(ByVal value As Decimal) As Single
        Return Create(value)
    End Function
    Friend Shared Function ToSingle(ByVal value As Decimal) As Single
        Return Create(value)
    End Function
    Friend Shared Function Invoke(ByVal value As Decimal) As Single
        Return Create(value)
    End Function
End Class

Friend NotInheritable Class InstanceHolder0712
    Friend Shared Function Execute(ByVal control As Control) As Boolean
        Return control.Enabled
    End Function
    Friend Shared Function Invoke(ByVal control As Control) As Boolean
        Return Execute(control)
    End Function
End Class

Friend NotInheritable Class InstanceHolder133
    Friend Shared Sub Host(ByVal box As CheckBox, ByVal color As Color)
        box.BackColor = color
    End Sub
End Class

Friend NotInheritable Class InstanceHolder134
    Friend Shared Function Host(ByVal control As Control) As Font
        Return control.Font
    End Function
End Class

Friend NotInheritable Class InstanceHolder138
    Friend Shared Function Invoke(ByVal g As Graphics) As Single
        Return g.DpiY
    End Function
End Class

Friend NotInheritable Class InstanceHolder1422
    Friend Shared Function Execute(ByVal item As ToolStripItem) As String
        Return item.Name
    End Function
End Class

Friend NotInheritable Class InstanceHolder148
    Friend Shared Function Execute(ByVal control As ImageSelector) As PictureBox
        Return control.Bild_Liste_BG
    End Function
    Friend Shared Function Host(ByVal control As ImageSelector) As PictureBox
        Return Execute(control)
    End Function
    Friend Shared Function Invoke(ByVal control As ImageSelector) As PictureBox
        Return Execute(control)
    End Function
End Class

Friend NotInheritable Class InstanceHolder57
    Friend Shared Sub Invoke(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic, ByVal list As RVent2.obj_VentListe)
        output.KennlinienZeichnen(g, pic, list)
    End Sub
End Class

Friend NotInheritable Class ItemBox
    Friend Shared Function Invoke(ByVal control As ImageSelector) As PictureBox
        Return control.Cont1
    End Function
End Class

Friend NotInheritable Class Jigsaw
    Friend Shared Function Invoke(ByVal text As String, ByVal length As Integer) As String
        Return Strings.Left(text, length)
    End Function
    Friend Shared Function Apply(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
    Friend Shared Function Execute(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
    Friend Shared Function LeftPart(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
    Friend Shared Function InvokeStatic(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
End Class

Friend NotInheritable Class Keel
    Friend Shared Function ToInt32(ByVal value As Decimal) As Integer
        Return Convert.ToInt32(value)
    End Function
    Friend Shared Function Invoke(ByVal value As Decimal) As Integer
        Return ToInt32(value)
    End Function
End Class

Friend NotInheritable Class NectarSignal
    Friend Shared Function Host(ByVal control As ImageSelector) As PictureBox
        Return control.Cont0
    End Function
    Friend Shared Function Invoke(ByVal control As ImageSelector) As PictureBox
        Return Host(control)
    End Function
End Class

Friend NotInheritable Class NumberHelper
    Friend Shared Function ToDouble(ByVal value As Single) As Double
        Return Convert.ToDouble(value)
    End Function
End Class

Friend NotInheritable Class Nutmeg
    Friend Shared Function Add(ByVal left As Decimal, ByVal right As Decimal) As Decimal
        Return Decimal.Add(left, right)
    End Function
    Friend Shared Function Apply(ByVal left As Decimal, ByVal right As Decimal) As Decimal
        Return Add(left, right)
    End Function
    Friend Shared Function Invoke(ByVal left As Decimal, ByVal right As Decimal) As Decimal
        Return Add(left, right)
    End Function
End Class

Friend NotInheritable Class OnyxLedger
    Friend Shared Function Host(ByVal control As ImageSelector) As PictureBox
        Return control.PicBuffer1
    End Function
End Class

Friend NotInheritable Class PanelLocator
    Friend Shared Function Host(ByVal control As ImageSelector) As Panel
        Return control.Panel1
    End Function
End Class

Friend NotInheritable Class PictureLocator6
    Friend Shared Function Host(ByVal control As ImageSelector) As PictureBox
        Return control.TextHBG
    End Function
End Class

Friend NotInheritable Class PlotPainter
    Friend Shared Sub Invoke(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic)
        output.DiagrammZeichnen(g, pic)
    End Sub
End Class

Friend NotInheritable Class PointerYReader
    Friend Shared Function Invoke(ByVal e As MouseEventArgs) As Integer
        Return e.Y
    End Function
End Class

Friend NotInheritable Class Sage2
    Friend Shared Function Execute(ByVal strip As ToolStrip) As ToolStripItemCollection
        Return strip.Items
    End Function
    Friend Shared Function Invoke(ByVal strip As ToolStrip) As ToolStripItemCollection
        Return Execute(strip)
    End Function
End Class

Friend NotInheritable Class ScrollValueSetter
    Friend Shared Sub Host(ByVal bar As ScrollBar, ByVal value As Integer)
        bar.Maximum = value
    End Sub
End Class

Friend NotInheritable Class SelfHolder010
    Friend Shared Sub Host(ByVal label As Label, ByVal value As Boolean)
        label.AutoSize = value
    End Sub
End Class

Friend NotInheritable Class SelfHolder116
    Friend Shared Function Apply() As Color
        Return SystemColors.Info
    End Function
End Class

Friend NotInheritable Class Sentinel0023
    Friend Shared Function Execute(ByVal control As ImageSelector) As ToolStrip
        Return control.PanelBP
    End Function
    Friend Shared Function Host(ByVal control As ImageSelector) As ToolStrip
        Return Execute(control)
    End Function
    Friend Shared Function Invoke(ByVal control As ImageSelector) As ToolStrip
        Return Execute(control)
    End Function
End Class

Friend NotInheritable Class Sentinel019
    Friend Shared Sub Host(ByVal control As Control, ByVal color As Color)
        control.BackColor = color
    End Sub
End Class

Friend NotInheritable Class Sentinel0323
    Friend Shared Function Create(ByVal values(,) As Single, ByVal i As Integer, ByVal j As Integer) As Single
        Return values(i, j)
    End Function
    Friend Shared Function ItemAt(ByVal values(,) As Single, ByVal i As Integer, ByVal j As Integer) As Single
        Return Create(values, i, j)
    End Function
    Friend Shared Function Invoke(ByVal values(,) As Single, ByVal i As Integer, ByVal j As Integer) As Single
        Return Create(values, i, j)
    End Function
End Class

Friend NotInheritable Class Sentinel0713
    Friend Shared Function Create(ByVal image As Image) As Graphics
        Return Graphics.FromImage(image)
    End Function
    Friend Shared Function Execute(ByVal image As Image) As Graphics
        Return Create(image)
    End Function
    Friend Shared Function Invoke(ByVal image As Image) As Graphics
        Return Create(image)
    End Function
End Class

Friend NotInheritable Class Sentinel0782
    Friend Shared Function Create() As Color
        Return Color.White
    End Function
    Friend Shared Function Execute() As Color
        Return Create()
    End Function
    Friend Shared Function Invoke() As Color
        Return Create()
    End Function
    Friend Shared Function Evaluate() As Color
        Return Create()
    End Function
End Class

Friend NotInheritable Class Sentinel0823
    Friend Shared Sub Host(ByVal control As Control, ByVal parent As Control)
        control.Parent = parent
    End Sub
End Class

Friend NotInheritable Class Sentinel087
    Friend Shared Function Round(ByVal value As Double) As Double
        Return Math.Round(value)
    End Function
End Class

Friend NotInheritable Class Sentinel0894
    Friend Shared Sub Host(ByVal bar As ScrollBar, ByVal value As Integer)
        bar.SmallChange = value
    End Sub
End Class

Friend NotInheritable Class Sentinel1092
    Friend Shared Sub Invoke(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic)
        output.VolumenskalaZeichnen(g, pic)
    End Sub
End Class

Friend NotInheritable Class Sentinel1123
    Friend Shared Function Execute(ByVal bar As ScrollBar) As Integer
        Return bar.Minimum
    End Function
End Class

Friend NotInheritable Class Sentinel1172
    Friend Shared Sub Invoke(ByVal control As Control, ByVal size As Size)
        control.Size = size
    End Sub
End Class

Friend NotInheritable Class Sentinel1313
    Friend Shared Sub Host(ByVal control As Control, ByVal location As Point)
        control.Location = location
    End Sub
End Class

Friend NotInheritable Class Sentinel135
    Friend Shared Function Host(ByVal control As ImageSelector) As Label
        Return control.Bild_Typ
    End Function
    Friend Shared Function Invoke(ByVal control As ImageSelector) As Label
        Return Host(control)
    End Function
End Class

Friend NotInheritable Class Sentinel1413
    Friend Shared Function Invoke(ByVal control As ImageSelector) As ToolStripButton
        Return control.CmdBP1
    End Function
End Class

Friend NotInheritable Class Sentinel1493
    Friend Shared Sub Invoke(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic)
        output.DruckskalaZeichnen(g, pic)
    End Sub
End Class

Friend NotInheritable Class SentinelHolder078
    Friend Shared Function Execute(ByVal bar As ScrollBar) As Integer
        Return bar.LargeChange
    End Function
    Friend Shared Function Host(ByVal bar As ScrollBar) As Integer
        Return Execute(bar)
    End Function
End Class

Friend NotInheritable Class SentinelHolder105
    Friend Shared Function Execute(ByVal control As Control) As Graphics
        Return control.CreateGraphics()
    End Function
    Friend Shared Function Host(ByVal control As Control) As Graphics
        Return Execute(control)
    End Function
End Class

Friend NotInheritable Class SentinelHolder109
    Friend Shared Sub Invoke(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic)
        output.AchsentitelHorizontal(g, pic)
    End Sub
End Class

Friend NotInheritable Class SentinelHolder125
    Friend Shared Function Invoke(ByVal control As ImageSelector) As ToolStripButton
        Return control.CmdBP2
    End Function
End Class

Friend NotInheritable Class SentinelHolder138
    Friend Shared Sub Execute(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic, ByVal points() As RVent2.obj_BPVorgabe, ByVal maxIndex As Integer)
        output.VorgabenZeichnen(g, pic, points, maxIndex)
    End Sub
End Class

Friend NotInheritable Class SingletonHolder011
    Friend Shared Function Invoke(ByVal control As ImageSelector) As ToolStripButton
        Return control.CmdBP5
    End Function
End Class

Friend NotInheritable Class SingletonHolder0202
    Friend Shared Function Invoke(ByVal control As ImageSelector) As ToolStripButton
        Return control.CmdBP3
    End Function
End Class

Friend NotInheritable Class SingletonHolder040
    Friend Shared Function Invoke(ByVal e As MouseEventArgs) As MouseButtons
        Return e.Button
    End Function
    Friend Shared Function GetButton(ByVal e As MouseEventArgs) As MouseButtons
        Return Invoke(e)
    End Function
End Class

Friend NotInheritable Class SingletonHolder0452
    Friend Shared Function Execute(ByVal box As PictureBox) As Image
        Return box.Image
    End Function
    Friend Shared Function Host(ByVal box As PictureBox) As Image
        Return Execute(box)
    End Function
    Friend Shared Function Invoke(ByVal box As PictureBox) As Image
        Return Execute(box)
    End Function
End Class

Friend NotInheritable Class SingletonHolder052
    Friend Shared Sub Invoke(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic)
        output.AchsentitelVertikal(g, pic)
    End Sub
End Class

Friend NotInheritable Class SingletonHolder085
    Friend Shared Function Execute(ByVal items As ToolStripItemCollection, ByVal index As Integer) As ToolStripItem
        Return items(index)
    End Function
    Friend Shared Function Invoke(ByVal items As ToolStripItemCollection, ByVal index As Integer) As ToolStripItem
        Return Execute(items, index)
    End Function
End Class

Friend NotInheritable Class SingletonHolder0852
    Friend Shared Sub Execute(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic, ByVal x As Single, ByVal y As Single)
        output.PunktMarkieren(g, pic, x, y)
    End Sub
    Friend Shared Sub Invoke(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic, ByVal x As Single, ByVal y As Single)
        Execute(output, g, pic, x, y)
    End Sub
End Class

Friend NotInheritable Class SingletonHolder090
    Friend Shared Function GetWidth(ByVal size As SizeF) As Single
        Return size.Width
    End Function
End Class

Friend NotInheritable Class SingletonHolder1032
    Friend Shared Function Host(ByVal g As Graphics, ByVal text As String, ByVal font As Font) As SizeF
        Return g.MeasureString(text, font)
    End Function
End Class

Friend NotInheritable Class SingletonHolder129
    Friend Shared Sub Invoke(ByVal output As RVent2.Ausgabe, ByVal g As Graphics, ByVal pic As RVent2.obj_pic, ByVal point As RVent2.obj_Betriebspunkt, ByVal current As Boolean, ByVal color As Integer)
        output.BetriebspunktZeichnen(g, pic, point, current, color)
    End Sub
End Class

Friend NotInheritable Class TextSetter
    Friend Shared Sub Host(ByVal control As Control, ByVal text As String)
        control.Text = text
    End Sub
    Friend Shared Sub Invoke(ByVal control As Control, ByVal text As String)
        Host(control, text)
    End Sub
    Friend Shared Sub SetText(ByVal control As Control, ByVal text As String)
        Host(control, text)
    End Sub
    Friend Shared Sub SetContent(ByVal control As Control, ByVal text As String)
        Host(control, text)
    End Sub
End Class

Friend NotInheritable Class PointButton0Accessor
    Friend Shared Function Invoke(ByVal control As ImageSelector) As ToolStripButton
        Return control.CmdBP0
    End Function
End Class

Friend NotInheritable Class Tundra
    Friend Shared Function Invoke(ByVal control As ImageSelector) As PictureBox
        Return control.PicBuffer
    End Function
End Class

Friend NotInheritable Class ValueAccessor
    Friend Shared Function Execute(ByVal item As ToolStripItem) As Object
        Return item.Tag
    End Function
End Class

Friend NotInheritable Class ValueMapper
    Friend Shared Function Invoke(ByVal value As Single) As Double
        Return Convert.ToDouble(value)
    End Function
End Class

Friend NotInheritable Class Yard
    Friend Shared Sub Host(ByVal bar As ScrollBar, ByVal value As Integer)
        bar.LargeChange = value
    End Sub
End Class

Friend NotInheritable Class Yonder
    Friend Shared Sub Execute(ByVal g As Graphics, ByVal brush As Brush, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        g.FillRectangle(brush, x, y, width, height)
    End Sub
    Friend Shared Sub Invoke(ByVal g As Graphics, ByVal brush As Brush, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        Execute(g, brush, x, y, width, height)
    End Sub
End Class
End Namespace
