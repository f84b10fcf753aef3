Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The operating-point input, the gas mixture and the diffusor, through the forms' own handlers.
''' </summary>
Public Class InputTests

    Private Shared Function OpenInput() As TELSANIX.FrmEingabe
        MainWindow()
        Dim input As TELSANIX.FrmEingabe = My.Forms.FrmEingabe
        RunAnswered(AddressOf input.Show)
        Return input
    End Function

    <Fact>
    Public Sub OpeningShowsTheStoredPointWithItsLists()
        Dim input As TELSANIX.FrmEingabe = OpenInput()

        Assert.Equal(3, input.CBox1.Items.Count)
        Assert.Equal(CStr(AppState.OperatingPoints(1).Vorgabe.EinheitSel(0).BPval), input.TBox6.Text)
        input.Cmd1.PerformClick()
    End Sub

    <Fact>
    Public Sub PointButtonsAddShowAndRemovePoints()
        Dim input As TELSANIX.FrmEingabe = OpenInput()
        input.Button3.PerformClick()
        Assert.False(input.CmdBP1.Visible)
        Enter(input.TBox6, "3600")

        input.CmdBP.PerformClick()
        Assert.True(input.CmdBP1.Visible)
        Enter(input.TBox6, "7200")
        input.CmdBP0.PerformClick()
        Assert.Equal("3600", input.TBox6.Text)
        input.CmdBP1.PerformClick()
        Assert.Equal("7200", input.TBox6.Text)
        input.CmdBPDel.PerformClick()
        Assert.False(input.CmdBP1.Visible)
        input.Cmd1.PerformClick()
    End Sub

    <Fact>
    Public Sub AnEmptyFieldIsWarnedAboutAndReset()
        Dim input As TELSANIX.FrmEingabe = OpenInput()
        OpenedForms.Clear()

        Enter(input.TBox6, "")

        Assert.Single(OpenedForms)
        Assert.Equal("0", input.TBox6.Text)
        input.Cmd1.PerformClick()
    End Sub

    <Fact>
    Public Sub GasMediumEnablesTheGasConstantAndTheMixture()
        Dim input As TELSANIX.FrmEingabe = OpenInput()

        input.CBox1.SelectedIndex = 1

        Assert.True(input.TBox1.Enabled)
        Assert.True(input.Button2.Enabled)
        input.Cmd1.PerformClick()
    End Sub

    <Fact>
    Public Sub CalculationGivesPressureLossAndHumidAirGasConstant()
        Dim input As TELSANIX.FrmEingabe = OpenInput()
        input.OBox2.Checked = True
        Enter(input.TBox4, "50")
        input.TBox7.Text = "1500"

        input.CmdCalc.PerformClick()

        Assert.Equal("15", input.LblErg2.Text)
        Assert.Equal("7.2", input.TBox3.Text)
        Assert.Equal("288.31", input.TBox1.Text)
        input.Cmd1.PerformClick()
    End Sub

    <Fact>
    Public Sub OkRunsTheFanQueryAndRefusesAFrequencyWithoutFans()
        Dim input As TELSANIX.FrmEingabe = OpenInput()
        input.OBox12.Checked = True
        OpenedForms.Clear()
        RunAnswered(AddressOf input.Cmd2.PerformClick)
        Assert.Single(OpenedForms)
        Assert.False(input.IsDisposed)

        input.OBox12.Checked = False
        Dim series As ToolStripItem = DirectCast(input.M_Baureihen.DropDownItems(0), ToolStripMenuItem).DropDownItems(0)
        series.PerformClick()
        RunAnswered(AddressOf input.Cmd2.PerformClick)

        Assert.True(input.IsDisposed)
        Assert.Equal(series.Text, AppState.OperatingPoints(0).Vorgabe.BAUREIHE)
        Assert.True(AppState.FanList.NVent > 0)
    End Sub

    <Fact>
    Public Sub GasMixtureGivesItsGasConstantToTheInput()
        Dim input As TELSANIX.FrmEingabe = OpenInput()
        input.CBox1.SelectedIndex = 1
        Dim mixture As GasMixForm = My.Forms.GasMixForm
        mixture.Show()
        mixture.RadioButton1.Checked = True
        For Each gas As Integer In New Integer() {0, 2}
            mixture.Combo1.SelectedIndex = gas
            mixture.TextBox1.Text = "50"
            mixture.Button2.PerformClick()
        Next

        mixture.Button1.PerformClick()

        Assert.StartsWith("230.87", mixture.Label3.Text)
        Assert.Equal(230.87, Math.Round(input._gasList(0).Gaskonstante, 2))
        input.Cmd1.PerformClick()
    End Sub

    <Fact>
    Public Sub DiffusorIsHandedToTheInputForm()
        Dim input As TELSANIX.FrmEingabe = OpenInput()
        Dim diffusor As New DiffusorForm
        diffusor.Show()
        diffusor.ShowDiffusor(New RVent2.obj_Diffusor)
        diffusor.TBox1.Text = ""
        diffusor.TBox2.Text = "50"
        diffusor.TBox3.Text = "100"
        diffusor.Cmd2.PerformClick()
        Assert.True(diffusor.Visible)
        diffusor.TBox1.Text = "40"

        diffusor.Cmd2.PerformClick()

        Assert.Contains(" = 40", input.ChkBox6.Text)
        input.Cmd1.PerformClick()
    End Sub
End Class
