Namespace Ventilation
Partial Friend Class MainForm5
    Inherits System.Windows.Forms.Form

    ' The captions that the load sets before any slot is selected: the side labels as for the
    ' first side, as RefreshPageLayout sets them.
    Private Sub ApplyCapture()
        Umbra.Invoke(SingletonHolder1042.Invoke(Me), TextResources.GetText(28298))
        Umbra.Invoke(HandleSlot077.Invoke(Me), TextResources.GetText(28031))
    End Sub

    ' A property box edited: its row (the box's Tag) of the selected slot takes the text, and the
    ' sizes are checked again.
    Private Sub ApplyTextEdit(ByVal sender As Object, ByVal e As EventArgs)
        Dim box As TextBox = CType(sender, TextBox)
        With My.Forms.MainForm2.CadListItems(0)
            Zone.Invoke(.Z_Prop, CInt(box.Tag), .Zub_Selected, box.Text)
        End With
        CheckAccessoryErrors()
    End Sub

    ' The remove button takes the selected slot's accessory out.
    Private Sub OnRemoveClick(ByVal sender As Object, ByVal e As EventArgs)
        ApplyPictureSelection(My.Forms.MainForm2.CadListItems(0).Zub_Selected)
    End Sub
End Class
End Namespace
