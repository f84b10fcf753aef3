Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Ventilation

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's own code as a user would: a new user folder, the modal dialogs of the
''' start-up answered, the main window shown once (its FormClosed ends the process, so no test
''' closes it).
''' </summary>
Friend Module TestSupport
    ''' <summary>The forms that the answerer saw open, by type name.</summary>
    Friend ReadOnly OpenedForms As New List(Of String)
    ''' <summary>The text of each dialog the answerer closed, in step with OpenedForms.</summary>
    Friend ReadOnly OpenedMessages As New List(Of String)
    ' The button that the answerer presses where a dialog has one; other dialogs it closes.
    Private _answer As String = ""

    Friend Sub UseNewUserFolder()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "RadialFansTests", Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("RVENT_USERPATH", folder)
    End Sub

    ' The modal dialog that Drive hands its steps, and the dialogs whose steps are running.
    Private _drivenType As Type
    Private _steps As Action(Of Form)
    Private ReadOnly _driving As New List(Of Form)

    ' Confirms the sign-in, hands the dialog that Drive waits for its steps and closes any other
    ' dialog that opens (or presses its answer button), noting its type.
    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms
            If _driving.Contains(open) Then Continue For
            If TypeOf open Is LoginForm Then
                DirectCast(open, LoginForm).OkButton.PerformClick()
                Exit For
            ElseIf open.Modal AndAlso _steps IsNot Nothing AndAlso _drivenType.IsInstanceOfType(open) Then
                Dim steps As Action(Of Form) = _steps
                _steps = Nothing
                _driving.Add(open)
                Try
                    ' The dialog's Shown comes after its first idle.
                    Application.DoEvents()
                    steps(open)
                Finally
                    _driving.Remove(open)
                End Try
                Exit For
            ElseIf open.Modal Then
                OpenedForms.Add(open.GetType().Name)
                OpenedMessages.Add(MessageText(open))
                Dim answer As Button = open.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = _answer)
                If answer IsNot Nothing Then answer.PerformClick() Else open.Close()
                Exit For
            End If
        Next
    End Sub

    ' A message box's prompt (Mono's MessageBoxForm keeps it in msgbox_text); another dialog's caption.
    Private Function MessageText(ByVal dialog As Form) As String
        Dim prompt As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If prompt Is Nothing Then Return dialog.Text
        Return CStr(prompt.GetValue(dialog))
    End Function

    Friend Sub RunAnswered(ByVal action As Action, Optional ByVal answer As String = "")
        _answer = answer
        AddHandler Application.Idle, AddressOf AnswerDialogs
        Try
            action()
        Finally
            RemoveHandler Application.Idle, AddressOf AnswerDialogs
            _answer = ""
        End Try
    End Sub

    ''' <summary>
    ''' Runs opens, a user's step that opens a modal dialog of type T (answered, as ClickToolbar
    ''' is), and works in that dialog as a user does with steps; the dialog is closed afterwards if
    ''' the steps left it open.
    ''' </summary>
    Friend Sub Drive(Of T As Form)(ByVal opens As Action, ByVal steps As Action(Of T))
        _drivenType = GetType(T)
        _steps = Sub(dialog As Form) steps(DirectCast(dialog, T))
        Try
            opens()
        Finally
            _steps = Nothing
        End Try
    End Sub

    ' Leaves a field the way the focus change does, which runs its checks.
    Friend Sub Enter(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        RunAnswered(Sub() Raise(box, "OnLostFocus", EventArgs.Empty))
    End Sub

    ''' <summary>
    ''' Operating points entered as a user does: the main window's input item, a fresh entry,
    ''' the first series of the series menu (RF1) in the given design, each point's flow (m³/h)
    ''' and pressure (Pa) with the new-point button before each further point, then OK, which runs
    ''' the fan query.
    ''' </summary>
    Friend Sub EnterPoints(ByVal window As TELSANIX.FrmAnzeige, ByVal design As String, ByVal ParamArray flowsAndPressures As String())
        Drive(Of TELSANIX.FrmEingabe)(Sub() ClickToolbar(window, window.TSBEingabe),
            Sub(input)
                input.Button3.PerformClick()
                DirectCast(input.M_Baureihen.DropDownItems(0), ToolStripMenuItem).DropDownItems(0).PerformClick()
                input.ComBoxBauform.Text = design
                For point As Integer = 0 To UBound(flowsAndPressures) Step 2
                    If point > 0 Then input.CmdBP.PerformClick()
                    Enter(input.TBox6, flowsAndPressures(point))
                    Enter(input.TBox7, flowsAndPressures(point + 1))
                Next
                input.Cmd2.PerformClick()
            End Sub)
    End Sub

    Friend Sub StartUp()
        UseNewUserFolder()
        RunAnswered(AddressOf AppState.InitializeSettings)
    End Sub

    Friend Function MainWindow() As TELSANIX.FrmAnzeige
        Dim window As TELSANIX.FrmAnzeige = My.Forms.FrmAnzeige
        If Not window.Visible Then
            UseNewUserFolder()
            RunAnswered(AddressOf window.Show)
            Application.DoEvents()
        End If
        Return window
    End Function

    ''' <summary>Calls a control's protected On… method, as the toolkit does for a real event.</summary>
    Friend Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {e.GetType()}, Nothing).Invoke(target, New Object() {e})
    End Sub

    ''' <summary>
    ''' A new empty log file for a stand-in that the program starts in the background, named to it
    ''' by the environment variable given.
    ''' </summary>
    Friend Function NewLog(ByVal variable As String) As String
        Dim log As String = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable(variable, log)
        Return log
    End Function

    ''' <summary>The first line of such a log once the stand-in has written it (waits up to 5 s).</summary>
    Friend Function LoggedLine(ByVal log As String) As String
        For wait As Integer = 1 To 50
            If New IO.FileInfo(log).Length > 0 Then Return IO.File.ReadAllLines(log)(0)
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    Friend Sub ClickToolbar(ByVal window As TELSANIX.FrmAnzeige, ByVal item As ToolStripItem)
        RunAnswered(Sub() Raise(window.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(item)))
    End Sub

    ''' <summary>
    ''' A fan chosen as a user does: two operating points of the shipped series RF1 (its design 1185
    ''' unless another is given), the fan query that the input form's OK runs, then a click on the
    ''' chart at the first fan found.
    ''' </summary>
    Friend Function ChooseFan(Optional ByVal volume1 As Single = 0.5F, Optional ByVal pressure1 As Single = 900.0F,
                              Optional ByVal volume2 As Single = 1.0F, Optional ByVal pressure2 As Single = 1800.0F, Optional ByVal design As String = "1185") As TELSANIX.FrmAnzeige
        Dim window As TELSANIX.FrmAnzeige = MainWindow()
        ReDim Preserve AppState.OperatingPoints(2)
        AppState.OperatingPoints(2) = AppState.OperatingPoints(1)
        Dim volumes() As Single = {0, volume1, volume2}
        Dim pressures() As Single = {0, pressure1, pressure2}
        For point As Integer = 1 To 2
            With AppState.OperatingPoints(point).Vorgabe
                .BAUREIHE = "RF1"
                .BAUFORM = design
                .Freq = 50
                .Vol = volumes(point)
                .dP = pressures(point)
            End With
        Next
        ' Point 0 carries the unit selection, as the input form leaves it.
        If AppState.OperatingPoints(0).Vorgabe.EinheitSel Is Nothing Then AppState.OperatingPoints(0).Vorgabe.EinheitSel = AppState.OperatingPoints(1).Vorgabe.EinheitSel
        AppState.PointCount = 2
        AppState.UpdateSeriesEntry("RF1", design, 50, 0D, 0D, 0D, 1, "", "")
        ClickFirstFan(window)
        Return window
    End Function

    ''' <summary>
    ''' A click on the chart at the first fan of the map. The chart only reacts to a point other
    ''' than the one it snapped to last, so a click on the map's far corner comes first.
    ''' </summary>
    Friend Sub ClickFirstFan(ByVal window As TELSANIX.FrmAnzeige)
        Dim zy, zx As Integer
        For zy = 0 To UBound(AppState.FanList.YPunkt)
            For zx = 0 To AppState.FanList.NX(zy)
                If AppState.FanList.TypNr(0, zy, zx) <> 0 Then Exit For
            Next
            If zx <= AppState.FanList.NX(zy) Then Exit For
        Next
        Dim last As Integer = AppState.FanList.NY
        ClickChart(window.DisplayPanel, last, AppState.FanList.NX(last))
        ClickChart(window.DisplayPanel, zy, zx)
    End Sub

    ' A left click on the chart at point zx of row zy of the fan map.
    Friend Sub ClickChart(ByVal chart As ImageSelector, ByVal zy As Integer, ByVal zx As Integer)
        Dim x As Decimal = CDec(AppState.FanList.XPunkt(zy, zx))
        Dim y As Decimal = CDec(AppState.FanList.YPunkt(zy))
        chart.ScaleToPlot(x, y, False)
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, CInt(x), CInt(y), 0)
        RunAnswered(Sub()
                        Raise(chart.Bild_Liste, "OnMouseDown", press)
                        Raise(chart.Bild_Liste, "OnMouseUp", press)
                    End Sub)
    End Sub

    ''' <summary>
    ''' The design form for a fan chosen on the chart, shown beside the main window as its load
    ''' path expects, for an administrator.
    ''' </summary>
    Friend Function OpenDesignForm() As ItemListForm
        ChooseFan()
        AppState.HasAdminRights = True
        Dim design As ItemListForm = My.Forms.ItemListForm
        RunAnswered(AddressOf design.Show)
        Return design
    End Function

    ''' <summary>
    ''' Recalculates the open design form's fan with the design tab's confirm button for a duty
    ''' point that the chosen type RF1-250 reaches (600 m³/h, 800 Pa).
    ''' </summary>
    Friend Sub Recalculate(ByVal design As ItemListForm)
        design.TextBox1.Text = "600"
        design.TextBox2.Text = "800"
        RunAnswered(AddressOf design.Button1.PerformClick)
    End Sub
End Module
