' A dialog for setting a diffuser either by entering its dimensions by hand or by choosing a
' numbered diffuser from AppState.ExecutionList, then passing the edited object on to
' FrmEingabe.SetDiffusor. ShowDiffusor must run first: it fills the combo box and captions, shows
' the stored values multiplied by 100, and keeps the object in a_Diffusor. The two option buttons
' decide which panel can be edited, and Cmd2 writes back only the chosen mode's values.
Namespace Ventilation
Partial Friend Class DiffusorForm

  Public Sub New()
    MyBase.New()

    ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
    InitializeComponent()

  End Sub

  ''' <summary>
  ''' Set by ShowDiffusor and written to by Cmd2_Click.
  ''' </summary>
  Private a_Diffusor As RVent2.obj_Diffusor
  Friend Sub ShowDiffusor(ByRef Diffusor As RVent2.obj_Diffusor)
    Dim i As Integer
    ' Dif_Nr is read from index 1, so combo index k matches array index k+1, as
    ' CBox1_SelectedIndexChanged assumes.
    For i = 1 To UBound(AppState.ExecutionList.Dif_Nr)
      Me.CBox1.Items.Add(AppState.ExecutionList.Dif_Nr(i))
    Next
    Select_Eingabe()
    a_Diffusor = Diffusor
    With a_Diffusor
      TBox1.Text = CStr(.B1i * 100)
      TBox2.Text = CStr(.B2i * 100)
      TBox3.Text = CStr(.L * 100)
      TBox4.Text = CStr(.s * 100)
    End With
    ' A positive Nr selects list mode. Otherwise manual mode is used, and list mode is disabled
    ' when the list is empty.
    If a_Diffusor.Nr > 0 Then
      CBox1.Text = CStr(a_Diffusor.Nr)
      Me.OBox2.Checked = True
    Else
      If CBox1.Items.Count > 0 Then
        CBox1.SelectedIndex = 0
      Else
        Me.OBox2.Enabled = False
      End If
      Me.OBox1.Checked = True
    End If
  End Sub

  Private Sub OBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBox1.CheckedChanged
    Me.Panel1.Enabled = True
    Me.Panel2.Enabled = False
  End Sub

  Private Sub OBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBox2.CheckedChanged
    Me.Panel2.Enabled = True
    Me.Panel1.Enabled = False
  End Sub

  Private Sub Cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd2.Click
    With a_Diffusor
      If Me.OBox2.Checked Then
        .Nr = CInt(Me.CBox1.Text)
        .B1i = 0
        .B2i = 0
        .L = 0
        .s = 0
      Else
        .Nr = 0
        .B1i = CSng(AppState.ToNumber(Me.TBox1.Text)) / 100
        .B2i = CSng(AppState.ToNumber(Me.TBox2.Text)) / 100
        .L = CSng(AppState.ToNumber(Me.TBox3.Text)) / 100
        .s = CSng(AppState.ToNumber(Me.TBox4.Text)) / 100
      End If
      ' The dialog closes only for a list number or for positive B1i, B2i and L; s may be zero.
      ' For example, 30, 20 and 0 leave it open.
      If (.Nr > 0) Or ((.B1i > 0) And (.B2i > 0) And (.L > 0)) Then
        My.Forms.FrmEingabe.SetDiffusor(a_Diffusor)
        Me.Close()
      End If
    End With
  End Sub

  Private Sub Cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd1.Click
    Me.Close()
  End Sub

  Private Sub Diffusor_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    Me.Dispose()
  End Sub

  Private Sub CBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox1.SelectedIndexChanged
    ' Caption 6 or 7 is chosen by Dif_Doppel, and the trimmed Dif_alpha is then appended.
    If AppState.ExecutionList.Dif_Doppel(Me.CBox1.SelectedIndex + 1) = True Then
      Me.Label5.Text = AppState.Settings.capt(6)
    Else
      Me.Label5.Text = AppState.Settings.capt(7)
    End If
    Me.Label5.Text = Me.Label5.Text & "" & Trim(CStr(AppState.ExecutionList.Dif_alpha(Me.CBox1.SelectedIndex + 1))) & ""
  End Sub
  Private Sub Select_Eingabe()
    With AppState.Settings
      Me.Text = .capt(0)
      Me.OBox1.Text = .capt(1)
      Me.OBox2.Text = .capt(2)
      Me.Lbl5.Text = .capt(3)
      Me.Cmd1.Text = .capt(4)
      Me.Cmd2.Text = .capt(5)
    End With
  End Sub
End Class
End Namespace
