' Holders of the 3-D view window (MainForm, the RadialVentPanel host that the design form's
' toolbar opens): each forwards one call to a .NET member.
Namespace Ventilation

''' <summary>Control.ResumeLayout(performLayout).</summary>
Friend NotInheritable Class Anemone
    Friend Shared Sub Invoke(ByVal control As Control, ByVal performLayout As Boolean)
        control.ResumeLayout(performLayout)
    End Sub
End Class

''' <summary>Control.Name set.</summary>
Friend NotInheritable Class DualHolder02
    Friend Shared Sub Invoke(ByVal control As Control, ByVal name As String)
        control.Name = name
    End Sub
End Class

''' <summary>AddHandler Form.FormClosed.</summary>
Friend NotInheritable Class FormClosedBinder
    Friend Shared Sub Invoke(ByVal form As Form, ByVal handler As FormClosedEventHandler)
        AddHandler form.FormClosed, handler
    End Sub
End Class

''' <summary>ContainerControl.AutoScaleMode set.</summary>
Friend NotInheritable Class InstanceHolder0112
    Friend Shared Sub Invoke(ByVal control As ContainerControl, ByVal mode As AutoScaleMode)
        control.AutoScaleMode = mode
    End Sub
End Class

''' <summary>AddHandler Form.Activated.</summary>
Friend NotInheritable Class InstanceHolder036
    Friend Shared Sub Invoke(ByVal form As Form, ByVal handler As EventHandler)
        AddHandler form.Activated, handler
    End Sub
End Class

''' <summary>AddHandler Form.Load.</summary>
Friend NotInheritable Class Sentinel0013
    Friend Shared Sub Invoke(ByVal form As Form, ByVal handler As EventHandler)
        AddHandler form.Load, handler
    End Sub
End Class

''' <summary>IContainer.Dispose (the designer's components).</summary>
Friend NotInheritable Class Sentinel018
    Friend Shared Sub Apply(ByVal components As System.ComponentModel.IContainer)
        components.Dispose()
    End Sub
End Class

''' <summary>Control.ClientRectangle.</summary>
Friend NotInheritable Class Sentinel0552
    Friend Shared Function Apply(ByVal control As Control) As Rectangle
        Return control.ClientRectangle
    End Function
End Class

''' <summary>ContainerControl.AutoScaleDimensions set.</summary>
Friend NotInheritable Class SentinelHolder099
    Friend Shared Sub Invoke(ByVal control As ContainerControl, ByVal size As SizeF)
        control.AutoScaleDimensions = size
    End Sub
End Class

''' <summary>Form.ClientSize set.</summary>
Friend NotInheritable Class SingletonHolder0772
    Friend Shared Sub Invoke(ByVal form As Form, ByVal size As Size)
        form.ClientSize = size
    End Sub
End Class

''' <summary>Control.SuspendLayout.</summary>
Friend NotInheritable Class Summit
    Friend Shared Sub Invoke(ByVal control As Control)
        control.SuspendLayout()
    End Sub
End Class

End Namespace
