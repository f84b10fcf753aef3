Imports RVent2

Namespace Ventilation
''' <summary>
''' The data sheet preview of the output dialog (PrintOptionsForm.BuildDocumentText): the first
''' data sheet of the design point, drawn with the current header and footer texts of the active
''' fan, and a button that closes it.
''' </summary>
Friend Class DocumentPreviewForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents SheetPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button

    Public Sub New()
        SheetPictureBox = New System.Windows.Forms.PictureBox()
        CloseButton = New System.Windows.Forms.Button()
        SuspendLayout()
        SheetPictureBox.Location = New System.Drawing.Point(8, 8)
        SheetPictureBox.Name = "SheetPictureBox"
        SheetPictureBox.Size = New System.Drawing.Size(420, 594)
        SheetPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        CloseButton.Location = New System.Drawing.Point(318, 610)
        CloseButton.Name = "CloseButton"
        CloseButton.Size = New System.Drawing.Size(110, 26)
        CloseButton.Text = "CloseButton"
        CloseButton.DialogResult = System.Windows.Forms.DialogResult.OK
        AcceptButton = CloseButton
        CancelButton = CloseButton
        ClientSize = New System.Drawing.Size(436, 644)
        Controls.Add(SheetPictureBox)
        Controls.Add(CloseButton)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "DocumentPreviewForm"
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = "DocumentPreviewForm"
        ResumeLayout(False)
        AddHandler Load, AddressOf DrawSheet
        AddHandler FormClosed, AddressOf OnClosed
    End Sub

    ' One data sheet page for the design point, drawn into the picture.
    Private Sub DrawSheet(ByVal sender As Object, ByVal e As EventArgs)
        Dim seite As obj_DruckOptionen = AppState.PrintOptions
        seite.SeiteDoc = New Integer() {0, RVent1.BO.IO.Seite_TDat}
        seite.SeiteBPmin = New Integer() {0, AppState.ActiveFan.BP1}
        seite.SeiteBPmax = New Integer() {0, AppState.ActiveFan.BP1}
        seite.Seite = 1
        seite.letzteSeite = 1
        Dim bild As New Bitmap(SheetPictureBox.Width, SheetPictureBox.Height)
        Using g As Graphics = Graphics.FromImage(bild)
            g.Clear(Color.White)
            DrawVentilatorSheet(AppState.OutputService, AppState.ActiveFan, AppState.PriceList, g, seite, AppState.Settings.Dictionary, False, AppState.PathSettings, bild.Width, bild.Height, 0, 0, bild.Width, bild.Height, Now)
        End Using
        SheetPictureBox.Image = bild
    End Sub

    Private Overloads Sub OnClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        Dispose()
    End Sub

End Class
End Namespace
