Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The 3-D view (RadialVentPanel) in its window and on the design form's and the output
''' dialog's tabs, and the batch run (VentilatorForm2), through the program's own handlers.
''' </summary>
Public Class ViewAndBatchTests

    ' The picture as PNG bytes, to tell two drawings apart.
    Private Shared Function Png(ByVal image As Drawing.Image) As Byte()
        Using stream As New IO.MemoryStream
            image.Save(stream, Drawing.Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

    Private Shared Function ViewButton(ByVal view As RadialVentPanel, ByVal caption As String) As Button
        Return view.Panel4.Controls.OfType(Of Button)().First(Function(b) b.Text = caption)
    End Function

    ' The read-out of a fan as OnRecalculate writes it.
    Private Shared Sub AssertShowsDimensions(ByVal view As RadialVentPanel, ByVal fan As RVent2.obj_Ventilator)
        Assert.Contains("D2s: " & Format(fan.Laufrad.Masse.D2s * 1000, "0"), view.Lbl3d1.Text)
        Assert.Contains("D2 min / max: " & Format(fan.Laufrad.Masse.D2min * 1000, "0") & " / " & Format(fan.Laufrad.Masse.D2max * 1000, "0"), view.Lbl3d1.Text)
        Assert.StartsWith("Schaufeln: " & CStr(Fix(fan.Laufrad.Masse.SpZ)) & "   c1: ", view.Lbl3d3.Text)
        Assert.True(fan.Laufrad.Masse.SpZ > 0 AndAlso fan.Laufrad.Masse.D2min > 0)
        Assert.DoesNotContain("NaN", view.Lbl3d3.Text)
    End Sub

    <Fact>
    Public Sub ThreeDWindowShowsTheFanAndTurnsZoomsAndJumpsOnItsButtons()
        Dim design As ItemListForm = OpenDesignForm()
        Recalculate(design)
        RunAnswered(Sub() Raise(design.ToolBar1, "OnItemClicked", New ToolStripItemClickedEventArgs(design.ToolStripButton2)))
        Application.DoEvents()
        Dim window As MainForm = Application.OpenForms.OfType(Of MainForm)().Single()
        Dim view As RadialVentPanel = window.Controls.OfType(Of RadialVentPanel)().Single()
        ' The window's name is not one of the two the panel checks, so it shows the comparison fan.
        AssertShowsDimensions(view, AppState.CompareFan)
        Dim start() As Byte = Png(view.PictureBox1.Image)

        ' Held down, a rotate button turns the view on every tick of the panel's timer.
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
        Raise(ViewButton(view, "X+"), "OnMouseDown", press)
        Dim until As Date = Now.AddMilliseconds(400)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Raise(ViewButton(view, "X+"), "OnMouseUp", press)
        Assert.NotEqual(start, Png(view.PictureBox1.Image))

        ' The preset "." jumps back to the start view.
        Raise(ViewButton(view, "."), "OnMouseDown", press)
        Raise(view.Timer1, "OnTick", EventArgs.Empty)
        Assert.Equal(start, Png(view.PictureBox1.Image))

        ' Zooming in stops after 50 steps, even while the button stays down or is pressed again;
        ' zooming out still works.
        Raise(ViewButton(view, "<"), "OnMouseDown", press)
        For tick As Integer = 1 To 50
            Raise(view.Timer1, "OnTick", EventArgs.Empty)
        Next
        Dim zoomed As Drawing.Image = view.PictureBox1.Image
        Raise(view.Timer1, "OnTick", EventArgs.Empty)
        Raise(ViewButton(view, "<"), "OnMouseDown", press)
        Raise(view.Timer1, "OnTick", EventArgs.Empty)
        Assert.Same(zoomed, view.PictureBox1.Image)
        Raise(ViewButton(view, ">"), "OnMouseDown", press)
        Raise(view.Timer1, "OnTick", EventArgs.Empty)
        Assert.NotSame(zoomed, view.PictureBox1.Image)
        Raise(ViewButton(view, ">"), "OnMouseUp", press)

        window.Close()
        design.Close()
    End Sub

    <Fact>
    Public Sub ThreeDPanelShowsTheFanOnTheDesignFormAndTheOutputDialog()
        Dim design As ItemListForm = OpenDesignForm()
        Recalculate(design)
        ' The design form redraws its panel in the middle of its recalculation, so the read-out
        ' is that of the impeller, not yet of the final blade count.
        With design._calculator
            Assert.Contains("D2s: " & Format(AppState.CompareFan.Laufrad.Masse.D2s * 1000, "0"), .Lbl3d1.Text)
            Assert.Matches("^Schaufeln: [1-9]", .Lbl3d3.Text)
            Assert.DoesNotContain("NaN", .Lbl3d3.Text)
        End With
        design.Close()

        ' The output dialog shows the panel only for a fan that carries a weight (the design form's
        ' weight entry is reset when it loads again, so the weight is given here).
        AppState.ActiveFan.Vorgabe.Gewicht = 250D
        Dim dialog As PrintOptionsForm = My.Forms.PrintOptionsForm
        RunAnswered(AddressOf dialog.Show)
        Application.DoEvents()
        Dim view As RadialVentPanel = dialog.FourthTabPage.Controls.OfType(Of RadialVentPanel)().Single()
        AssertShowsDimensions(view, AppState.CompareFan)
        ' A check box of the panel draws the fan again with that part left out.
        Dim before() As Byte = Png(view.PictureBox1.Image)
        view.Chk3d1.Checked = False
        Assert.NotEqual(before, Png(view.PictureBox1.Image))
        dialog.Close()
    End Sub

    <Fact>
    Public Sub BatchListRunsTheFlaggedRowsAndWritesTheirStatus()
        ' The run stores its fans in the type list, which is put back as it was afterwards.
        Dim file As String = RVent2.DataFiles.FullName("Typen.xml")
        Dim kept As Byte() = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
        If kept IsNot Nothing Then IO.File.Delete(file)
        Dim design As ItemListForm = OpenDesignForm()
        Try
            RunAnswered(AddressOf design.BatchListeToolStripMenuItem.PerformClick)
            Dim batch As VentilatorForm2 = Application.OpenForms.OfType(Of VentilatorForm2)().Single()
            Dim table As DataTable = DirectCast(batch.DataGridView1.DataSource, DataSet).Tables("13177")
            ' The shipped table: three rows, the first and the last flagged.
            Assert.Equal(New Object() {True, False, True}, table.Rows.Cast(Of DataRow)().Select(Function(r) r("13326")).ToArray())

            ' The first row edited to a point where a type of another series would be cheaper.
            table.Rows(0)("13358") = 1500
            table.Rows(0)("13365") = 1100
            ' With CheckBox1 ticked the fans are stored released.
            batch.CheckBox1.Checked = True
            RunAnswered(AddressOf batch.Button1.PerformClick)

            Dim status() As Object = table.Rows.Cast(Of DataRow)().Select(Function(r) r("14053")).ToArray()
            Assert.Equal(New Object() {"13794", DBNull.Value, "13794"}, status)
            Assert.Equal(New Object() {False, False, False}, table.Rows.Cast(Of DataRow)().Select(Function(r) r("13326")).ToArray())
            Dim records As DataTable = RVent2.DataFiles.Load("Typen.xml").Tables("LRVO")
            Assert.Equal(2, records.Rows.Count)
            Assert.All(records.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(1, CInt(r("Freigabe"))))
            Assert.All(records.Rows.Cast(Of DataRow)(), Sub(r) Assert.StartsWith("RF1-", CStr(r("TYP"))))
            Assert.Equal(TextResources.GetResource(13002), batch.Button1.Text)

            ' Flagged again, a row whose type record exists keeps that record and says so.
            table.Rows(0)("13326") = True
            batch.CheckBox1.Checked = False
            RunAnswered(AddressOf batch.Button1.PerformClick)
            Assert.Equal("13955", table.Rows(0)("14053"))
            Assert.All(RVent2.DataFiles.Load("Typen.xml").Tables("LRVO").Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(1, CInt(r("Freigabe"))))
            batch.Close()
        Finally
            design.Close()
            If IO.File.Exists(file) Then IO.File.Delete(file)
            If kept IsNot Nothing Then IO.File.WriteAllBytes(file, kept)
        End Try
    End Sub

    <Fact>
    Public Sub CaptionWindowBuildsItsLabelsOnceWhenFirstShown()
        MainWindow()
        Dim legend As New GridForm
        legend.Show()
        Application.DoEvents()
        Dim count As Integer = legend.Controls.Count
        Assert.True(count > 1)
        ' The first row label takes its own caption, the key labels the prefix and theirs.
        Dim label As String = TextResources.GetResource(27690)
        Assert.Equal(AppState.Settings.capt(100), legend.Controls(label & "1").Text)
        Assert.Equal(TextResources.GetResource(11756) & AppState.Settings.capt(111), legend.Controls(label & "11").Text)
        legend.Hide()
        legend.Show()
        Application.DoEvents()
        Assert.Equal(count, legend.Controls.Count)
        legend.Close()
    End Sub

    <Fact>
    Public Sub PickListAppendsTheChosenEntryToTheDesignFormsFlow()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            Dim typed As String = design.TextBox1.Text
            Dim pick As ItemListForm2 = My.Forms.ItemListForm2
            pick.PopulateList(1)
            Assert.False(design.Enabled)
            Assert.Equal(85, pick.List1.Items.Count)
            Assert.Equal(typed, pick.List1.Items(0))
            pick.List1.SelectedIndex = 0
            RunAnswered(Sub() Raise(pick.List1, "OnDoubleClick", EventArgs.Empty))
            Assert.Equal(typed & typed, design.TextBox1.Text)
            Assert.True(design.Enabled)
            Assert.True(pick.IsDisposed)
        Finally
            design.Close()
        End Try
    End Sub
End Class
