' Gets and sets the image shown in Bild_Liste, replacing Nothing with a blank bitmap and
' re-running the resize handler after each change, and arranges child controls using integers read
' from PayloadReader.
Imports System.Runtime.Serialization.Formatters

Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Drawing.Drawing2D


Namespace Ventilation
Partial Friend Class ImageSelector
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Bild_Typ As System.Windows.Forms.Label

#Region " Designer "

    Public Property CurrentImage() As Image
        Get
            Return Bild_Liste.Image
        End Get
        Set(ByVal value As Image)
            ' A Nothing value becomes an empty bitmap of _imageWidth by _imageHeight, so
            ' Bild_Liste is never given Nothing.
            If value Is Nothing Then
                Bild_Liste.Image = New Bitmap(_imageWidth, _imageHeight)
            Else
                Bild_Liste.Image = value
            End If
            ' The resize handler is called directly with Nothing for sender and event args, so
            ' layout follows every image change.
            Me.OnViewerResize(Nothing, Nothing)
        End Set
    End Property

#End Region

    Public Sub ArrangeControls()
        ' Reads 32-bit values at consecutive offsets 748, 752, 756 and 760.
        SingletonHolder025.Host(InstanceHolder070.Host(Me), PayloadReader.ReadInt32(748))
        SingletonHolder025.Host(Sentinel1463.Host(Me), PayloadReader.ReadInt32(752))
        ' These two offsets become Booleans, where any nonzero value means True.
        ControlChecker.Host(InstanceHolder070.Host(Me), PayloadReader.ReadInt32(756) <> 0)
        ControlChecker.Host(Sentinel1463.Host(Me), PayloadReader.ReadInt32(760) <> 0)
        ' This line and the next pass the same sum, built from two values of the control returned
        ' by Sentinel1463.Host.
        SelfHolder104.Host(InstanceHolder136.Host(Me), SingletonHolder0042.Host(Sentinel1463.Host(Me)) + Fennel2.Host(Sentinel1463.Host(Me)))
        SelfHolder104.Host(SelfHolder136.Host(Me), SingletonHolder0042.Host(Sentinel1463.Host(Me)) + Fennel2.Host(Sentinel1463.Host(Me)))
        ' This line and the next share one sum, taken from the control returned by
        ' InstanceHolder070.Host.
        LeftSetter.Host(InstanceHolder136.Host(Me), SingletonHolder0042.Host(InstanceHolder070.Host(Me)) + SingletonHolder0412.Host(InstanceHolder070.Host(Me)))
        LeftSetter.Host(ControlHeightAccessor.Host(Me), SingletonHolder0042.Host(InstanceHolder070.Host(Me)) + SingletonHolder0412.Host(InstanceHolder070.Host(Me)))
    End Sub

End Class
End Namespace
