' Declares the controls of a Windows Forms window and sets their display texts at run time.
' LoadCaptions reads caption indexes through PayloadReader, looks each one up in the shared
' AppState.Settings caption table, and writes the text to the form title or to targets obtained
' from holder objects. The two closing handlers pass the form on to helper calls.
Namespace Ventilation
Partial Class ProjectListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses; these lines only
    ''' declare the fields, so each stays Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents DbGridProjekte As System.Windows.Forms.DataGridView
    Friend WithEvents CmdPDel As System.Windows.Forms.Button
    Friend WithEvents CmdPdf As System.Windows.Forms.Button
    Friend WithEvents CmdPOpen As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmdMail As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each target comes from passing Me to a holder's GetTarget and is then filled by
    ''' Velvet.SetContent or TextSetter.SetText. Each caption index is read by
    ''' PayloadReader.ReadInt32, at offsets that grow by four from one statement to the next.
    ''' </summary>
    Private Sub LoadCaptions()
        With AppState.Settings
            LumenToken.SetFormText(Me, .capt(PayloadReader.ReadInt32(58416)))
            Velvet.SetContent(Quartz.GetTarget(Me), .capt(PayloadReader.ReadInt32(58420)))
            Velvet.SetContent(InstanceHolder124.GetTarget(Me), .capt(PayloadReader.ReadInt32(58424)))
            TextSetter.SetText(Alpine.GetTarget(Me), .capt(PayloadReader.ReadInt32(58428)))
            TextSetter.SetText(SingletonHolder1132.GetTarget(Me), .capt(PayloadReader.ReadInt32(58432)))
            Velvet.SetContent(SelfHolder044.GetTarget(Me), .capt(PayloadReader.ReadInt32(58436)))
            Velvet.SetContent(Sentinel0643.GetTarget(Me), .capt(PayloadReader.ReadInt32(58440)))
            Velvet.SetContent(ProxyHolder1.GetTarget(Me), .capt(PayloadReader.ReadInt32(58444)))
            ' Unlike the other statements, this caption is combined with a text resource through
            ' SelfHolder110.FormatText before it is set.
            TextSetter.SetText(InstanceHolder42.GetTarget(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(58448)), TextResources.GetResource(6258)))
            Velvet.SetContent(ProxyHolder2.GetTarget(Me), .capt(PayloadReader.ReadInt32(58452)))
            Velvet.SetContent(SentinelHolder037.GetTarget(Me), .capt(PayloadReader.ReadInt32(58456)))
            Velvet.SetContent(SelfHolder152.GetTarget(Me), .capt(PayloadReader.ReadInt32(58460)))
            Velvet.SetContent(InstanceHolder028.GetTarget(Me), .capt(PayloadReader.ReadInt32(58464)))
        End With
    End Sub

    ''' <summary>
    ''' This has the sender/e handler shape but no Handles clause, so it runs only if it is attached
    ''' with AddHandler; it hands the form to SingletonHolder135.Invoke.
    ''' </summary>
    Private Overloads Sub OnFormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs)
        SingletonHolder135.Invoke(Me)
    End Sub

    Private Overloads Sub OnFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        ' This runs before the form closes, unlike OnFormClosed, and passes the form and an
        ' integer read by PayloadReader to AppState.ClampFormToScreen.
        AppState.ClampFormToScreen(Me, PayloadReader.ReadInt32(58468))
    End Sub
End Class
End Namespace
