' These imports let types and members from RVent2 and its three nested names be used in this class
' without qualifying them.
Imports RVent2
Imports RVent2.MPrinter
Imports RVent2.M3DProGeneral
Imports RVent2.MConstantes
Namespace TELSANIX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class exMListe
    Inherits System.Windows.Forms.UserControl

    'Requise par le Concepteur Windows Form
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers with a Handles clause attach to
    ''' whatever instance the field holds, and reassigning the field moves those handlers to the new
    ''' instance. Friend lets other code in the same assembly reach these controls.
    ''' </summary>
    Friend WithEvents M_CBox08 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents M_TBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents M_TBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents M_TBox09 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents M_TBox08 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents M_TBox07 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents M_TBox06 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents M_TBox05 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents M_TBox04 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents M_TBox03 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents M_TBox02 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents M_TBox01 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The only scroll bar on the control. Its range and position are not set in the code here.
    ''' </summary>
    Friend WithEvents MScroll As System.Windows.Forms.VScrollBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents M_CBox07 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents M_CBox06 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents M_CBox05 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents M_CBox04 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents M_CBox03 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents M_CBox02 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents M_CBox01 As System.Windows.Forms.ComboBox
    Friend WithEvents M_ChBox01 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents M_TBox00 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents M_TBox12 As System.Windows.Forms.TextBox
    Friend WithEvents M_CBox09 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' The class fields are private by default. Until they are assigned, they hold Nothing,
    ''' Nothing, 0 and False.
    ''' </summary>
    Dim _listModel As obj_MListe
    Dim _motors() As obj_Motor
    ''' <summary>
    ''' The motor count is kept apart from the _motors array. It should not be assumed to equal the
    ''' array's length.
    ''' </summary>
    Dim _motorCount As Integer
    Dim _isInitialized As Boolean
    ''' <summary>
    ''' Unlike the neighbouring state fields, this flag is Friend, so other code in the assembly can
    ''' read or change it.
    ''' </summary>
    Friend _isActive As Boolean
    ''' <summary>
    ''' The two values that MotorListe_Fill passes on to fMotorListe for the direct-drive designs.
    ''' They start at 0; the motor dialog sets them from the design form. (The initializers read
    ''' the configuration object appParam of the other panel, "MListe", which stays out of the
    ''' build.)
    ''' </summary>
    Friend _columnWidth As Integer
    ''' <summary>
    ''' As a Single, this field starts at 0.0. Multiplying by it before it is set would give zero.
    ''' </summary>
    Friend _scaleFactor As Single

    ''' <summary>
    ''' InitializeComponent must run first in the constructor. Until it does, every control field
    ''' above is Nothing, and using any of them would throw.
    ''' </summary>
    Public Sub New()

        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
    End Sub

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' When disposing is False, as on the finalizer path, only the base class is called,
            ' because managed objects may already be gone. AndAlso skips the Dispose call when no
            ' container was ever created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on, so the base UserControl frees its own handle
            ' and child controls in the same way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
