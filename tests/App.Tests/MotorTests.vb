Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The motor list (exMListe) on the design form's motor tab and in the motor dialog
''' (VentilatorForm), through their own handlers and the members their callers use.
''' </summary>
Public Class MotorTests

    Private Shared Function Catalogue(ByVal filter As String) As Integer
        Return AppState.CatalogDataSet.Tables(TextResources.GetResource(2959)).Select(filter).Length
    End Function

    ' A click on line z of the motor table (line 0 is the header).
    Private Shared Sub ClickLine(ByVal list As TELSANIX.exMListe, ByVal z As Integer)
        RunAnswered(Sub() Raise(list.tbl_view_Motor, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, z * TELSANIX.exMListe.MotorTabelle.ZeilenHoehe + 5, 0)))
    End Sub

    ' A designed fan with a motor, as the design form leaves it: recalculated, the first motor of
    ' the motor tab's list taken with the tab's confirm.
    Private Shared Sub FanWithMotor()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            Recalculate(design)
            ClickLine(design._list, 1)
            RunAnswered(AddressOf design.Button1.PerformClick)
        Finally
            design.Close()
        End Try
    End Sub

    ' A fan chosen on the chart that the output dialog gave its motor, the dialog left open.
    Private Shared Function OutputDialogWithMotor() As PrintOptionsForm
        ChooseFan(0.1F, 700.0F, 0.12F, 800.0F)
        Dim output As PrintOptionsForm = My.Forms.PrintOptionsForm
        RunAnswered(AddressOf output.Show)
        Application.DoEvents()
        Return output
    End Function

    ' The motor dialog shown the way its caller opens it, with the motor list it holds.
    Private Shared Function OpenDialog(ByRef list As TELSANIX.exMListe) As VentilatorForm
        Dim dialog As VentilatorForm = My.Forms.VentilatorForm
        RunAnswered(AddressOf dialog.Show)
        For Each control As Control In dialog.Controls
            If TypeOf control Is TELSANIX.exMListe Then list = DirectCast(control, TELSANIX.exMListe)
        Next
        Return dialog
    End Function

    ' In the open dialog: selection mode, the line of the given motor (or the first other than
    ' the fan's), then apply.
    Private Shared Function ChooseOther(ByVal dialog As VentilatorForm, ByVal list As TELSANIX.exMListe, Optional ByVal motor As String = "") As String
        RunAnswered(AddressOf dialog.Button1.PerformClick)
        Dim current As String = AppState.ActiveFan.Motor.Artikelnr
        For line As Integer = 1 To TELSANIX.exMListe.MotorTabelle.Zeilen
            ClickLine(list, line)
            If If(motor = "", list.M_TBox01.Text <> current, list.M_TBox01.Text = motor) Then Exit For
        Next
        Dim chosen As String = list.M_TBox01.Text
        OpenedMessages.Clear()
        RunAnswered(AddressOf dialog.Button1.PerformClick)
        Return chosen
    End Function

    ' The motor dialog opened with the output dialog's motor button, for a fan of the design
    ' whose point (360 m³/h, 700 Pa) is entered in the input form and chosen on the chart; steps
    ' work in the dialog. The answerer notes the dialog only if the steps left it open. Gives the
    ' output dialog's motor power box as it stands once the motor dialog has closed.
    Private Shared Function InMotorDialog(ByVal design As String, ByVal steps As Action(Of VentilatorForm, TELSANIX.exMListe)) As String
        Dim power As String = Nothing
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        EnterPoints(window, design, "360", "700")
        ClickFirstFan(window)
        OpenedForms.Clear()
        Drive(Of PrintOptionsForm)(Sub() ClickToolbar(window, window.TSBDrucken),
            Sub(output)
                Drive(Of VentilatorForm)(Sub() output.MotorButton.PerformClick(),
                    Sub(dialog)
                        Dim list As TELSANIX.exMListe = Nothing
                        For Each control As Control In dialog.Controls
                            If TypeOf control Is TELSANIX.exMListe Then list = DirectCast(control, TELSANIX.exMListe)
                        Next
                        steps(dialog, list)
                    End Sub)
                power = output.MotorPowerTextBox.Text
            End Sub)
        Return power
    End Function

    <Fact>
    Public Sub MotorTabListFiltersTheShippedMotorsByTwoAttributesWithTheCountInItsCaption()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage2)
            Dim list As TELSANIX.exMListe = design._list
            Assert.Same(design.TabPage2, list.Parent)
            Assert.Equal(Catalogue("").ToString(), design.TabPage2.Text)

            RunAnswered(Sub() list.M_CBox01.Text = "Normmotor")
            Dim first As Integer = Catalogue("Motorenausfuehrung = 'Normmotor'")
            Assert.Equal(first.ToString(), design.TabPage2.Text)

            RunAnswered(Sub() list.M_CBox02.Text = "Hersteller B")
            Dim second As Integer = Catalogue("Motorenausfuehrung = 'Normmotor' AND Fabrikat = 'Hersteller B'")
            Assert.Equal(second.ToString(), design.TabPage2.Text)
            Assert.True(second > 0 AndAlso second < first)
        Finally
            design.Close()
        End Try
    End Sub

    ' A fan just chosen on the chart carries its speed: the motor tab takes a motor before the
    ' design tab has been calculated.
    <Fact>
    Public Sub MotorTabTakesAMotorForAChartChosenFanNotYetCalculated()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage2)
            ClickLine(design._list, 1)
            RunAnswered(AddressOf design.Button1.PerformClick)

            Assert.Equal(design._list.M_TBox01.Text, AppState.ActiveFan.Motor.Artikelnr)
            Assert.True(AppState.CompareFan.LufttechnischeDaten.Pnsoll > 0D)
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ScrollBarMovesTheTableAndTheTableFollowsTheListsWidth()
        Dim design As ItemListForm = OpenDesignForm()
        Try
            RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage2)
            Dim list As TELSANIX.exMListe = design._list
            Assert.True(list.MScroll.Visible)

            list.MScroll.Value = 4
            Raise(list.MScroll, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 4))
            ClickLine(list, 1)
            Assert.Equal(5, list.tbl_view_Motor.RowIndex)
            Assert.Equal(AppState.CatalogDataSet.Tables(TextResources.GetResource(2959)).Select("", "Leistung")(4)("Artikelnr"), list.M_TBox01.Text)

            list.Width += 100
            Assert.Equal(list.ClientSize.Width - list.MScroll.Width - 2 * list.tbl_view_Motor.Left, list.tbl_view_Motor.Width)
            Assert.Equal(list.tbl_view_Motor.Right, list.MScroll.Left)
        Finally
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UnreleasedMotorsAreListedForAdminsOnly()
        Dim design As ItemListForm = OpenDesignForm()
        AppState.HasAdminRights = False
        Try
            RunAnswered(Sub() design.TabCtl.SelectedTab = design.TabPage2)

            Assert.Equal(Catalogue("Freigabe = true").ToString(), design.TabPage2.Text)
            Assert.True(Catalogue("Freigabe = true") < Catalogue(""))
        Finally
            AppState.HasAdminRights = True
            design.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DialogShowsTheFansMotorWithItsLineChosen()
        FanWithMotor()
        Dim motor As RVent2.obj_Motor = AppState.ActiveFan.Motor
        Dim list As TELSANIX.exMListe = Nothing
        Dim dialog As VentilatorForm = OpenDialog(list)
        Try
            Assert.Equal(motor.Artikelnr, list.M_TBox01.Text)
            Assert.Equal(CStr(motor.Leistung), list.M_TBox02.Text)
            Assert.Equal(motor.Fabrikat, list.M_CBox02.Text)
            Assert.Equal(CStr(motor.Polzahl), list.M_CBox04.Text)
            Assert.True(list.tbl_view_Motor.RowIndex > 0)
            Dim read As RVent2.obj_Motor = Nothing
            list.holeMotor(read)
            Assert.Equal(motor.Artikelnr, read.Artikelnr)
            Assert.False(list.tbl_view_Motor.Enabled)
            Assert.Equal(AppState.Settings.capt(223), dialog.Button1.Text)
        Finally
            dialog.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ListLocksAndUnlocksAndProjectModeKeepsDesignPolesAndFrequencyLocked()
        ChooseFan()
        Dim project As Boolean = AppState.LoadSucceeded
        Dim list As TELSANIX.exMListe = Nothing
        Dim dialog As VentilatorForm = OpenDialog(list)
        Dim boxes As Control() = {list.M_CBox01, list.M_CBox02, list.M_CBox03, list.M_CBox04, list.M_CBox05, list.M_CBox06, list.M_CBox07, list.M_CBox08, list.M_CBox09, list.tbl_view_Motor}
        Try
            AppState.LoadSucceeded = False
            list.setAuswahl(True)
            Assert.All(boxes, Sub(box) Assert.True(box.Enabled, box.Name))
            list.setAuswahl(False)
            Assert.All(boxes, Sub(box) Assert.False(box.Enabled, box.Name))

            AppState.LoadSucceeded = True
            list.setAuswahl(True)
            For Each box As Control In boxes
                Dim locked As Boolean = box Is list.M_CBox03 OrElse box Is list.M_CBox04 OrElse box Is list.M_CBox05
                Assert.True(box.Enabled = Not locked, box.Name)
            Next
        Finally
            AppState.LoadSucceeded = project
            dialog.Close()
        End Try
    End Sub

    <Fact>
    Public Sub OutputDialogsMotorButtonOpensTheMotorDialogWithTheFansMotor()
        Dim output As PrintOptionsForm = OutputDialogWithMotor()
        Try
            OpenedForms.Clear()
            OpenedMessages.Clear()
            RunAnswered(AddressOf output.MotorButton.PerformClick)

            ' Its caption is the count of the list, filtered by the attributes of the fan's motor.
            Dim m As RVent2.obj_Motor = AppState.ActiveFan.Motor
            Dim same As String = String.Format("Motorenausfuehrung = '{0}' AND Fabrikat = '{1}' AND Bauform = '{2}' AND Polzahl = {3} AND Frequenz = {4} AND Schutzart = '{5}' AND Effizienzklasse = '{6}'",
                                               m.Motorenausfuehrung, m.Fabrikat, m.Bauform, m.Polzahl, m.Frequenz, m.Schutzart, m.Effizienzklasse)
            Assert.Equal(New String() {"VentilatorForm"}, OpenedForms.ToArray())
            Assert.Equal(Catalogue(same).ToString(), OpenedMessages(0))
        Finally
            output.Close()
        End Try
    End Sub

    ' A fan just chosen on the chart has its console error list: the dialog, which opens it in
    ' selection mode as it has no motor yet, refuses the unknown design with its message.
    <Fact>
    Public Sub ChartChosenFanIsRefusedForTheUnknownDesignWithTheDialogsMessage()
        ChooseFan()
        Dim motor As String = AppState.ActiveFan.Motor.Artikelnr
        Dim list As TELSANIX.exMListe = Nothing
        Dim dialog As VentilatorForm = OpenDialog(list)
        Try
            ClickLine(list, 1)
            OpenedMessages.Clear()
            RunAnswered(AddressOf dialog.Button1.PerformClick)

            Assert.Equal(New String() {"Bauform unbekannt"}, OpenedMessages.ToArray())
            Assert.Equal(motor, AppState.ActiveFan.Motor.Artikelnr)
        Finally
            dialog.Close()
        End Try
    End Sub

    ' The shipped design KR1 is one the dialog knows: the output dialog shows its motor button for
    ' a chart-chosen fan of it, the dialog takes a larger motor and the impeller is recalculated.
    <Fact>
    Public Sub MotorButtonTakesAnotherMotorForADesignTheDialogKnowsAndRecalculatesTheImpeller()
        Dim chosen As String = Nothing
        Dim before As Decimal
        Dim messages() As String = Nothing
        Dim power As String = InMotorDialog("KR1", Sub(dialog, list)
                                                       before = AppState.ActiveFan.LufttechnischeDaten.M_NM
                                                       chosen = ChooseOther(dialog, list, "M-2-100-A")
                                                       messages = OpenedMessages.ToArray()
                                                   End Sub)

        Assert.Empty(messages)
        Assert.DoesNotContain("VentilatorForm", OpenedForms)
        Assert.Equal(chosen, AppState.ActiveFan.Motor.Artikelnr)
        ' The start-up data follow the larger motor's rated torque.
        Assert.True(AppState.ActiveFan.LufttechnischeDaten.M_NM > before)
        ' The motor panel shows the new motor's power (M-2-100-A: 3 kW) and keeps it.
        Assert.Equal(3.0, AppState.TextToDouble(power))
        Assert.Equal(3.0, AppState.ActiveFan.Motor.Leistung)
    End Sub

    ' The design KR1_tZ has the weight check: a motor whose permissible radial force is below the
    ' impeller's load is refused with the check's message, one that carries it is taken.
    <Fact>
    Public Sub WeightCheckRefusesAMotorThatCannotCarryTheImpellerAndTakesOneThatCan()
        Dim refusal() As String = Nothing
        Dim taken As String = Nothing
        Dim messages() As String = Nothing
        InMotorDialog("KR1_tZ", Sub(dialog, list)
                                    ChooseOther(dialog, list, "M-2-090-C")
                                    refusal = OpenedMessages.ToArray()
                                    taken = ChooseOther(dialog, list, "M-2-100-A")
                                    messages = OpenedMessages.ToArray()
                                End Sub)

        Assert.Equal(New String() {AppState.Settings.capt(364)}, refusal)
        Assert.Empty(messages)
        Assert.DoesNotContain("VentilatorForm", OpenedForms)
        Assert.Equal(taken, AppState.ActiveFan.Motor.Artikelnr)
        Assert.Equal("", AppState.ActiveFan.Konsole.Fehler(0))
    End Sub

    ' A console error that is a hint stops a user but not an admin, who gets to the design check.
    <Fact>
    Public Sub ConsoleHintStopsUsersButAdminsSkipIt()
        FanWithMotor()
        Dim fan As RVent2.obj_Ventilator = AppState.ActiveFan
        fan.Konsole.Fehler = New String() {"", "Hinweis: Lager"}
        Try
            For Each admin As Boolean In {False, True}
                AppState.ActiveFan = fan
                AppState.HasAdminRights = admin
                Dim list As TELSANIX.exMListe = Nothing
                Dim dialog As VentilatorForm = OpenDialog(list)
                ChooseOther(dialog, list)
                dialog.Close()

                Assert.Equal(New String() {If(admin, "Bauform unbekannt", "Hinweis: Lager")}, OpenedMessages.ToArray())
            Next
        Finally
            AppState.HasAdminRights = True
        End Try
    End Sub

    <Fact>
    Public Sub DialogRefusesWithTheCodesMessageAndCancelShowsTheFansMotorAgain()
        FanWithMotor()
        Dim motor As String = AppState.ActiveFan.Motor.Artikelnr
        Dim fan As RVent2.obj_Ventilator = AppState.ActiveFan
        ' The shipped design, unknown to the dialog; a speed too high for the carrier disc.
        Dim cases As New List(Of KeyValuePair(Of String, String))
        cases.Add(New KeyValuePair(Of String, String)(fan.Vorgabe.BAUFORM, "Bauform unbekannt"))
        cases.Add(New KeyValuePair(Of String, String)("KR1", "Festigkeit des Laufrads nicht ausreichend"))
        For Each refusal As KeyValuePair(Of String, String) In cases
            AppState.ActiveFan = fan
            AppState.ActiveFan.Vorgabe.BAUFORM = refusal.Key
            If refusal.Key = "KR1" Then AppState.ActiveFan.Vorgabe.Nb = 20000D
            Dim list As TELSANIX.exMListe = Nothing
            Dim dialog As VentilatorForm = OpenDialog(list)
            Try
                ChooseOther(dialog, list)

                Assert.Equal(New String() {refusal.Value}, OpenedMessages.ToArray())
                Assert.False(dialog.IsDisposed)
                Assert.Equal(motor, AppState.ActiveFan.Motor.Artikelnr)

                RunAnswered(AddressOf dialog.Button2.PerformClick)
                Assert.Equal(motor, list.M_TBox01.Text)
                Assert.False(dialog.Button2.Enabled)
            Finally
                If Not dialog.IsDisposed Then dialog.Close()
            End Try
        Next
    End Sub
End Class
