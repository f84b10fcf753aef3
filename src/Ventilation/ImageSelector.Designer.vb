Namespace Ventilation
Partial Class ImageSelector

    ''' <summary>
    ''' Creates the chart's controls. The code places them (OnViewerResize, LayoutPictureBox), so
    ''' the sizes here are only the starting sizes; the order of Controls.Add is the front-to-back
    ''' order: the data table and its shadow lie over the chart, the frame pieces and scroll bars
    ''' over the scale strips, and the chart lies under all of them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelBP = New System.Windows.Forms.ToolStrip()
        Me.CmdBP0 = New System.Windows.Forms.ToolStripButton()
        Me.CmdBP1 = New System.Windows.Forms.ToolStripButton()
        Me.CmdBP2 = New System.Windows.Forms.ToolStripButton()
        Me.CmdBP3 = New System.Windows.Forms.ToolStripButton()
        Me.CmdBP4 = New System.Windows.Forms.ToolStripButton()
        Me.CmdBP5 = New System.Windows.Forms.ToolStripButton()
        Me.CmdBP6 = New System.Windows.Forms.ToolStripButton()
        Me.ChkAlle = New System.Windows.Forms.CheckBox()
        Me.Cont0 = New System.Windows.Forms.PictureBox()
        Me.Cont1 = New System.Windows.Forms.PictureBox()
        Me.TextV = New System.Windows.Forms.PictureBox()
        Me.TextH = New System.Windows.Forms.PictureBox()
        Me.TextVBG = New System.Windows.Forms.PictureBox()
        Me.TextHBG = New System.Windows.Forms.PictureBox()
        Me.K_Graph0 = New System.Windows.Forms.PictureBox()
        Me.K_Graph1 = New System.Windows.Forms.PictureBox()
        Me.K_Graph2 = New System.Windows.Forms.PictureBox()
        Me.PicBuffer = New System.Windows.Forms.PictureBox()
        Me.PicBuffer1 = New System.Windows.Forms.PictureBox()
        Me.Bild_Scroll_V = New System.Windows.Forms.VScrollBar()
        Me.Bild_Scroll_H = New System.Windows.Forms.HScrollBar()
        Me.Bild_Liste = New System.Windows.Forms.PictureBox()
        Me.Bild_Liste_BG = New System.Windows.Forms.PictureBox()
        Me.Bild_Typ = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.PanelBP.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdBP0 .. CmdBP6: the operating point buttons; Tag is the number of the operating point
        '(points count from 1, point 0 holds the units), which Render compares with PointCount.
        'The names begin with the id of the text that Render compares them with (resource 1192).
        '
        Me.CmdBP0.Name = "11920"
        Me.CmdBP0.Text = "1"
        Me.CmdBP0.Tag = 1
        Me.CmdBP1.Name = "11921"
        Me.CmdBP1.Text = "2"
        Me.CmdBP1.Tag = 2
        Me.CmdBP2.Name = "11922"
        Me.CmdBP2.Text = "3"
        Me.CmdBP2.Tag = 3
        Me.CmdBP3.Name = "11923"
        Me.CmdBP3.Text = "4"
        Me.CmdBP3.Tag = 4
        Me.CmdBP4.Name = "11924"
        Me.CmdBP4.Text = "5"
        Me.CmdBP4.Tag = 5
        Me.CmdBP5.Name = "11925"
        Me.CmdBP5.Text = "6"
        Me.CmdBP5.Tag = 6
        Me.CmdBP6.Name = "11926"
        Me.CmdBP6.Text = "7"
        Me.CmdBP6.Tag = 7
        '
        'PanelBP
        '
        Me.PanelBP.Dock = System.Windows.Forms.DockStyle.None
        Me.PanelBP.AutoSize = False
        Me.PanelBP.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PanelBP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmdBP0, Me.CmdBP1, Me.CmdBP2, Me.CmdBP3, Me.CmdBP4, Me.CmdBP5, Me.CmdBP6})
        Me.PanelBP.Location = New System.Drawing.Point(0, 0)
        Me.PanelBP.Name = "PanelBP"
        Me.PanelBP.Size = New System.Drawing.Size(300, 25)
        '
        'Panel1 (placed on the data table Cont0 when the control loads)
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.PanelBP)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        '
        'ChkAlle (placed on the data table Cont0 when the control loads)
        '
        Me.ChkAlle.AutoSize = True
        Me.ChkAlle.Location = New System.Drawing.Point(280, 2)
        Me.ChkAlle.Name = "ChkAlle"
        '
        'Cont0: the data table of an operating point, and Cont1: its shadow
        '
        Me.Cont0.BackColor = System.Drawing.Color.White
        Me.Cont0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cont0.Name = "Cont0"
        Me.Cont0.Size = New System.Drawing.Size(300, 220)
        Me.Cont0.Visible = False
        Me.Cont1.BackColor = System.Drawing.Color.DimGray
        Me.Cont1.Name = "Cont1"
        Me.Cont1.Size = New System.Drawing.Size(300, 220)
        Me.Cont1.Visible = False
        '
        'K_Graph0 and PicBuffer1: the corner boxes left and right of the horizontal scroll bar
        '
        Me.K_Graph0.BackColor = System.Drawing.SystemColors.Control
        Me.K_Graph0.Name = "K_Graph0"
        Me.K_Graph0.Size = New System.Drawing.Size(70, 60)
        Me.PicBuffer1.BackColor = System.Drawing.SystemColors.Control
        Me.PicBuffer1.Name = "PicBuffer1"
        Me.PicBuffer1.Size = New System.Drawing.Size(17, 60)
        '
        'Bild_Scroll_H, Bild_Scroll_V
        '
        Me.Bild_Scroll_H.Name = "Bild_Scroll_H"
        Me.Bild_Scroll_H.Size = New System.Drawing.Size(513, 17)
        Me.Bild_Scroll_V.Name = "Bild_Scroll_V"
        Me.Bild_Scroll_V.Size = New System.Drawing.Size(17, 340)
        '
        'K_Graph1, K_Graph2: the axis titles; TextVBG, TextHBG: the strips behind them
        '
        Me.K_Graph1.BackColor = System.Drawing.SystemColors.Control
        Me.K_Graph1.Name = "K_Graph1"
        Me.K_Graph1.Size = New System.Drawing.Size(20, 200)
        Me.K_Graph2.BackColor = System.Drawing.SystemColors.Control
        Me.K_Graph2.Name = "K_Graph2"
        Me.K_Graph2.Size = New System.Drawing.Size(200, 20)
        Me.TextVBG.BackColor = System.Drawing.SystemColors.Control
        Me.TextVBG.Name = "TextVBG"
        Me.TextVBG.Size = New System.Drawing.Size(20, 340)
        Me.TextHBG.BackColor = System.Drawing.SystemColors.Control
        Me.TextHBG.Name = "TextHBG"
        Me.TextHBG.Size = New System.Drawing.Size(513, 20)
        '
        'TextV, TextH: the scale strips beside and below the chart
        '
        Me.TextV.BackColor = System.Drawing.SystemColors.Control
        Me.TextV.Location = New System.Drawing.Point(20, 0)
        Me.TextV.Name = "TextV"
        Me.TextV.Size = New System.Drawing.Size(50, 340)
        Me.TextH.BackColor = System.Drawing.SystemColors.Control
        Me.TextH.Location = New System.Drawing.Point(70, 340)
        Me.TextH.Name = "TextH"
        Me.TextH.Size = New System.Drawing.Size(513, 23)
        '
        'Bild_Liste: the chart; PicBuffer and Bild_Liste_BG keep copies of its image
        '
        Me.Bild_Liste.BackColor = System.Drawing.Color.White
        Me.Bild_Liste.Location = New System.Drawing.Point(70, 0)
        Me.Bild_Liste.Name = "Bild_Liste"
        Me.Bild_Liste.Size = New System.Drawing.Size(513, 340)
        Me.PicBuffer.Name = "PicBuffer"
        Me.PicBuffer.Visible = False
        Me.Bild_Liste_BG.Name = "Bild_Liste_BG"
        Me.Bild_Liste_BG.Visible = False
        '
        'Bild_Typ: the label listing the types at the chosen point (placed on the chart on load)
        '
        Me.Bild_Typ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bild_Typ.Name = "Bild_Typ"
        Me.Bild_Typ.Size = New System.Drawing.Size(100, 20)
        Me.Bild_Typ.Visible = False
        '
        'ImageSelector
        '
        Me.Controls.Add(Me.Cont0)
        Me.Controls.Add(Me.Cont1)
        Me.Controls.Add(Me.K_Graph0)
        Me.Controls.Add(Me.PicBuffer1)
        Me.Controls.Add(Me.Bild_Scroll_H)
        Me.Controls.Add(Me.Bild_Scroll_V)
        Me.Controls.Add(Me.K_Graph1)
        Me.Controls.Add(Me.K_Graph2)
        Me.Controls.Add(Me.TextVBG)
        Me.Controls.Add(Me.TextHBG)
        Me.Controls.Add(Me.TextV)
        Me.Controls.Add(Me.TextH)
        Me.Controls.Add(Me.Bild_Liste)
        Me.Controls.Add(Me.PicBuffer)
        Me.Controls.Add(Me.Bild_Liste_BG)
        Me.Name = "ImageSelector"
        Me.Size = New System.Drawing.Size(600, 400)
        Me.Panel1.ResumeLayout(False)
        Me.PanelBP.ResumeLayout(False)
        Me.ResumeLayout(False)
        '
        'Handlers
        '
        AddHandler Me.Load, AddressOf OnViewerLoad
        AddHandler Me.Resize, AddressOf OnViewerResize
        AddHandler Me.VisibleChanged, AddressOf HandleVisibleChanged
        AddHandler Me.Bild_Scroll_H.Scroll, AddressOf OnHorizontalScroll
        AddHandler Me.Bild_Scroll_V.Scroll, AddressOf OnVerticalScroll
        AddHandler Me.Bild_Liste.MouseDown, AddressOf HandleMouseDown
        AddHandler Me.Bild_Liste.MouseUp, AddressOf HandleMouseUp
        AddHandler Me.Bild_Typ.MouseUp, AddressOf ForwardMouseEvent
        AddHandler Me.Cont0.MouseDown, AddressOf BeginDrag
        AddHandler Me.Cont0.MouseMove, AddressOf ContinueDrag
        AddHandler Me.Cont0.MouseUp, AddressOf UpdateResizeZone
        AddHandler Me.CmdBP0.Click, AddressOf OnCommand1Click
        AddHandler Me.CmdBP1.Click, AddressOf OnCommand2Click
        AddHandler Me.CmdBP2.Click, AddressOf OnCommand3Click
        AddHandler Me.CmdBP3.Click, AddressOf OnCommand4Click
        AddHandler Me.CmdBP4.Click, AddressOf OnCommand5Click
        AddHandler Me.CmdBP5.Click, AddressOf OnCommand6Click
        AddHandler Me.CmdBP6.Click, AddressOf OnCommand7Click
        AddHandler Me.ChkAlle.CheckedChanged, AddressOf ApplyLastMode
    End Sub

End Class
End Namespace
