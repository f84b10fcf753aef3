Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm5
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents FlintRelay As System.Windows.Forms.Panel
    Friend WithEvents SegmentArea As System.Windows.Forms.Panel
    Friend WithEvents Sentinel1162 As System.Windows.Forms.PictureBox
    Friend WithEvents InstanceHolder1133 As System.Windows.Forms.PictureBox
    Friend WithEvents InstanceHolder1182 As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SideLabel1 As System.Windows.Forms.Label
    Friend WithEvents SideLabel2 As System.Windows.Forms.Label
    Friend WithEvents PropertyPanel As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PropertyList As System.Windows.Forms.ListBox
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents SingletonHolder0832 As System.Windows.Forms.TextBox
    Friend WithEvents HandleSlot143 As System.Windows.Forms.TextBox
    Friend WithEvents InputField3 As System.Windows.Forms.TextBox
    Friend WithEvents InputField4 As System.Windows.Forms.TextBox
    Friend WithEvents InstanceHolder1382 As System.Windows.Forms.TextBox
    Friend WithEvents SelfHolder105 As System.Windows.Forms.TextBox
    Friend WithEvents Sentinel1302 As System.Windows.Forms.TextBox
    Friend WithEvents Sentinel0432 As System.Windows.Forms.TextBox
    Friend WithEvents InstanceHolder071 As System.Windows.Forms.TextBox
    Friend WithEvents HandleSlot093 As System.Windows.Forms.TextBox
    Friend WithEvents Sentinel1003 As System.Windows.Forms.TextBox

    ' The images are blank placeholders with a thin frame: the program's pictures are missing.
    Private Shared Function Placeholder(ByVal width As Integer, ByVal height As Integer, ByVal color As System.Drawing.Color) As System.Drawing.Bitmap
        Dim image As New System.Drawing.Bitmap(width, height)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(image)
            g.Clear(color)
            g.DrawRectangle(System.Drawing.Pens.Gray, 0, 0, width - 1, height - 1)
        End Using
        Return image
    End Function

    Private Sub InitializeComponent()
        Me.FlintRelay = New System.Windows.Forms.Panel()
        Me.SegmentArea = New System.Windows.Forms.Panel()
        Me.Sentinel1162 = New System.Windows.Forms.PictureBox()
        Me.InstanceHolder1133 = New System.Windows.Forms.PictureBox()
        Me.InstanceHolder1182 = New System.Windows.Forms.PictureBox()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SideLabel1 = New System.Windows.Forms.Label()
        Me.SideLabel2 = New System.Windows.Forms.Label()
        Me.PropertyPanel = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PropertyList = New System.Windows.Forms.ListBox()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.SingletonHolder0832 = New System.Windows.Forms.TextBox()
        Me.HandleSlot143 = New System.Windows.Forms.TextBox()
        Me.InputField3 = New System.Windows.Forms.TextBox()
        Me.InputField4 = New System.Windows.Forms.TextBox()
        Me.InstanceHolder1382 = New System.Windows.Forms.TextBox()
        Me.SelfHolder105 = New System.Windows.Forms.TextBox()
        Me.Sentinel1302 = New System.Windows.Forms.TextBox()
        Me.Sentinel0432 = New System.Windows.Forms.TextBox()
        Me.InstanceHolder071 = New System.Windows.Forms.TextBox()
        Me.HandleSlot093 = New System.Windows.Forms.TextBox()
        Me.Sentinel1003 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        ' The frame and segment area only give the slots' geometry; the slots, which the load
        ' adds to the form, would lie under them.
        Me.FlintRelay.Name = "FlintRelay"
        Me.FlintRelay.Visible = False
        Me.SegmentArea.Name = "SegmentArea"
        Me.SegmentArea.Visible = False
        Me.Sentinel1162.Name = "Sentinel1162"
        Me.Sentinel1162.Image = Placeholder(90, 90, System.Drawing.Color.Gainsboro)
        Me.Sentinel1162.Visible = False
        Me.InstanceHolder1133.Name = "InstanceHolder1133"
        Me.InstanceHolder1133.Visible = False
        Me.InstanceHolder1182.Name = "InstanceHolder1182"
        Me.InstanceHolder1182.Image = Placeholder(10, 40, System.Drawing.Color.Red)
        Me.InstanceHolder1182.Size = New System.Drawing.Size(10, 40)
        Me.InstanceHolder1182.Visible = False
        Me.TitleLabel.Location = New System.Drawing.Point(10, 8)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(440, 20)
        Me.SideLabel1.Location = New System.Drawing.Point(10, 85)
        Me.SideLabel1.Name = "SideLabel1"
        Me.SideLabel1.Size = New System.Drawing.Size(55, 20)
        Me.SideLabel2.Location = New System.Drawing.Point(10, 175)
        Me.SideLabel2.Name = "SideLabel2"
        Me.SideLabel2.Size = New System.Drawing.Size(55, 20)
        Me.GroupBox1.Name = "285301"
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(126, 100)
        Me.GroupBox2.Name = "285302"
        Me.GroupBox2.Location = New System.Drawing.Point(4, 108)
        Me.GroupBox2.Size = New System.Drawing.Size(126, 100)
        Me.GroupBox3.Name = "285303"
        Me.GroupBox3.Location = New System.Drawing.Point(136, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(126, 150)
        Me.SingletonHolder0832.Name = "285472"
        Me.SingletonHolder0832.Tag = 2
        Me.SingletonHolder0832.Enabled = False
        Me.SingletonHolder0832.Location = New System.Drawing.Point(8, 18)
        Me.SingletonHolder0832.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox1.Controls.Add(Me.SingletonHolder0832)
        Me.HandleSlot143.Name = "285473"
        Me.HandleSlot143.Tag = 3
        Me.HandleSlot143.Enabled = False
        Me.HandleSlot143.Location = New System.Drawing.Point(8, 44)
        Me.HandleSlot143.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox1.Controls.Add(Me.HandleSlot143)
        Me.InputField3.Name = "285474"
        Me.InputField3.Tag = 4
        Me.InputField3.Enabled = False
        Me.InputField3.Location = New System.Drawing.Point(8, 70)
        Me.InputField3.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox1.Controls.Add(Me.InputField3)
        Me.InputField4.Name = "285475"
        Me.InputField4.Tag = 5
        Me.InputField4.Enabled = False
        Me.InputField4.Location = New System.Drawing.Point(8, 18)
        Me.InputField4.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox2.Controls.Add(Me.InputField4)
        Me.InstanceHolder1382.Name = "285476"
        Me.InstanceHolder1382.Tag = 6
        Me.InstanceHolder1382.Enabled = False
        Me.InstanceHolder1382.Location = New System.Drawing.Point(8, 44)
        Me.InstanceHolder1382.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox2.Controls.Add(Me.InstanceHolder1382)
        Me.SelfHolder105.Name = "285477"
        Me.SelfHolder105.Tag = 7
        Me.SelfHolder105.Enabled = False
        Me.SelfHolder105.Location = New System.Drawing.Point(8, 70)
        Me.SelfHolder105.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox2.Controls.Add(Me.SelfHolder105)
        Me.Sentinel1302.Name = "285470"
        Me.Sentinel1302.Tag = 0
        Me.Sentinel1302.Enabled = False
        Me.Sentinel1302.Location = New System.Drawing.Point(8, 18)
        Me.Sentinel1302.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox3.Controls.Add(Me.Sentinel1302)
        Me.Sentinel0432.Name = "285478"
        Me.Sentinel0432.Tag = 8
        Me.Sentinel0432.Enabled = False
        Me.Sentinel0432.Location = New System.Drawing.Point(8, 44)
        Me.Sentinel0432.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox3.Controls.Add(Me.Sentinel0432)
        Me.InstanceHolder071.Name = "285479"
        Me.InstanceHolder071.Tag = 9
        Me.InstanceHolder071.Enabled = False
        Me.InstanceHolder071.Location = New System.Drawing.Point(8, 70)
        Me.InstanceHolder071.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox3.Controls.Add(Me.InstanceHolder071)
        Me.HandleSlot093.Name = "2854710"
        Me.HandleSlot093.Tag = 10
        Me.HandleSlot093.Enabled = False
        Me.HandleSlot093.Location = New System.Drawing.Point(8, 96)
        Me.HandleSlot093.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox3.Controls.Add(Me.HandleSlot093)
        Me.Sentinel1003.Name = "2854711"
        Me.Sentinel1003.Tag = 11
        Me.Sentinel1003.Enabled = False
        Me.Sentinel1003.Location = New System.Drawing.Point(8, 122)
        Me.Sentinel1003.Size = New System.Drawing.Size(110, 20)
        Me.GroupBox3.Controls.Add(Me.Sentinel1003)
        Me.PropertyList.Name = "PropertyList"
        Me.PropertyList.Location = New System.Drawing.Point(268, 8)
        Me.PropertyList.Size = New System.Drawing.Size(166, 160)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Text = "RemoveButton"
        Me.RemoveButton.Location = New System.Drawing.Point(268, 176)
        Me.RemoveButton.Size = New System.Drawing.Size(166, 26)
        Me.PropertyPanel.Name = "PropertyPanel"
        Me.PropertyPanel.Size = New System.Drawing.Size(440, 214)
        Me.PropertyPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PropertyPanel.Visible = False
        Me.PropertyPanel.Controls.Add(Me.GroupBox1)
        Me.PropertyPanel.Controls.Add(Me.GroupBox2)
        Me.PropertyPanel.Controls.Add(Me.GroupBox3)
        Me.PropertyPanel.Controls.Add(Me.PropertyList)
        Me.PropertyPanel.Controls.Add(Me.RemoveButton)
        Me.BackgroundImage = Placeholder(90, 90, System.Drawing.Color.LightYellow)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(460, 480)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.SideLabel1)
        Me.Controls.Add(Me.SideLabel2)
        Me.Controls.Add(Me.PropertyPanel)
        Me.Controls.Add(Me.FlintRelay)
        Me.Controls.Add(Me.SegmentArea)
        Me.Controls.Add(Me.Sentinel1162)
        Me.Controls.Add(Me.InstanceHolder1133)
        Me.Controls.Add(Me.InstanceHolder1182)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "MainForm5"
        Me.Text = "MainForm5"
        AddHandler Me.Load, AddressOf HandleLoad
        AddHandler Me.RemoveButton.Click, AddressOf OnRemoveClick
        Me.ResumeLayout(False)
    End Sub
End Class
End Namespace
