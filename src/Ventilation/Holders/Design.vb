' Holders of the fan design area (the design form ItemListForm, FanCalculator, ConsoleMaterials):
' each forwards one call, to a .NET/VB member, to a control of the design form or to an RVent member.
Namespace Ventilation

' Object to Single (a grid cell value).
Friend NotInheritable Class AmberTide
    Friend Shared Function Apply(ByVal value As Object) As Single
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToSingle(value)
    End Function
End Class

' And of two late-bound values.
Friend NotInheritable Class Aspen2
    Friend Shared Function Invoke(ByVal left As Object, ByVal right As Object) As Object
        Return Microsoft.VisualBasic.CompilerServices.Operators.AndObject(left, right)
    End Function
    Friend Shared Function Apply(ByVal left As Object, ByVal right As Object) As Object
        Return Invoke(left, right)
    End Function
End Class

' Laufrad1.VentilatorLaufradNummerWählen_LT_optimieren: part dimensions, masses and totals (plain twin in VentilatorForm2).
Friend NotInheritable Class BasaltLantern
    Friend Shared Sub ApplyMatrices(ByVal impeller As RVent1.Laufrad1, ByRef fan As RVent2.obj_Ventilator, ByVal firstPass As Boolean, ByVal priceMatrix(,) As Decimal, ByVal weightMatrix(,) As Decimal)
        impeller.VentilatorLaufradNummerWählen_LT_optimieren(fan, firstPass, priceMatrix, weightMatrix)
    End Sub
End Class

' Checked get of a check box or option button.
Friend NotInheritable Class BoolValueReader
    Friend Shared Function Invoke(ByVal box As Object) As Boolean
        Return CBool(box.Checked)
    End Function
    Friend Shared Function Apply(ByVal box As Object) As Boolean
        Return Invoke(box)
    End Function
    Friend Shared Function Execute(ByVal box As Object) As Boolean
        Return Invoke(box)
    End Function
End Class

' Control getter: the strength table (GridLrFest) of the fan design form.
Friend NotInheritable Class DataGridViewFactory
    Friend Shared Function Invoke(ByVal form As ItemListForm) As DataGridView
        Return form.GridLrFest
    End Function
End Class

' Decimal.Divide.
Friend NotInheritable Class DecimalArithmetic
    Friend Shared Function Execute(ByVal left As Decimal, ByVal right As Decimal) As Decimal
        Return Decimal.Divide(left, right)
    End Function
End Class

' Laufrad1.LeistungsnummerWaehlen: bearing size for the power number.
Friend NotInheritable Class Dowel
    Friend Shared Sub Execute(ByVal impeller As RVent1.Laufrad1, ByRef pnNr As Integer, ByRef pnIst As Single, ByVal pnSoll As Decimal, ByRef design As String, ByVal bauform As String, ByVal paths As RVent2.obj_Daten)
        impeller.LeistungsnummerWaehlen(pnNr, pnIst, pnSoll, design, bauform, paths)
    End Sub
End Class

' Information.IsNothing (the design form creates a missing error list and reads an existing one).
Friend NotInheritable Class DriftLantern
    Friend Shared Function Invoke(ByVal value As Object) As Boolean
        Return Information.IsNothing(value)
    End Function
    Friend Shared Function GetValue(ByVal value As Object) As Boolean
        Return Invoke(value)
    End Function
End Class

' Object to Boolean.
Friend NotInheritable Class BooleanConverter
    Friend Shared Function Invoke(ByVal value As Object) As Boolean
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToBoolean(value)
    End Function
    Friend Shared Function Apply(ByVal value As Object) As Boolean
        Return Invoke(value)
    End Function
    Friend Shared Function Run(ByVal value As Object) As Boolean
        Return Invoke(value)
    End Function
End Class

' Element set of a two-dimensional Decimal array.
Friend NotInheritable Class FallbackHolder03
    Friend Shared Sub Invoke(ByVal values(,) As Decimal, ByVal row As Integer, ByVal column As Integer, ByVal value As Decimal)
        values(row, column) = value
    End Sub
End Class

' Padding.Horizontal.
Friend NotInheritable Class FallbackHolder15
    Friend Shared Function Evaluate(ByVal padding As Padding) As Integer
        Return padding.Horizontal
    End Function
    Friend Shared Function Apply(ByVal padding As Padding) As Integer
        Return Evaluate(padding)
    End Function
End Class

' Decimal to text.
Friend NotInheritable Class FallbackHolder20
    Friend Shared Function Invoke(ByVal value As Decimal) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
End Class

