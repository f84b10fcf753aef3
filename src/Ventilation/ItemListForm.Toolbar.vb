' Sets up the form's tool strip by fetching it, passing it with another value from the form to
' InstanceHolder58, then, three times over, applying SingletonHolder093 to one element and setting
' another's enabled state from AppState.Settings.capt.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''Inicializar los controles del cuadro de herramientas
    '''</summary>
    Public Sub BuildToolbar()
        Dim toolStrip As System.Windows.Forms.ToolStrip = Sentinel016.Invoke(Me)
        InstanceHolder58.Invoke(toolStrip, SentinelHolder143.Invoke(Me))
        ' Each pair of lines selects elements through SingletonHolder085 with separate
        ' PayloadReader numbers, so the element passed to SingletonHolder093 and the one enabled
        ' next need not match.
        SingletonHolder093.Invoke(SingletonHolder085.Invoke(Sage2.Invoke(toolStrip), PayloadReader.ReadInt32(38780)), PayloadReader.ReadInt32(38784))
        ControlEnabler.SetEnabled(SingletonHolder085.Invoke(Sage2.Invoke(toolStrip), PayloadReader.ReadInt32(38788)), AppState.Settings.capt(PayloadReader.ReadInt32(38792)))
        SingletonHolder093.Invoke(SingletonHolder085.Invoke(Sage2.Invoke(toolStrip), PayloadReader.ReadInt32(38796)), PayloadReader.ReadInt32(38800))
        ControlEnabler.SetEnabled(SingletonHolder085.Invoke(Sage2.Invoke(toolStrip), PayloadReader.ReadInt32(38804)), AppState.Settings.capt(PayloadReader.ReadInt32(38808)))
        SingletonHolder093.Invoke(SingletonHolder085.Invoke(Sage2.Invoke(toolStrip), PayloadReader.ReadInt32(38812)), PayloadReader.ReadInt32(38816))
        ControlEnabler.SetEnabled(SingletonHolder085.Invoke(Sage2.Invoke(toolStrip), PayloadReader.ReadInt32(38820)), AppState.Settings.capt(PayloadReader.ReadInt32(38824)))
        ' Clears only the local reference; the tool strip object itself is not disposed here.
        toolStrip = Nothing

    End Sub
End Class
End Namespace
