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

    Friend Sub UseNewUserFolder()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "RadialFansTests", Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("RVENT_USERPATH", folder)
    End Sub

    ' Confirms the sign-in and closes any other dialog that opens, noting its type.
    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms
            If TypeOf open Is LoginForm Then
                DirectCast(open, LoginForm).OkButton.PerformClick()
                Exit For
            ElseIf open.Modal Then
                OpenedForms.Add(open.GetType().Name)
                open.Close()
                Exit For
            End If
        Next
    End Sub

    Friend Sub RunAnswered(ByVal action As Action)
        AddHandler Application.Idle, AddressOf AnswerDialogs
        Try
            action()
        Finally
            RemoveHandler Application.Idle, AddressOf AnswerDialogs
        End Try
    End Sub

    Friend Sub StartUp()
        UseNewUserFolder()
        RunAnswered(AddressOf AppState.InitializeSettings)
    End Sub

    Friend Function MainWindow() As TELSANIX.FrmAnzeige
        Dim window As TELSANIX.FrmAnzeige = AppServiceHub.Forms.MainForm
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

    Friend Sub ClickToolbar(ByVal window As TELSANIX.FrmAnzeige, ByVal item As ToolStripItem)
        RunAnswered(Sub() Raise(window.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(item)))
    End Sub
End Module