' Laufrad1.VentilatorLaufradNummerWählen: the impeller selection (plain twin in VentilatorForm2).
Friend NotInheritable Class FanSelector
    Friend Shared Sub [Select](ByVal impeller As RVent1.Laufrad1, ByRef fan As RVent2.obj_Ventilator, ByVal prices() As Decimal, ByVal codes() As RVent2.obj_AKZ3, ByVal options() As Boolean, ByVal paths As RVent2.obj_Daten, ByVal reserve As Decimal)
        impeller.VentilatorLaufradNummerWählen(fan, prices, codes, options, paths, reserve)
    End Sub
End Class

' New Font of a font in another style.
Friend NotInheritable Class FontStyleProvider
    Friend Shared Function Invoke(ByVal font As Font, ByVal style As FontStyle) As Font
        Return New Font(font, style)
    End Function
    Friend Shared Function Evaluate(ByVal font As Font, ByVal style As FontStyle) As Font
        Return Invoke(font, style)
    End Function
End Class

' Single to text.
Friend NotInheritable Class Fuchsia
    Friend Shared Function Invoke(ByVal value As Single) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
End Class

' DataGridViewColumn.HeaderText set.
Friend NotInheritable Class GridColumnPropertySetter
    Friend Shared Sub Invoke(ByVal column As DataGridViewColumn, ByVal text As String)
        column.HeaderText = text
    End Sub
End Class

' DataGridViewColumn.Width set.
Friend NotInheritable Class GridColumnWidthSetter
    Friend Shared Sub Invoke(ByVal column As DataGridViewColumn, ByVal width As Integer)
        column.Width = width
    End Sub
End Class

' DataGridView.SelectionMode set.
Friend NotInheritable Class GridSelectionModeSetter
    Friend Shared Sub Invoke(ByVal grid As DataGridView, ByVal mode As DataGridViewSelectionMode)
        grid.SelectionMode = mode
    End Sub
End Class

' DataGridViewRowCollection item.
Friend NotInheritable Class HandleSlot048
    Friend Shared Function Invoke(ByVal rows As DataGridViewRowCollection, ByVal index As Integer) As DataGridViewRow
        Return rows(index)
    End Function
    Friend Shared Function Apply(ByVal rows As DataGridViewRowCollection, ByVal index As Integer) As DataGridViewRow
        Return Invoke(rows, index)
    End Function
    Friend Shared Function Resolve(ByVal rows As DataGridViewRowCollection, ByVal index As Integer) As DataGridViewRow
        Return Invoke(rows, index)
    End Function
End Class

' exMListe.zeigeMotor: shows a motor in the motor list (plain twin in VentilatorForm).
Friend NotInheritable Class HandleSlot099
    Friend Shared Sub Invoke(ByVal list As TELSANIX.exMListe, ByVal motor As RVent2.obj_Motor)
        list.zeigeMotor(motor)
    End Sub
End Class

' Control.Font.
Friend NotInheritable Class HandleSlot128
    Friend Shared Function Invoke(ByVal control As Control) As Font
        Return control.Font
    End Function
    Friend Shared Function Apply(ByVal control As Control) As Font
        Return Invoke(control)
    End Function
End Class

' Ausgabe.GrenzwertePruefen: tip speed of the fan against the top speed of its type.
Friend NotInheritable Class HandleSlot135
    Friend Shared Function Invoke(ByVal service As RVent2.Ausgabe, ByVal paths As RVent2.obj_Daten, ByRef fan As RVent2.obj_Ventilator, ByVal basis As Decimal, ByRef tipSpeed As Decimal, ByRef limit As Decimal, ByRef message As String) As Integer
        Return service.GrenzwertePruefen(paths, fan, basis, tipSpeed, limit, message)
    End Function
End Class

' DataGridView.ColumnCount.
Friend NotInheritable Class Hawthorn
    Friend Shared Function Invoke(ByVal grid As DataGridView) As Integer
        Return grid.ColumnCount
    End Function
End Class

' Size.Height.
Friend NotInheritable Class HeightGetter
    Friend Shared Function Apply(ByVal size As Size) As Integer
        Return size.Height
    End Function
End Class

' DataGridViewColumn.SortMode set.
Friend NotInheritable Class InstanceHolder0202
    Friend Shared Sub Invoke(ByVal column As DataGridViewColumn, ByVal mode As DataGridViewColumnSortMode)
        column.SortMode = mode
    End Sub
End Class

' Laufrad1.LaufraddurchmesserListe: the standard impeller diameters around a given one.
Friend NotInheritable Class InstanceHolder024
    Friend Shared Sub Invoke(ByVal impeller As RVent1.Laufrad1, ByVal diameter As Decimal, ByVal doubleInlet As Boolean, ByVal values() As Decimal, ByVal paths As RVent2.obj_Daten)
        impeller.LaufraddurchmesserListe(diameter, doubleInlet, values, paths)
    End Sub
End Class

