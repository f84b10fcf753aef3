' Proxy holders of the accessory layout editor (MainForm5): each forwards one call to a .NET
' member or returns one of the editor's controls.
Namespace Ventilation

''' <summary>Writes a cell of a 2-D array: arr(i, j) = value.</summary>
Friend NotInheritable Class Zone
    Friend Shared Sub Invoke(ByVal values As Array, ByVal index1 As Integer, ByVal index2 As Integer, ByVal value As Object)
        values.SetValue(value, index1, index2)
    End Sub
    Friend Shared Sub Execute(ByVal values As Array, ByVal index1 As Integer, ByVal index2 As Integer, ByVal value As Object)
        Invoke(values, index1, index2, value)
    End Sub
End Class

''' <summary>Sets a label's Text.</summary>
Friend NotInheritable Class Umbra
    Friend Shared Sub Invoke(ByVal control As Control, ByVal text As String)
        control.Text = text
    End Sub
End Class

''' <summary>A list box's Items.</summary>
Friend NotInheritable Class ItemsAccessor
    Friend Shared Function Invoke(ByVal box As ListBox) As ListBox.ObjectCollection
        Return box.Items
    End Function
End Class

''' <summary>Sets a picture box's Image.</summary>
Friend NotInheritable Class PictureBoxImageSetter
    Friend Shared Sub Invoke(ByVal box As PictureBox, ByVal image As Image)
        box.Image = image
    End Sub
End Class

''' <summary>
''' A picture box's border style: the state that OnPictureLayout sets when it frames a slot and
''' that ResetPictureBorders looks for to undo it.
''' </summary>
Friend NotInheritable Class BorderStyleReader
    Friend Shared Function Invoke(ByVal box As PictureBox) As BorderStyle
        Return box.BorderStyle
    End Function
End Class

''' <summary>Sets a picture box's border style.</summary>
Friend NotInheritable Class BorderStyleSetter
    Friend Shared Sub Invoke(ByVal box As PictureBox, ByVal style As BorderStyle)
        box.BorderStyle = style
    End Sub
End Class

''' <summary>A new control, the start value of a loop variable.</summary>
Friend NotInheritable Class Quill2
    Friend Shared Function Execute() As Control
        Return New Control()
    End Function
End Class

''' <summary>The editor's property list.</summary>
Friend NotInheritable Class SelfHolder071
    Friend Shared Function Invoke(ByVal form As MainForm5) As ListBox
        Return form.PropertyList
    End Function
End Class

''' <summary>The editor's remove button.</summary>
Friend NotInheritable Class Sentinel1174
    Friend Shared Function Invoke(ByVal form As MainForm5) As Button
        Return form.RemoveButton
    End Function
End Class

''' <summary>The editor's first side label.</summary>
Friend NotInheritable Class SingletonHolder1042
    Friend Shared Function Invoke(ByVal form As MainForm5) As Label
        Return form.SideLabel1
    End Function
End Class

''' <summary>The editor's second side label.</summary>
Friend NotInheritable Class HandleSlot077
    Friend Shared Function Invoke(ByVal form As MainForm5) As Label
        Return form.SideLabel2
    End Function
End Class

''' <summary>The editor's title label.</summary>
Friend NotInheritable Class TitleAccessor
    Friend Shared Function Invoke(ByVal form As MainForm5) As Label
        Return form.TitleLabel
    End Function
End Class

''' <summary>The editor's property panel, placed over the slots of the selected side.</summary>
Friend NotInheritable Class SingletonHolder1172
    Friend Shared Function Invoke(ByVal form As MainForm5) As Panel
        Return form.PropertyPanel
    End Function
End Class

''' <summary>The control of the editor that takes the focus after a removal.</summary>
Friend NotInheritable Class PropertyListAccessor
    Friend Shared Function Invoke(ByVal form As MainForm5) As ListBox
        Return form.PropertyList
    End Function
End Class

''' <summary>
''' Shows the wait cursor while the program works on (the toolkit's Cursor.Current, which goes
''' back by itself when the window takes messages again).
''' </summary>
Friend NotInheritable Class AutoCursor
    Friend Sub New(ByVal form As Form, ByVal wait As Boolean)
        If wait Then Cursor.Current = Cursors.WaitCursor
    End Sub
End Class

End Namespace
