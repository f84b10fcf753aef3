Namespace Ventilation
''' <summary>
''' The project settings that the browser's settings button opens (ProjectListForm.HandleSettingsClick
''' through FormHelper.OpenProjectSettings). No such dialog is in the tree, so this is its plainest
''' working form: the two lists of AppState.ProjectSettings that the browser's filter offers, the
''' clerks (ListeSB) and the customers (ListeKunden), one entry a line. OK keeps the edited lists
''' for this session and refills the browser's two combo boxes; closing the window keeps them as
''' they were. The labels show their columns' ids, as the browser's own do.
''' </summary>
Friend Class ProjectSettingsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblClerks As System.Windows.Forms.Label
    Friend WithEvents TxtClerks As System.Windows.Forms.TextBox
    Friend WithEvents LblCustomers As System.Windows.Forms.Label
    Friend WithEvents TxtCustomers As System.Windows.Forms.TextBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button

    Public Sub New()
        LblClerks = New System.Windows.Forms.Label()
        TxtClerks = New System.Windows.Forms.TextBox()
        LblCustomers = New System.Windows.Forms.Label()
        TxtCustomers = New System.Windows.Forms.TextBox()
        BtnOK = New System.Windows.Forms.Button()
        LblClerks.Location = New System.Drawing.Point(12, 9)
        LblClerks.Name = "LblClerks"
        LblClerks.Size = New System.Drawing.Size(200, 18)
        LblClerks.Text = TextResources.GetResource(6617)
        TxtClerks.Location = New System.Drawing.Point(12, 30)
        TxtClerks.Multiline = True
        TxtClerks.Name = "TxtClerks"
        TxtClerks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TxtClerks.Size = New System.Drawing.Size(200, 200)
        LblCustomers.Location = New System.Drawing.Point(224, 9)
        LblCustomers.Name = "LblCustomers"
        LblCustomers.Size = New System.Drawing.Size(200, 18)
        LblCustomers.Text = TextResources.GetResource(15499)
        TxtCustomers.Location = New System.Drawing.Point(224, 30)
        TxtCustomers.Multiline = True
        TxtCustomers.Name = "TxtCustomers"
        TxtCustomers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TxtCustomers.Size = New System.Drawing.Size(200, 200)
        BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        BtnOK.Location = New System.Drawing.Point(349, 240)
        BtnOK.Name = "BtnOK"
        BtnOK.Size = New System.Drawing.Size(75, 24)
        BtnOK.Text = "OK"
        ClientSize = New System.Drawing.Size(436, 274)
        Controls.Add(LblClerks)
        Controls.Add(TxtClerks)
        Controls.Add(LblCustomers)
        Controls.Add(TxtCustomers)
        Controls.Add(BtnOK)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "ProjectSettingsForm"
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = "ProjectSettingsForm"
        TxtClerks.Lines = Entries(AppState.ProjectSettings.ListeSB)
        TxtCustomers.Lines = Entries(AppState.ProjectSettings.ListeKunden)
    End Sub

    Private Sub OnOK(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOK.Click
        AppState.ProjectSettings.ListeSB = Entries(TxtClerks.Lines)
        AppState.ProjectSettings.ListeKunden = Entries(TxtCustomers.Lines)
        Dim browser As ProjectListForm = TryCast(Owner, ProjectListForm)
        If browser IsNot Nothing Then
            Fill(browser._firstComboBox, AppState.ProjectSettings.ListeSB)
            Fill(browser._secondComboBox, AppState.ProjectSettings.ListeKunden)
        End If
    End Sub

    ' The non-empty, trimmed entries of a list; an empty list keeps one entry Nothing, as the
    ' loaded settings do.
    Private Shared Function Entries(ByVal values() As String) As String()
        Dim result As New List(Of String)
        If values IsNot Nothing Then
            For Each value As String In values
                If value IsNot Nothing AndAlso value.Trim() <> "" Then result.Add(value.Trim())
            Next
        End If
        If result.Count = 0 Then Return New String(0) {}
        Return result.ToArray()
    End Function

    ' Refills a combo box's list, keeping its text.
    Private Shared Sub Fill(ByVal box As System.Windows.Forms.ComboBox, ByVal values() As String)
        Dim text As String = box.Text
        box.Items.Clear()
        For Each value As String In values
            If value IsNot Nothing Then box.Items.Add(value)
        Next
        box.Text = text
    End Sub
End Class
End Namespace
