Namespace Ventilation
''' <summary>
''' The one member of the accessory editor (MainForm5, My.Forms.MainForm5/ListForm)
''' that the CAD order form calls and that none of MainForm5's pieces has: a flange combo with a
''' flange chosen (MainForm2.OnComboSelectionChanged) opens the editor as a dialog over the order
''' form, which disposes it when it closes (MainForm2.OnFormClosed); the editor loads its slots once
''' per CAD list (MainForm5.HandleLoad). The index (the combo's tag: suction or
''' pressure side) is not used: the editor shows the slots of both sides.
''' </summary>
Partial Friend Class MainForm5
    Inherits System.Windows.Forms.Form

    Friend Sub ShowEntry(ByVal index As Integer)
        ShowDialog()
    End Sub
End Class
End Namespace
