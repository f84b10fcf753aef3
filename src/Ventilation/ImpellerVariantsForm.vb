' Shows one picture variant by finding the first PictureBox whose image location contains the
' given text and placing it, zoomed and on top, at the given point.
Namespace Ventilation
Partial Friend Class ImpellerVariantsForm
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub BtnChangeSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub


    Friend Sub ArrangeVariants(ByVal strstrURL As String, ByVal Xverschiebung As Integer, ByVal Yverschiebung As Integer)
        For Each c As Control In Me.Controls
            If TypeOf (c) Is PictureBox Then
                ' InStr gives the match position or 0, so CBool turns any hit into True.
                If CBool(InStr((CType(c, PictureBox).ImageLocation), strstrURL)) = True Then
                    With CType(c, PictureBox)
                        .BringToFront()
                        .SizeMode = PictureBoxSizeMode.Zoom
                        .Visible = True
                        .Location = New Point(Xverschiebung, Yverschiebung)
                    End With
                    ' Later matching boxes stay unchanged.
                    Exit Sub
                End If
            End If
        Next
    End Sub
End Class
End Namespace
