' Declares the designer half of a Windows Forms user control: the child controls it hosts, its
' size, pressure and volume bounds, a loaded flag and index, mode, tick and position state, and
' disposal of its component container. The bounds and the flag are filled when an instance is
' created, before the constructor body calls InitializeComponent, by reading 32-bit integers from
' PayloadReader at fixed offsets spaced by four.
Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageSelector
    Inherits System.Windows.Forms.UserControl

    Private _chartPicture As RVent2.obj_pic
    Private _imageWidth As Integer = PayloadReader.ReadInt32(2176)
    Private _imageHeight As Integer = PayloadReader.ReadInt32(2180)
    ''' <summary>
    ''' CDec converts the integer read exactly, so this bound and _volumeMax are always whole
    ''' numbers.
    ''' </summary>
    Private _pressureMin As Decimal = CDec(PayloadReader.ReadInt32(2184))
    Private _pressureMax As Decimal = CDec(PayloadReader.ReadInt32(2188))
    ''' <summary>
    ''' Built with the Decimal(lo, mid, hi, isNegative, scale) constructor from five consecutive
    ''' reads: a 96-bit integer from the first three, negated when the fourth is nonzero, divided by
    ''' ten to the power of the fifth. The constructor throws for a scale above 28.
    ''' </summary>
    Private _volumeMin As Decimal = New Decimal(PayloadReader.ReadInt32(2192), PayloadReader.ReadInt32(2196), PayloadReader.ReadInt32(2200), PayloadReader.ReadInt32(2204) <> 0, CByte(PayloadReader.ReadInt32(2208)))
    Private _volumeMax As Decimal = CDec(PayloadReader.ReadInt32(2212))
    ''' <summary>
    ''' Any nonzero read sets the flag; zero leaves it False.
    ''' </summary>
    Friend IsLoaded As Boolean = PayloadReader.ReadInt32(2216) <> 0
    Private _currentIndex As Integer
    Private _lastMode As Integer
    Friend ResizeZone As Integer
    Private _savedTicksA As Long
    Private _savedTicksB As Long
    Private _lastTicks As Long
    Private _bestY As Single
    Private _bestX As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True; the Nothing check
            ' covers a container that was never assigned.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base control's disposal still runs if a component's Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls' events.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelBP As System.Windows.Forms.ToolStrip
    Friend WithEvents CmdBP0 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdBP1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdBP2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdBP3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdBP4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdBP5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdBP6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChkAlle As System.Windows.Forms.CheckBox
    Friend WithEvents Cont0 As System.Windows.Forms.PictureBox
    Friend WithEvents TextV As System.Windows.Forms.PictureBox
    Friend WithEvents K_Graph1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextH As System.Windows.Forms.PictureBox
    Friend WithEvents K_Graph2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBuffer1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicBuffer As System.Windows.Forms.PictureBox
    Friend WithEvents Cont1 As System.Windows.Forms.PictureBox
    Friend WithEvents Bild_Scroll_V As System.Windows.Forms.VScrollBar
    Friend WithEvents Bild_Scroll_H As System.Windows.Forms.HScrollBar
    Friend WithEvents TextVBG As System.Windows.Forms.PictureBox
    Friend WithEvents TextHBG As System.Windows.Forms.PictureBox
    Friend WithEvents Bild_Liste As System.Windows.Forms.PictureBox
    Friend WithEvents Bild_Liste_BG As System.Windows.Forms.PictureBox
    Friend WithEvents K_Graph0 As System.Windows.Forms.PictureBox

End Class
End Namespace
