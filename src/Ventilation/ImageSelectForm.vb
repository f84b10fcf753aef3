Namespace Ventilation
''' <summary>
''' The accessory picker that the accessory editor (MainForm5.OnPictureClick) opens for an empty
''' slot. The program's own picker is missing; this is its plainest working form: the loaded
''' accessories (the CAD list's Zub_List names with the editor's Images), and OK or a double
''' click hands the chosen one's index to the editor's SelectedIndex.
''' </summary>
Friend Class ImageSelectForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents AccessoryView As System.Windows.Forms.ListView
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents AbortButton As System.Windows.Forms.Button
    Private ReadOnly _images As New System.Windows.Forms.ImageList()

    Public Sub New()
        AccessoryView = New System.Windows.Forms.ListView()
        OkButton = New System.Windows.Forms.Button()
        AbortButton = New System.Windows.Forms.Button()
        SuspendLayout()
        _images.ImageSize = New System.Drawing.Size(64, 64)
        AccessoryView.LargeImageList = _images
        AccessoryView.MultiSelect = False
        AccessoryView.Location = New System.Drawing.Point(8, 8)
        AccessoryView.Name = "AccessoryView"
        AccessoryView.Size = New System.Drawing.Size(404, 250)
        OkButton.Location = New System.Drawing.Point(222, 266)
        OkButton.Name = "OkButton"
        OkButton.Size = New System.Drawing.Size(90, 26)
        OkButton.Text = "OkButton"
        AbortButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        AbortButton.Location = New System.Drawing.Point(322, 266)
        AbortButton.Name = "AbortButton"
        AbortButton.Size = New System.Drawing.Size(90, 26)
        AbortButton.Text = "AbortButton"
        AcceptButton = OkButton
        CancelButton = AbortButton
        ClientSize = New System.Drawing.Size(420, 300)
        Controls.Add(AccessoryView)
        Controls.Add(OkButton)
        Controls.Add(AbortButton)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "ImageSelectForm"
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        ResumeLayout(False)
    End Sub

    ' Lists the accessories each time the picker is shown.
    Private Sub OnVisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        Dim editor As MainForm5 = My.Forms.MainForm5
        AccessoryView.Items.Clear()
        _images.Images.Clear()
        With My.Forms.MainForm2.CadListItems(0)
            For i As Integer = 1 To UBound(.Zub_List, 2)
                If String.IsNullOrEmpty(.Zub_List(1, i)) OrElse i > UBound(editor.Images) Then Continue For
                _images.Images.Add(editor.Images(i))
                Dim item As New System.Windows.Forms.ListViewItem(.Zub_List(1, i), _images.Images.Count - 1)
                item.Tag = i
                AccessoryView.Items.Add(item)
            Next
        End With
    End Sub

    Private Sub OnOkClick(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click, AccessoryView.DoubleClick
        If AccessoryView.SelectedItems.Count = 0 Then Return
        My.Forms.MainForm5.SelectedIndex = CInt(AccessoryView.SelectedItems(0).Tag)
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
End Namespace
