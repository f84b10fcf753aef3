' Builds a RadialVentPanel, then registers close, load and activation handlers. On load, the form
' sets its caption, hands the panel to a form-derived object, sizes the panel from the form's
' bounds, and recalculates it. On activation, only the bounds step is repeated.
Namespace Ventilation
Friend Class MainForm
    Private ventPanel As RadialVentPanel

    Public Sub New()
        FormClosedBinder.Invoke(Me, New System.Windows.Forms.FormClosedEventHandler(AddressOf MainForm_FormClosed))
        Sentinel0013.Invoke(Me, New System.EventHandler(AddressOf MainForm_Load))
        InstanceHolder036.Invoke(Me, New System.EventHandler(AddressOf MainForm_Activated))

        ' The panel is created in the constructor, so it already exists when the Load and
        ' Activated handlers run.
        Me.ventPanel = New RadialVentPanel()
        InitializeComponent()

    End Sub

    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        SingletonHolder135.Invoke(Me)
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        LumenToken.SetFormText(Me, AppState.Settings.capt(PayloadReader.ReadInt32(56096)))

        Sentinel0503.Apply(Sentinel0872.Invoke(Me), Me.ventPanel)
        Dim panel As RadialVentPanel = Me.ventPanel
        ' Each value is scaled by AppState.ReferenceHeight before CInt turns it into an Integer.
        SelfHolder104.Apply(panel, CInt(SingletonHolder1222.Invoke(PayloadReader.ReadSingle(56100) * AppState.ReferenceHeight)))
        LeftSetter.Apply(panel, CInt(SingletonHolder1222.Invoke(PayloadReader.ReadSingle(56104) * AppState.ReferenceHeight)))

        Dim bounds As System.Drawing.Rectangle = Sentinel0552.Apply(Me)
        WidthSetter.Apply(panel, RectangleWidthReader.Invoke(bounds))
        ' The bounds are read again rather than reused, so the second value reflects the form's
        ' state after the width call.
        bounds = Sentinel0552.Apply(Me)
        DualHolder01.Apply(panel, EmberLantern.Invoke(bounds))
        panel = Nothing

        ' OnRecalculate is called directly with Nothing for both arguments, so it must not depend
        ' on the sender or the event data.
        Me.ventPanel.OnRecalculate(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' This repeats the bounds steps from Load but does not call OnRecalculate.
    ''' </summary>
    Private Sub MainForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim panel As RadialVentPanel = Me.ventPanel

        Dim bounds As System.Drawing.Rectangle = Sentinel0552.Apply(Me)
        WidthSetter.Apply(panel, RectangleWidthReader.Invoke(bounds))
        bounds = Sentinel0552.Apply(Me)
        DualHolder01.Apply(panel, EmberLantern.Invoke(bounds))
        panel = Nothing

    End Sub
End Class
End Namespace
