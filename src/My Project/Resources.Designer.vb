' The strongly typed access to the program's images (My.Resources), as the resource designer
' writes it for My Project/Resources.resx; the images there are blank placeholders.
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Laufradbauart() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Laufradbauart", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ansaugkastenvarianten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ansaugkastenvarianten", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Einstroemvarianten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Einstroemvarianten", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Schaufelvarianten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Schaufelvarianten", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stuetzringvarianten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Stuetzringvarianten", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Transportradvarianten() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Transportradvarianten", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Verschleissauflage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Verschleissauflage", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