' TabControl.SelectedIndex set.
Friend NotInheritable Class InstanceHolder041
    Friend Shared Sub Invoke(ByVal tabs As TabControl, ByVal index As Integer)
        tabs.SelectedIndex = index
    End Sub
End Class

' Late-bound not-equal of two values.
Friend NotInheritable Class InstanceHolder0562
    Friend Shared Function Invoke(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Object
        Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectNotEqual(left, right, textCompare)
    End Function
    Friend Shared Function Apply(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Object
        Return Invoke(left, right, textCompare)
    End Function
End Class

' DataGridViewCell.Value get.
Friend NotInheritable Class InstanceHolder100
    Friend Shared Function Invoke(ByVal cell As DataGridViewCell) As Object
        Return cell.Value
    End Function
    Friend Shared Function Fetch(ByVal cell As DataGridViewCell) As Object
        Return Invoke(cell)
    End Function
    Friend Shared Function Resolve(ByVal cell As DataGridViewCell) As Object
        Return Invoke(cell)
    End Function
End Class

' Control.Margin.
Friend NotInheritable Class InstanceHolder1062
    Friend Shared Function Invoke(ByVal control As Control) As Padding
        Return control.Margin
    End Function
End Class

' DataGridViewCell.Value set.
Friend NotInheritable Class InstanceHolder120
    Friend Shared Sub Invoke(ByVal cell As DataGridViewCell, ByVal value As Object)
        cell.Value = value
    End Sub
End Class

' DataGridViewRowCollection.Remove.
Friend NotInheritable Class InstanceHolder137
    Friend Shared Sub Invoke(ByVal rows As DataGridViewRowCollection, ByVal row As DataGridViewRow)
        rows.Remove(row)
    End Sub
End Class

' Or of two late-bound values.
Friend NotInheritable Class InstanceHolder141
    Friend Shared Function Invoke(ByVal left As Object, ByVal right As Object) As Object
        Return Microsoft.VisualBasic.CompilerServices.Operators.OrObject(left, right)
    End Function
End Class

' Padding.Vertical.
Friend NotInheritable Class InstanceHolder147
    Friend Shared Function Evaluate(ByVal padding As Padding) As Integer
        Return padding.Vertical
    End Function
End Class

' DataGridView.RowCount.
Friend NotInheritable Class InstanceHolder153
    Friend Shared Function Invoke(ByVal grid As DataGridView) As Integer
        Return grid.RowCount
    End Function
    Friend Shared Function Apply(ByVal grid As DataGridView) As Integer
        Return Invoke(grid)
    End Function
End Class

' DataGridView.ScrollBars set.
Friend NotInheritable Class InstanceHolder40
    Friend Shared Sub Invoke(ByVal grid As DataGridView, ByVal bars As ScrollBars)
        grid.ScrollBars = bars
    End Sub
End Class

' DataGridViewRow.Height.
Friend NotInheritable Class InstanceHolder482
    Friend Shared Function Invoke(ByVal row As DataGridViewRow) As Integer
        Return row.Height
    End Function
End Class

' ComboBox.ObjectCollection.Add.
Friend NotInheritable Class ItemAdderWithIndex
    Friend Shared Function Invoke(ByVal items As ComboBox.ObjectCollection, ByVal item As Object) As Integer
        Return items.Add(item)
    End Function
    Friend Shared Function Add(ByVal items As ComboBox.ObjectCollection, ByVal item As Object) As Integer
        Return Invoke(items, item)
    End Function
    Friend Shared Function AddItem(ByVal items As ComboBox.ObjectCollection, ByVal item As Object) As Integer
        Return Invoke(items, item)
    End Function
End Class

' Control getter: the panel of the impeller dimensions (Panel4) of the fan design form.
Friend NotInheritable Class IrisLantern
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Panel
        Return form.Panel4
    End Function
    Friend Shared Function Execute(ByVal form As ItemListForm) As Panel
        Return Invoke(form)
    End Function
End Class

' ComboBox.ObjectCollection.Insert.
Friend NotInheritable Class ItemInsertHelper
    Friend Shared Sub Invoke(ByVal items As ComboBox.ObjectCollection, ByVal index As Integer, ByVal item As Object)
        items.Insert(index, item)
    End Sub
End Class

' ProjectData.SetProjectError.
Friend NotInheritable Class ProjectErrorSetter
    Friend Shared Sub Execute(ByVal ex As Exception)
        Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex)
    End Sub
    Friend Shared Sub Apply(ByVal ex As Exception)
        Execute(ex)
    End Sub
End Class

' Ausgabe.VentilatorlisteAktualisieren: the fan list for the specification in slot 0.
Friend NotInheritable Class Larch
    Friend Shared Sub Invoke(ByVal service As RVent2.Ausgabe, ByRef specifications() As RVent2.obj_VorgabeListe, ByRef fans As RVent2.obj_VentListe)
        service.VentilatorlisteAktualisieren(specifications, fans)
    End Sub
    Friend Shared Sub UpdateList(ByVal service As RVent2.Ausgabe, ByRef specifications() As RVent2.obj_VorgabeListe, ByRef fans As RVent2.obj_VentListe)
        Invoke(service, specifications, fans)
    End Sub
End Class

' Integer to Decimal into a variable.
Friend NotInheritable Class Nimbus
    Friend Shared Sub Apply(ByRef target As Decimal, ByVal value As Integer)
        target = New Decimal(value)
    End Sub
End Class

' DataGridViewColumn.Width get.
Friend NotInheritable Class Noble
    Friend Shared Function Invoke(ByVal column As DataGridViewColumn) As Integer
        Return column.Width
    End Function
End Class

' Late-bound equal of two values.
Friend NotInheritable Class ObjectEqualityComparer
    Friend Shared Function Invoke(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Object
        Return Microsoft.VisualBasic.CompilerServices.Operators.CompareObjectEqual(left, right, textCompare)
    End Function
End Class

' DataRow item by column name.
Friend NotInheritable Class RowValueReader
    Friend Shared Function Invoke(ByVal row As DataRow, ByVal column As String) As Object
        Return row(column)
    End Function
    Friend Shared Function Execute(ByVal row As DataRow, ByVal column As String) As Object
        Return Invoke(row, column)
    End Function
End Class

' DataGridViewRowCollection.Count.
Friend NotInheritable Class Quassia
    Friend Shared Function Invoke(ByVal rows As DataGridViewRowCollection) As Integer
        Return rows.Count
    End Function
End Class

' Integer to text.
Friend NotInheritable Class ReferenceReader
    Friend Shared Function Invoke(ByVal value As Integer) As String
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value)
    End Function
    Friend Shared Function Apply(ByVal value As Integer) As String
        Return Invoke(value)
    End Function
    Friend Shared Function FormatText(ByVal value As Integer) As String
        Return Invoke(value)
    End Function
End Class

' DataGridViewRowCollection.Add of one row of values; returns its index.
Friend NotInheritable Class RowAssigner
    Friend Shared Function Invoke(ByVal rows As DataGridViewRowCollection, ByVal values() As Object) As Integer
        Return rows.Add(values)
    End Function
    Friend Shared Function Apply(ByVal rows As DataGridViewRowCollection, ByVal values() As Object) As Integer
        Return Invoke(rows, values)
    End Function
End Class

' DataGridViewCell.ReadOnly set.
Friend NotInheritable Class Sable2
    Friend Shared Sub Invoke(ByVal cell As DataGridViewCell, ByVal value As Boolean)
        cell.ReadOnly = value
    End Sub
End Class

' DataGridViewCellStyle.ForeColor set.
Friend NotInheritable Class SelfHolder011
    Friend Shared Sub Invoke(ByVal style As DataGridViewCellStyle, ByVal color As Color)
        style.ForeColor = color
    End Sub
End Class

' Element get of a two-dimensional Decimal array.
Friend NotInheritable Class SelfHolder012
    Friend Shared Function Invoke(ByVal values(,) As Decimal, ByVal row As Integer, ByVal column As Integer) As Decimal
        Return values(row, column)
    End Function
    Friend Shared Function Apply(ByVal values(,) As Decimal, ByVal row As Integer, ByVal column As Integer) As Decimal
        Return Invoke(values, row, column)
    End Function
End Class

' Control.Visible get.
Friend NotInheritable Class SelfHolder064
    Friend Shared Function Invoke(ByVal control As Control) As Boolean
        Return control.Visible
    End Function
    Friend Shared Function GetValue(ByVal control As Control) As Boolean
        Return Invoke(control)
    End Function
    Friend Shared Function IsEmpty(ByVal control As Control) As Boolean
        Return Invoke(control)
    End Function
End Class

' Laufrad1.VentilatorLaden: the fan from its stored type record.
Friend NotInheritable Class SelfHolder065
    Friend Shared Function Invoke(ByVal impeller As RVent1.Laufrad1, ByVal data As DataSet, ByRef fan As RVent2.obj_Ventilator, ByVal lookup(,) As String, ByVal paths As RVent2.obj_Daten) As Integer
        Return impeller.VentilatorLaden(data, fan, lookup, paths)
    End Function
End Class

' DataGridView.ColumnCount set.
Friend NotInheritable Class ColumnCountSetter
    Friend Shared Sub Invoke(ByVal grid As DataGridView, ByVal count As Integer)
        grid.ColumnCount = count
    End Sub
    Friend Shared Sub SetColumnCount(ByVal grid As DataGridView, ByVal count As Integer)
        Invoke(grid, count)
    End Sub
End Class

' Text to Decimal by Val (an empty box gives 0).
Friend NotInheritable Class SelfHolder113
    Friend Shared Function Invoke(ByVal text As String) As Decimal
        Return CDec(Conversion.Val(text))
    End Function
    Friend Shared Function Apply(ByVal text As String) As Decimal
        Return Invoke(text)
    End Function
    Friend Shared Function Convert(ByVal text As String) As Decimal
        Return Invoke(text)
    End Function
    Friend Shared Function GetValue(ByVal text As String) As Decimal
        Return Invoke(text)
    End Function
End Class

' DataGridView.CurrentCell.
Friend NotInheritable Class Sentinel0042
    Friend Shared Function Invoke(ByVal grid As DataGridView) As DataGridViewCell
        Return grid.CurrentCell
    End Function
End Class

' Laufrad1.VentilatorLaufradNummerWählen_LT_aufbereiten: shaft and motor start-up data (plain twin in VentilatorForm2).
Friend NotInheritable Class Sentinel0063
    Friend Shared Sub Execute(ByVal impeller As RVent1.Laufrad1, ByRef fan As RVent2.obj_Ventilator)
        impeller.VentilatorLaufradNummerWählen_LT_aufbereiten(fan)
    End Sub
    Friend Shared Sub CheckLimits(ByVal impeller As RVent1.Laufrad1, ByRef fan As RVent2.obj_Ventilator)
        Execute(impeller, fan)
    End Sub
End Class

' DataGridView.Columns.
Friend NotInheritable Class Sentinel0102
    Friend Shared Function Invoke(ByVal grid As DataGridView) As DataGridViewColumnCollection
        Return grid.Columns
    End Function
End Class

' ComboBox.SelectedItem.
Friend NotInheritable Class Sentinel0312
    Friend Shared Function Invoke(ByVal box As ComboBox) As Object
        Return box.SelectedItem
    End Function
End Class

' DataGridViewColumnCollection item.
Friend NotInheritable Class Sentinel0382
    Friend Shared Function Invoke(ByVal columns As DataGridViewColumnCollection, ByVal index As Integer) As DataGridViewColumn
        Return columns(index)
    End Function
End Class

' Decimal.Multiply.
Friend NotInheritable Class Sentinel0454
    Friend Shared Function Invoke(ByVal left As Decimal, ByVal right As Decimal) As Decimal
        Return Decimal.Multiply(left, right)
    End Function
    Friend Shared Function Execute(ByVal left As Decimal, ByVal right As Decimal) As Decimal
        Return Invoke(left, right)
    End Function
End Class

' DataGridViewCellEventArgs.RowIndex.
Friend NotInheritable Class Sentinel0473
    Friend Shared Function Invoke(ByVal e As DataGridViewCellEventArgs) As Integer
        Return e.RowIndex
    End Function
End Class

' DataGridViewCellEventArgs.ColumnIndex.
Friend NotInheritable Class Sentinel0492
    Friend Shared Function Invoke(ByVal e As DataGridViewCellEventArgs) As Integer
        Return e.ColumnIndex
    End Function
End Class

' exMListe.holeMotor: the motor chosen in the motor list (plain twin in VentilatorForm).
Friend NotInheritable Class Sentinel0512
    Friend Shared Sub Execute(ByVal list As TELSANIX.exMListe, ByRef motor As RVent2.obj_Motor)
        list.holeMotor(motor)
    End Sub
End Class

' DataGridView.ClearSelection.
Friend NotInheritable Class Sentinel0523
    Friend Shared Sub Apply(ByVal grid As DataGridView)
        grid.ClearSelection()
    End Sub
End Class

' Strings.Right.
Friend NotInheritable Class Sentinel053
    Friend Shared Function Invoke(ByVal text As String, ByVal length As Integer) As String
        Return Strings.Right(text, length)
    End Function
    Friend Shared Function Apply(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
    Friend Shared Function [Call](ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
    Friend Shared Function Combine(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
    Friend Shared Function Convert(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
    Friend Shared Function Execute(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
    Friend Shared Function InvokeStatic(ByVal text As String, ByVal length As Integer) As String
        Return Invoke(text, length)
    End Function
End Class

' Laufrad1.VentilatorLaufradNummerKontrolle_Lueftung: strength check and console (plain twin in VentilatorForm2).
Friend NotInheritable Class Sentinel062
    Friend Shared Sub Evaluate(ByVal impeller As RVent1.Laufrad1, ByRef fan As RVent2.obj_Ventilator, ByVal materials() As RVent2.obj_Werkstoff, ByVal prices() As Decimal, ByVal codes() As RVent2.obj_AKZ3, ByVal options() As Boolean, ByVal paths As RVent2.obj_Daten, ByVal reserve As Decimal)
        impeller.VentilatorLaufradNummerKontrolle_Lueftung(fan, materials, prices, codes, options, paths, reserve)
    End Sub
End Class

' Element get of a two-dimensional Integer array.
Friend NotInheritable Class Sentinel065
    Friend Shared Function Execute(ByVal values(,) As Integer, ByVal row As Integer, ByVal column As Integer) As Integer
        Return values(row, column)
    End Function
    Friend Shared Function Apply(ByVal values(,) As Integer, ByVal row As Integer, ByVal column As Integer) As Integer
        Return Execute(values, row, column)
    End Function
End Class

' Control.Size set.
Friend NotInheritable Class Sentinel0653
    Friend Shared Sub Invoke(ByVal control As Control, ByVal size As Size)
        control.Size = size
    End Sub
End Class

' DataGridViewCellStyle.BackColor set.
Friend NotInheritable Class Sentinel0734
    Friend Shared Sub Invoke(ByVal style As DataGridViewCellStyle, ByVal color As Color)
        style.BackColor = color
    End Sub
End Class

' DataGridView.Rows.
Friend NotInheritable Class Sentinel0812
    Friend Shared Function Invoke(ByVal grid As DataGridView) As DataGridViewRowCollection
        Return grid.Rows
    End Function
    Friend Shared Function Apply(ByVal grid As DataGridView) As DataGridViewRowCollection
        Return Invoke(grid)
    End Function
    Friend Shared Function Resolve(ByVal grid As DataGridView) As DataGridViewRowCollection
        Return Invoke(grid)
    End Function
End Class

' Control.Text set (tab pages and the form).
Friend NotInheritable Class Sentinel082
    Friend Shared Sub SetText(ByVal control As Control, ByVal text As String)
        control.Text = text
    End Sub
End Class

' ProjectData.ClearProjectError.
Friend NotInheritable Class Sentinel0833
    Friend Shared Sub Execute()
        Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError()
    End Sub
    Friend Shared Sub Apply()
        Execute()
    End Sub
End Class

' DataGridView.ColumnHeadersDefaultCellStyle.
Friend NotInheritable Class Sentinel090
    Friend Shared Function Invoke(ByVal grid As DataGridView) As DataGridViewCellStyle
        Return grid.ColumnHeadersDefaultCellStyle
    End Function
End Class

' DateAndTime.Now.
Friend NotInheritable Class Sentinel091
    Friend Shared Function Invoke() As Date
        Return DateAndTime.Now
    End Function
    Friend Shared Function [Call]() As Date
        Return Invoke()
    End Function
    Friend Shared Function Execute() As Date
        Return Invoke()
    End Function
    Friend Shared Function Run() As Date
        Return Invoke()
    End Function
End Class

' Cursors.WaitCursor.
Friend NotInheritable Class Sentinel0923
    Friend Shared Function Invoke() As Cursor
        Return Cursors.WaitCursor
    End Function
    Friend Shared Function GetValue() As Cursor
        Return Invoke()
    End Function
    Friend Shared Function Run() As Cursor
        Return Invoke()
    End Function
End Class

' DataGridViewCellStyle.Alignment set.
Friend NotInheritable Class Sentinel097
    Friend Shared Sub Invoke(ByVal style As DataGridViewCellStyle, ByVal alignment As DataGridViewContentAlignment)
        style.Alignment = alignment
    End Sub
    Friend Shared Sub Apply(ByVal style As DataGridViewCellStyle, ByVal alignment As DataGridViewContentAlignment)
        Invoke(style, alignment)
    End Sub
End Class

' DataGridViewCellCollection item.
Friend NotInheritable Class Sentinel098
    Friend Shared Function Invoke(ByVal cells As DataGridViewCellCollection, ByVal index As Integer) As DataGridViewCell
        Return cells(index)
    End Function
    Friend Shared Function Apply(ByVal cells As DataGridViewCellCollection, ByVal index As Integer) As DataGridViewCell
        Return Invoke(cells, index)
    End Function
    Friend Shared Function Fetch(ByVal cells As DataGridViewCellCollection, ByVal index As Integer) As DataGridViewCell
        Return Invoke(cells, index)
    End Function
    Friend Shared Function Resolve(ByVal cells As DataGridViewCellCollection, ByVal index As Integer) As DataGridViewCell
        Return Invoke(cells, index)
    End Function
End Class

' DataGridViewCell.Style.
Friend NotInheritable Class Sentinel1032
    Friend Shared Function Invoke(ByVal cell As DataGridViewCell) As DataGridViewCellStyle
        Return cell.Style
    End Function
    Friend Shared Function Apply(ByVal cell As DataGridViewCell) As DataGridViewCellStyle
        Return Invoke(cell)
    End Function
End Class

' Decimal.Subtract.
Friend NotInheritable Class Sentinel105
    Friend Shared Function Invoke(ByVal left As Decimal, ByVal right As Decimal) As Decimal
        Return Decimal.Subtract(left, right)
    End Function
End Class

' Ausgabe.Gesamtdruck: total pressure of the design point with the outlet dynamic pressure.
Friend NotInheritable Class Sentinel107
    Friend Shared Function Calculate(ByVal service As RVent2.Ausgabe, ByRef fan As RVent2.obj_Ventilator) As Single
        Return service.Gesamtdruck(fan)
    End Function
End Class

' Environment.TickCount.
Friend NotInheritable Class Sentinel1154
    Friend Shared Function Invoke() As Integer
        Return Environment.TickCount
    End Function
    Friend Shared Function GetTicks() As Integer
        Return Invoke()
    End Function
End Class

' exMListe.setAuswahl: switches the motor list between selecting and showing (plain twin in VentilatorForm).
Friend NotInheritable Class Sentinel1213
    Friend Shared Sub Invoke(ByVal list As TELSANIX.exMListe, ByVal selecting As Boolean)
        list.setAuswahl(selecting)
    End Sub
    Friend Shared Sub Execute(ByVal list As TELSANIX.exMListe, ByVal selecting As Boolean)
        Invoke(list, selecting)
    End Sub
End Class

' DataGridViewRow.DefaultCellStyle.
Friend NotInheritable Class Sentinel1282
    Friend Shared Function Invoke(ByVal row As DataGridViewRow) As DataGridViewCellStyle
        Return row.DefaultCellStyle
    End Function
End Class

' Element set of a two-dimensional Single array.
Friend NotInheritable Class Sentinel1314
    Friend Shared Sub Invoke(ByVal values(,) As Single, ByVal row As Integer, ByVal column As Integer, ByVal value As Double)
        values(row, column) = CSng(value)
    End Sub
    Friend Shared Sub Apply(ByVal values(,) As Single, ByVal row As Integer, ByVal column As Integer, ByVal value As Double)
        Invoke(values, row, column, value)
    End Sub
End Class

' Decimal.Round to a number of decimals.
Friend NotInheritable Class Sentinel1532
    Friend Shared Function Execute(ByVal value As Decimal, ByVal digits As Integer) As Decimal
        Return Decimal.Round(value, digits)
    End Function
End Class

' NewLateBinding.LateGet (a late-bound property read).
Friend NotInheritable Class SentinelHolder005
    Friend Shared Function Invoke(ByVal instance As Object, ByVal type As Type, ByVal memberName As String, ByVal arguments() As Object, ByVal argumentNames() As String, ByVal typeArguments() As Type, ByVal copyBack() As Boolean) As Object
        Return Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(instance, type, memberName, arguments, argumentNames, typeArguments, copyBack)
    End Function
End Class

' Conversion.Val of a value (its leading number; 0 for empty).
Friend NotInheritable Class SentinelHolder008
    Friend Shared Function Apply(ByVal value As Object) As Double
        Return Conversion.Val(value)
    End Function
End Class

' Strings.LCase.
Friend NotInheritable Class SentinelHolder081
    Friend Shared Function Invoke(ByVal text As String) As String
        Return Strings.LCase(text)
    End Function
    Friend Shared Function Apply(ByVal text As String) As String
        Return Invoke(text)
    End Function
    Friend Shared Function Execute(ByVal text As String) As String
        Return Invoke(text)
    End Function
End Class

' DataGridViewCellStyle.Font set.
Friend NotInheritable Class SentinelHolder083
    Friend Shared Sub Invoke(ByVal style As DataGridViewCellStyle, ByVal font As Font)
        style.Font = font
    End Sub
    Friend Shared Sub Apply(ByVal style As DataGridViewCellStyle, ByVal font As Font)
        Invoke(style, font)
    End Sub
End Class

' TextBoxBase.ReadOnly set.
Friend NotInheritable Class SentinelHolder111
    Friend Shared Sub Invoke(ByVal box As TextBoxBase, ByVal value As Boolean)
        box.ReadOnly = value
    End Sub
    Friend Shared Sub Apply(ByVal box As TextBoxBase, ByVal value As Boolean)
        Invoke(box, value)
    End Sub
End Class

' DataGridViewCellStyle.WrapMode set.
Friend NotInheritable Class SentinelHolder124
    Friend Shared Sub Invoke(ByVal style As DataGridViewCellStyle, ByVal mode As DataGridViewTriState)
        style.WrapMode = mode
    End Sub
    Friend Shared Sub Apply(ByVal style As DataGridViewCellStyle, ByVal mode As DataGridViewTriState)
        Invoke(style, mode)
    End Sub
End Class

' DataGridViewCell.ColumnIndex.
Friend NotInheritable Class SingletonHolder035
    Friend Shared Function Invoke(ByVal cell As DataGridViewCell) As Integer
        Return cell.ColumnIndex
    End Function
End Class

' TabControl.SelectedTab.
Friend NotInheritable Class SingletonHolder061
    Friend Shared Function Invoke(ByVal tabs As TabControl) As TabPage
        Return tabs.SelectedTab
    End Function
End Class

' DataGridViewCell.RowIndex.
Friend NotInheritable Class SingletonHolder094
    Friend Shared Function Invoke(ByVal cell As DataGridViewCell) As Integer
        Return cell.RowIndex
    End Function
End Class

' DataGridViewRow.Cells.
Friend NotInheritable Class SingletonHolder1092
    Friend Shared Function Invoke(ByVal row As DataGridViewRow) As DataGridViewCellCollection
        Return row.Cells
    End Function
    Friend Shared Function Apply(ByVal row As DataGridViewRow) As DataGridViewCellCollection
        Return Invoke(row)
    End Function
    Friend Shared Function Fetch(ByVal row As DataGridViewRow) As DataGridViewCellCollection
        Return Invoke(row)
    End Function
    Friend Shared Function Resolve(ByVal row As DataGridViewRow) As DataGridViewCellCollection
        Return Invoke(row)
    End Function
End Class

' Control getter: the impeller picture (PictureBox2) of the fan design form.
Friend NotInheritable Class SingletonHolder1102
    Friend Shared Function Invoke(ByVal form As ItemListForm) As PictureBox
        Return form.PictureBox2
    End Function
End Class

' DataGridView.ColumnHeadersHeight.
Friend NotInheritable Class SingletonHolder1142
    Friend Shared Function Invoke(ByVal grid As DataGridView) As Integer
        Return grid.ColumnHeadersHeight
    End Function
End Class

' ComboBox.DropDownWidth set.
Friend NotInheritable Class SingletonHolder1402
    Friend Shared Sub Invoke(ByVal box As ComboBox, ByVal width As Integer)
        box.DropDownWidth = width
    End Sub
End Class

' DataGridViewCell.Size.
Friend NotInheritable Class SingletonHolder146
    Friend Shared Function Invoke(ByVal cell As DataGridViewCell) As Size
        Return cell.Size
    End Function
End Class

' Strings.Replace.
Friend NotInheritable Class SingletonHolder151
    Friend Shared Function Invoke(ByVal expression As String, ByVal find As String, ByVal replacement As String, ByVal start As Integer, ByVal count As Integer, ByVal compare As CompareMethod) As String
        Return Strings.Replace(expression, find, replacement, start, count, compare)
    End Function
    Friend Shared Function Execute(ByVal expression As String, ByVal find As String, ByVal replacement As String, ByVal start As Integer, ByVal count As Integer, ByVal compare As CompareMethod) As String
        Return Invoke(expression, find, replacement, start, count, compare)
    End Function
End Class

' Back colour of the grid column headers.
Friend NotInheritable Class SingletonHolder153
    Friend Shared Function Evaluate() As Color
        Return Color.Navy
    End Function
End Class

' Strings.InStr.
Friend NotInheritable Class TextPositionFinder
    Friend Shared Function Invoke(ByVal text As String, ByVal find As String, ByVal compare As CompareMethod) As Integer
        Return Strings.InStr(text, find, compare)
    End Function
    Friend Shared Function Apply(ByVal text As String, ByVal find As String, ByVal compare As CompareMethod) As Integer
        Return Invoke(text, find, compare)
    End Function
    Friend Shared Function [Call](ByVal text As String, ByVal find As String, ByVal compare As CompareMethod) As Integer
        Return Invoke(text, find, compare)
    End Function
    Friend Shared Function Execute(ByVal text As String, ByVal find As String, ByVal compare As CompareMethod) As Integer
        Return Invoke(text, find, compare)
    End Function
    Friend Shared Function Run(ByVal text As String, ByVal find As String, ByVal compare As CompareMethod) As Integer
        Return Invoke(text, find, compare)
    End Function
End Class

' Ausgabe.TextUebersetzen: a text in the screen language.
Friend NotInheritable Class Translator
    Friend Shared Function Translate(ByVal service As RVent2.Ausgabe, ByVal settings As RVent2.obj_Einstellungen, ByVal text As String) As String
        Return service.TextUebersetzen(settings, text)
    End Function
End Class

' User.Name (of My.User).
Friend NotInheritable Class UserText
    Friend Shared Function Apply(ByVal user As Microsoft.VisualBasic.ApplicationServices.User) As String
        Return user.Name
    End Function
End Class

' Late-bound not-equal test of two values.
Friend NotInheritable Class ValueCheck
    Friend Shared Function Apply(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
        Return Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectNotEqual(left, right, textCompare)
    End Function
End Class

End Namespace
