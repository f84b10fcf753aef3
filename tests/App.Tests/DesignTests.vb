Imports System.Reflection
Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The design form (ItemListForm) for a fan chosen on the chart: opening, design type, weight,
''' report grids, cell editing, recalculation, the motor tab, the LRVO type record and the F1 help, through the
''' form's own handlers. Each test closes the form it opened.
''' </summary>
Public Class DesignTests

    ' The text of one grid cell.
    Private Shared Function Cell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer) As String
        Return Convert.ToString(grid.Rows(row).Cells(column).Value)
    End Function

    ' The distinct AKZ3 codes of one design's control codes, behind the "none" entry, as the code
    ' lists of the design tab offer them.
    Private Shared Function CodesOf(ByVal bauform As String) As String()
        Dim codes As New List(Of String) From {TextResources.GetResource(22126)}
        For Each code As RVent2.obj_AKZ3 In AppState.ControlCodes
            If code.Bauform = bauform AndAlso Not codes.Contains(code.AKZ3) Then codes.Add(code.AKZ3)
        Next
        Return codes.ToArray()
    End Function

    ' On the material tab, a click on the first part's material cell opens the cell combo, which
    ' takes the material other than the cell's; gives that material.
    Private Shared Function ChooseOtherMaterial(ByVal design As ItemListForm) As String
        RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage3)
        Dim grid As DataGridView = design.GridLr
        grid.CurrentCell = grid.Rows(1).Cells(1)
        RunAnswered(Sub() Raise(grid, "OnCellClick", New DataGridViewCellEventArgs(1, 1)))
        Dim editor As ComboBox = design.CBox1
        Assert.True(editor.Visible)
        Dim other As Integer = If(CStr(editor.Items(0)) = editor.Text, 1, 0)
        Dim material As String = CStr(editor.Items(other))
        RunAnswered(Sub() editor.SelectedIndex = other)
        Return material
    End Function

    Private Shared Function Items(ByVal box As ComboBox) As String()
        Dim list As New List(Of String)
        For Each item As Object In box.Items
            list.Add(CStr(item))
        Next
        Return list.ToArray()
    End Function

    <Fact>
    Public Sub ToolbarOpensTheDesignFormForTheChosenFanOnlyForAnAdmin()
        Dim window As TELSANIX.FrmAnzeige = ChooseFan()
        AppState.ActiveFan.Vorgabe.Rechenart = 0
        Dim shown As New List(Of String)
        ' The form opens modally: read it while it is open, then close it.
        Dim look As EventHandler = Sub(sender, e)
                                       For Each open As Form In Application.OpenForms
                                           If TypeOf open Is ItemListForm AndAlso open.Modal Then
                                               Dim design As ItemListForm = DirectCast(open, ItemListForm)
                                               shown.Add(Cell(design.GridDaten, 0, 1))
                                               shown.Add(design.ComboBox1.Text)
                                               shown.Add(design.TextBox1.Text)
                                               design.Close()
                                               Exit For
                                           End If
                                       Next
                                   End Sub
        AddHandler Application.Idle, look
        Try
            AppState.HasAdminRights = False
            ClickToolbar(window, window.TSBCalc)
            Assert.Empty(shown)

            AppState.HasAdminRights = True
            ClickToolbar(window, window.TSBCalc)
        Finally
            RemoveHandler Application.Idle, look
            AppState.HasAdminRights = True
        End Try

        With AppState.ActiveFan.Vorgabe
            Assert.Equal(New String() {.TYP, .BAUFORM, (.V1 * 3600D).ToString("0.0")}, shown.ToArray())
        End With
    End Sub

    <Fact>
    Public Sub ChoosingTheOtherDesignRefillsItsCodeLists()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            Assert.Equal("1185", design.ComboBox1.Text)
            Assert.Equal(CodesOf("1185"), Items(design.ComboBox16))
            Assert.NotEqual(CodesOf("1185"), CodesOf("3248"))

            RunAnswered(Sub() design.ComboBox1.SelectedItem = "3248")

            Assert.Equal(CodesOf("3248"), Items(design.ComboBox16))
            Assert.Equal(CodesOf("3248"), Items(design.ComboBox17))
            Assert.Equal(0, design.ComboBox16.SelectedIndex)
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub VariantListFollowsTheBearingChoiceAndKeepsTheHousing()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            ' Distinct: a test run signs in more than once, and each start-up reads the catalogue again.
            Dim housing As String = design.ComboBox14.Text
            Assert.Equal(New String() {"22105"}, Items(design.ComboBox6).Distinct())

            RunAnswered(Sub() design.ComboBox5.SelectedItem = "13588")

            Assert.Equal(New String() {"13420"}, Items(design.ComboBox6).Distinct())
            Assert.Equal(0, design.ComboBox6.SelectedIndex)
            Assert.Equal(housing, design.ComboBox14.Text)
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub WeightEntryRenewsTheWeightRowsOfTheResultsGrid()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            Dim grid As DataGridView = design.GridDaten
            Dim rows As Integer = grid.Rows.Count
            Dim total As Decimal = Decimal.Parse(Cell(grid, rows - 1, 1))
            Dim weight As TextBox = DirectCast(design.Controls(TextResources.GetResource(22178) & "1"), TextBox)

            RunAnswered(Sub() weight.Text = "250")

            Assert.Equal(250D, AppState.CompareFan.Vorgabe.Gewicht)
            Assert.Equal(rows, grid.Rows.Count)
            Assert.Equal("250", Cell(grid, rows - 2, 1))
            Assert.Equal(total + 250D, Decimal.Parse(Cell(grid, rows - 1, 1)))
            Assert.True(grid.Rows(rows - 1).Cells(1).Style.Font.Bold)
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReportTabsFillTheStrengthAndTheWeightsGrids()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage3)

            Dim strength As DataGridView = design.GridLrFest
            Assert.True(strength.Visible)
            Assert.Equal(6, strength.Rows.Count)
            For loadCase As Integer = 0 To 5
                Assert.Equal(AppState.CompareFan.Laufrad.Festigkeit.sigmaS(loadCase, 0).ToString("0.00"), Cell(strength, loadCase, 2))
            Next

            RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage5)

            Dim weights As DataGridView = design.GridLr
            Assert.Same(design.TabPage5, weights.Parent)
            With AppState.CompareFan.Konsole.Gewicht
                Dim frame As DataGridViewRow = Nothing
                For Each row As DataGridViewRow In weights.Rows
                    If Convert.ToString(row.Cells(2).Value) = .Typ_GRahmen Then frame = row
                Next
                Assert.NotNull(frame)
                Assert.True(.m_GRahmen > 0D)
                Assert.Equal(.m_GRahmen.ToString("0.00"), Convert.ToString(frame.Cells(5).Value))
            End With
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CellComboSetsTheImpellerMaterialForItsParts()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            Dim material As String = ChooseOtherMaterial(design)

            Assert.False(design.CBox1.Visible)
            For row As Integer = 1 To 7
                Assert.Equal(material, Cell(design.GridLr, row, 1))
            Next
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CellTextBoxEditsTheClickedCellInPlace()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage4)
            Dim grid As DataGridView = design.GridLr
            grid.CurrentCell = grid.Rows(5).Cells(3)
            RunAnswered(Sub() Raise(grid, "OnCellClick", New DataGridViewCellEventArgs(3, 5)))
            Dim editor As TextBox = design.CTxt1
            Assert.True(editor.Visible)
            ' The editor lies over the clicked cell, not a row header's width to its left.
            Assert.InRange(editor.Left - grid.Left - grid.GetCellDisplayRectangle(3, 5, False).Left, -8, 8)

            editor.Text = "4.5"
            RunAnswered(Sub() Raise(editor, "OnLeave", EventArgs.Empty))

            Assert.False(editor.Visible)
            Assert.Equal("4.5", Cell(grid, 5, 3))
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReportConfirmTakesTheImpellerMaterialOfTheCellCombo()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            Dim material As String = ChooseOtherMaterial(design)

            RunAnswered(AddressOf design.Button1.PerformClick)

            Assert.Equal(material, AppState.CompareFan.Laufrad.Gewicht.Mat_T)
            Assert.Equal(material, AppState.CompareFan.Laufrad.Gewicht.Mat_K)
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AdminRecalculationGivesANewFanAndRefusesAPointOutOfReach()
        ' The chart gives RF1-250 its speed for 700 m³/h at 900 Pa, the point that stays the design
        ' operating point; the recalculation for 600 m³/h at 800 Pa needs less.
        ChooseFan(700.0F / 3600.0F, 900.0F)
        AppState.HasAdminRights = True
        Dim design As ItemListForm = My.Forms.ItemListForm
        RunAnswered(AddressOf design.Show)
        Try
            Dim type As String = AppState.ActiveFan.Vorgabe.TYP
            Dim chartSpeed As Decimal = AppState.ActiveFan.Vorgabe.Nb
            OpenedForms.Clear()

            Recalculate(design)

            Assert.Empty(OpenedForms)
            Assert.True(AppState.IsValid)
            With AppState.ActiveFan
                Assert.Equal(type, .Vorgabe.TYP)
                Assert.Equal(600D, Math.Round(.Vorgabe.V1 * 3600D, 6))
                Assert.Equal(800D, .Vorgabe.dPt)
                Assert.InRange(.Vorgabe.Nb, 1D, chartSpeed - 1D)
                Assert.True(.LufttechnischeDaten.PM > 0D)
                Assert.Equal(.Vorgabe.Nb.ToString("0.###"), Cell(design.GridDaten, 3, 1))
            End With
            Assert.Same(design.TabPage2, design.TabCtl.SelectedTab)

            RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage1)
            design.TextBox1.Text = "3600"
            design.TextBox2.Text = "1000"
            OpenedMessages.Clear()
            RunAnswered(AddressOf design.Button1.PerformClick)

            Assert.False(AppState.IsValid)
            Assert.Single(OpenedMessages)
            Assert.StartsWith("Kein Laufrad erreicht den Betriebspunkt", OpenedMessages(0))
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RecalculationIsRefusedToANonAdmin()
        Dim design As ItemListForm = OpenDesignForm()
        Dim before As RVent2.obj_VorgabeListe = AppState.ActiveFan.Vorgabe
        AppState.HasAdminRights = False
        Try
            OpenedForms.Clear()

            Recalculate(design)

            Assert.Empty(OpenedForms)
            Assert.True(AppState.IsValid)
            Assert.Equal(before.V1, AppState.ActiveFan.Vorgabe.V1)
            Assert.Equal(before.dPt, AppState.ActiveFan.Vorgabe.dPt)
            Assert.Equal(before.Nb, AppState.ActiveFan.Vorgabe.Nb)
        Finally
            AppState.HasAdminRights = True
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MotorTabConfirmTakesTheChosenMotor()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            Recalculate(design)
            Dim list As TELSANIX.exMListe = design._list
            Assert.True(list.tbl_view_Motor.Enabled)
            RunAnswered(Sub() Raise(list.tbl_view_Motor, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, 2 * TELSANIX.exMListe.MotorTabelle.ZeilenHoehe + 5, 0)))
            Dim chosen As String = list.M_TBox01.Text
            Assert.NotEqual("", chosen)

            RunAnswered(AddressOf design.Button1.PerformClick)

            Assert.Equal(chosen, AppState.ActiveFan.Motor.Artikelnr)
            Assert.Equal(CDec(AppState.ActiveFan.Motor.Gewicht).ToString("0.###"), Cell(design.GridDaten, 11, 1))
            Assert.False(list.tbl_view_Motor.Enabled)
            Assert.Same(design.TabPage3, design.TabCtl.SelectedTab)

            ' The next recalculation on the design tab lays the console on the motor's shaft
            ' height (its frame size H in mm).
            Dim shaftHeight As Decimal = CDec(AppState.CompareFan.Motor.H) / 1000D
            design.TabCtl.SelectedTab = design.TabPage1
            Recalculate(design)
            Assert.Equal(shaftHeight, AppState.CompareFan.Konsole.Masse.hAchse)
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LrvoRecordIsWrittenAndAskedAboutWhenItExists()
        ' The type list starts empty and is put back as it was afterwards: the design form loads a
        ' stored record of its fan's type.
        Dim file As String = RVent2.DataFiles.FullName("Typen.xml")
        Dim kept As Byte() = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
        If kept IsNot Nothing Then IO.File.Delete(file)
        Dim design As ItemListForm = OpenDesignForm()
        Dim settings As SettingsForm = My.Forms.SettingsForm
        Try
            RunAnswered(AddressOf settings.Show)
            Assert.Equal(AppState.ActiveFan.Vorgabe.TYP, settings.TextBox1.Text)
            RunAnswered(Sub() settings.LStCombo2.SelectedItem = "RF1")
            Assert.Equal(0, settings.DataGridView1.Rows.Count)
            OpenedForms.Clear()
            OpenedMessages.Clear()

            RunAnswered(AddressOf settings.Button1.PerformClick)
            Assert.Empty(OpenedForms)
            settings.CheckBox1.Checked = True
            RunAnswered(AddressOf settings.Button1.PerformClick)

            ' The overwrite question comes for the second write only; declined, the first record stays.
            Assert.Equal(New String() {AppState.Settings.capt(6198)}, OpenedMessages.ToArray())
            RunAnswered(Sub() settings.LStCombo2.SelectedItem = "RF2")
            RunAnswered(Sub() settings.LStCombo2.SelectedItem = "RF1")
            Dim grid As DataGridView = settings.DataGridView1
            Assert.Equal(1, grid.Rows.Count)
            Assert.Equal(AppState.ActiveFan.Vorgabe.TYP, Convert.ToString(grid.Rows(0).Cells("TYP").Value))
            Assert.Equal(0, CInt(grid.Rows(0).Cells("Freigabe").Value))
        Finally
            settings.Close()
            design.Close()
            If IO.File.Exists(file) Then IO.File.Delete(file)
            If kept IsNot Nothing Then IO.File.WriteAllBytes(file, kept)
        End Try
    End Sub

    <Fact>
    Public Sub ChartReclickAfterACancelledInputFormChoosesThePointsFanAgain()
        Dim window As TELSANIX.FrmAnzeige = ChooseFan()
        ' A point whose first fan is not the type index that the input form leaves behind (1).
        Dim zy, zx As Integer
        For zy = 0 To AppState.FanList.NY
            For zx = 0 To AppState.FanList.NX(zy)
                If AppState.FanList.TypNr(0, zy, zx) > 1 Then Exit For
            Next
            If zx <= AppState.FanList.NX(zy) Then Exit For
        Next
        ClickChart(window.DisplayPanel, zy, zx)
        Dim chosen As String = AppState.SpecificationList(AppState.FanList.TypNr(0, zy, zx)).TYP
        Assert.Equal(chosen, AppState.ActiveFan.Vorgabe.TYP)
        OpenedForms.Clear()

        ClickToolbar(window, window.TSBEingabe)
        Assert.Equal(New String() {"FrmEingabe"}, OpenedForms.ToArray())
        ClickChart(window.DisplayPanel, zy, zx)

        ' The input form leaves its series flag in the chosen type index; the click chooses again.
        Assert.Equal(AppState.FanList.TypNr(0, zy, zx), AppState.ActivePointCount)
        Assert.Equal(chosen, AppState.ActiveFan.Vorgabe.TYP)
    End Sub

    <Fact>
    Public Sub FooterButtonOpensTheOutputDialogForTheFanKeptAfterARefusedRecalculation()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            Dim type As String = AppState.ActiveFan.Vorgabe.TYP
            design.TextBox1.Text = "3600"
            design.TextBox2.Text = "1000"
            RunAnswered(AddressOf design.Button1.PerformClick)
            Assert.False(AppState.IsValid)
            Assert.Equal(type, AppState.ActiveFan.Vorgabe.TYP)
            OpenedForms.Clear()

            RunAnswered(AddressOf design.Button2.PerformClick)

            Assert.Equal(New String() {"PrintOptionsForm"}, OpenedForms.ToArray())
            With AppState.ActiveFan.Kopfdaten
                Assert.Equal(New String() {type, AppState.ActiveFan.Vorgabe.BAUFORM}, New String() {.Typ, .Bauform})
            End With
        Finally
            design.Close()
        End Try
    End Sub
    <Fact>
    Public Sub ChartButtonsStepThroughThePriceAndWeightTables()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            RunAnswered(Sub() design.CheckBox13.Checked = True)
            RunAnswered(AddressOf design.BtnReset.PerformClick)
            Dim limit As String = design.TextBox1.Text

            RunAnswered(AddressOf design.BtnNP1.PerformClick)
            Dim first As String = design.TextBox1.Text
            Assert.True(CDec(first) < CDec(limit))
            RunAnswered(AddressOf design.BtnNP1.PerformClick)
            Assert.True(CDec(design.TextBox1.Text) < CDec(first))
            RunAnswered(AddressOf design.BtnNP3.PerformClick)
            Assert.Equal(first, design.TextBox1.Text)
            Assert.Equal(CSng(first), AppState.FanList.XPunkt(0, 0))
            RunAnswered(AddressOf design.BtnNP2.PerformClick)
            Assert.Equal(limit, design.TextBox1.Text)
            RunAnswered(AddressOf design.BtnNP4.PerformClick)
            Assert.Equal(CSng(design.TextBox2.Text), AppState.FanList.YPunkt(0))
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReportGridCopiesTheSelectedCellsToTheClipboard()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage3)
            Dim grid As DataGridView = design.GridLr
            grid.ClearSelection()
            grid.Rows(2).Cells(0).Selected = True
            RunAnswered(Sub() Raise(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 20, 20, 0)))
            Assert.True(design.ContextMenuStrip1.Visible)

            RunAnswered(AddressOf design.CopyToolStripMenuItem.PerformClick)

            Assert.Equal(Cell(grid, 2, 0), Clipboard.GetText())
            Assert.True(grid.ReadOnly)
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NumericInputsOutsideTheirLimitsShowTheLimitMessage()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            Dim boxes() As TextBox = {design.TextBox6, design.TextBox4, design.TxtInput1, design.TxtInput2, design.TxtInput3}
            Dim entries()() As String = {New String() {"20000", "-1", "abc", "1000"}, New String() {"600", "-60", "abc", "20"},
                                         New String() {"200", "-1", "abc", "30"}, New String() {"200", "-1", "abc", "45"}, New String() {"99", "1", "abc", "12"}}
            Dim messages()() As Integer = {New Integer() {21731, 15937, 21722}, New Integer() {21742, 16804, 16804},
                                           New Integer() {10202, 16804, 561}, New Integer() {10202, 16804, 561}, New Integer() {16804, 776, 561}}
            For box As Integer = 0 To 4
                For entry As Integer = 0 To 3
                    boxes(box).Text = entries(box)(entry)
                    RunAnswered(Sub() Raise(boxes(box), "OnValidated", EventArgs.Empty))
                    Dim expected As String = If(entry < 3, TextResources.GetResource(messages(box)(entry)), entries(box)(entry))
                    Assert.Equal(expected, boxes(box).Text)
                Next
            Next
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OptionBoxesExcludeEachOtherAndTheIntakeBoxEnablesItsLists()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            design.CheckBox1.Checked = True
            design.CheckBox2.Checked = True
            Assert.False(design.CheckBox1.Checked)
            design.CheckBox1.Checked = True
            Assert.False(design.CheckBox2.Checked)

            design.CheckBox11.Checked = True
            Assert.True(design.ComboBox12.Enabled AndAlso design.ComboBox13.Enabled)
            Assert.Equal(0, design.ComboBox13.SelectedIndex)
            design.CheckBox11.Checked = False
            Assert.False(design.ComboBox12.Enabled OrElse design.ComboBox13.Enabled)
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub F1ShowsTheImpellerHelp()
        Dim design As ItemListForm = OpenDesignForm()
        Dim help As ImpellerVariantsForm = Nothing
        Try
            ' F1 in the flow box as the toolkit delivers a key press: WM_KEYDOWN with VK_F1.
            Dim press As Message = Message.Create(design.TextBox1.Handle, &H100, New IntPtr(&H70), IntPtr.Zero)
            RunAnswered(Sub() GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(design.TextBox1, New Object() {press}))

            help = Application.OpenForms.OfType(Of ImpellerVariantsForm)().SingleOrDefault()
            Assert.True(help IsNot Nothing AndAlso help.Visible)
            ' Its eight pictures (blank placeholders) are loaded and hidden.
            Dim pictures As List(Of PictureBox) = help.Controls.OfType(Of PictureBox)().ToList()
            Assert.Equal(8, pictures.Count)
            Assert.All(pictures, Sub(p) Assert.True(p.Image IsNot Nothing AndAlso Not p.Visible))
        Finally
            If help IsNot Nothing Then help.Close()
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CancelOpensTheInputFormAndCloseEndsTheDesignForm()
        Dim design As ItemListForm = OpenDesignForm()
        OpenedForms.Clear()

        RunAnswered(AddressOf design.Button3.PerformClick)

        Assert.Equal(New String() {"FrmEingabe"}, OpenedForms.ToArray())
        Assert.True(design.Visible)
        RunAnswered(AddressOf design.BeendenToolStripMenuItem.PerformClick)
        Assert.True(design.IsDisposed)
    End Sub

    <Fact>
    Public Sub DesignTabConfirmAcceptsAFanChosenOnTheChartAtItsPoint()
        ' The chart gives RF1-250 its speed for 600 m³/h at 800 Pa; the design form's confirm
        ' recalculates the same point with that speed as the limit.
        ChooseFan(600.0F / 3600.0F, 800.0F, design:="KR1")
        AppState.HasAdminRights = True
        Dim design As ItemListForm = My.Forms.ItemListForm
        RunAnswered(AddressOf design.Show)
        Try
            Assert.Equal(AppState.ActiveFan.Vorgabe.Nb, CDec(Val(design.TextBox6.Text)))
            OpenedMessages.Clear()

            RunAnswered(AddressOf design.Button1.PerformClick)

            Assert.Empty(OpenedMessages)
            Assert.True(AppState.IsValid)
            Assert.Equal("RF1-250", AppState.ActiveFan.Vorgabe.TYP)
        Finally
            design.Close()
        End Try
    End Sub
End Class
