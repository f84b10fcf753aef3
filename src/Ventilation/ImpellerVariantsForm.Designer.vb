Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImpellerVariantsForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImpellerVariantsForm))
        Me.PicLaufradBauart = New System.Windows.Forms.PictureBox()
        Me.PicAnsaugkastenvarianten = New System.Windows.Forms.PictureBox()
        Me.PicEinströmvarianten = New System.Windows.Forms.PictureBox()
        Me.PicSchaufelvarianten = New System.Windows.Forms.PictureBox()
        Me.PicStützringvarianten = New System.Windows.Forms.PictureBox()
        Me.PicTransportradvarianten = New System.Windows.Forms.PictureBox()
        Me.PicVerschleissauflage = New System.Windows.Forms.PictureBox()
        Me.PicLaufradvarianten = New System.Windows.Forms.PictureBox()
        CType(Me.PicLaufradBauart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicAnsaugkastenvarianten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEinströmvarianten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSchaufelvarianten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicStützringvarianten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTransportradvarianten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVerschleissauflage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLaufradvarianten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicLaufradBauart
        '
        Me.PicLaufradBauart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicLaufradBauart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicLaufradBauart.Image = Global.My.Resources.Resources.Laufradbauart
        Me.PicLaufradBauart.Location = New System.Drawing.Point(12, 12)
        Me.PicLaufradBauart.Name = "PicLaufradBauart"
        Me.PicLaufradBauart.Size = New System.Drawing.Size(627, 542)
        Me.PicLaufradBauart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLaufradBauart.TabIndex = 0
        Me.PicLaufradBauart.TabStop = False
        Me.PicLaufradBauart.Visible = False
        '
        'PicAnsaugkastenvarianten
        '
        Me.PicAnsaugkastenvarianten.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicAnsaugkastenvarianten.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicAnsaugkastenvarianten.Image = Global.My.Resources.Resources.Ansaugkastenvarianten
        Me.PicAnsaugkastenvarianten.Location = New System.Drawing.Point(12, 12)
        Me.PicAnsaugkastenvarianten.Name = "PicAnsaugkastenvarianten"
        Me.PicAnsaugkastenvarianten.Size = New System.Drawing.Size(627, 542)
        Me.PicAnsaugkastenvarianten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicAnsaugkastenvarianten.TabIndex = 1
        Me.PicAnsaugkastenvarianten.TabStop = False
        Me.PicAnsaugkastenvarianten.Visible = False
        '
        'PicEinströmvarianten
        '
        Me.PicEinströmvarianten.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicEinströmvarianten.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicEinströmvarianten.Image = Global.My.Resources.Resources.Einstroemvarianten
        Me.PicEinströmvarianten.Location = New System.Drawing.Point(12, 12)
        Me.PicEinströmvarianten.Name = "PicEinströmvarianten"
        Me.PicEinströmvarianten.Size = New System.Drawing.Size(627, 542)
        Me.PicEinströmvarianten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEinströmvarianten.TabIndex = 2
        Me.PicEinströmvarianten.TabStop = False
        Me.PicEinströmvarianten.Visible = False
        '
        'PicSchaufelvarianten
        '
        Me.PicSchaufelvarianten.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicSchaufelvarianten.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicSchaufelvarianten.Image = Global.My.Resources.Resources.Schaufelvarianten
        Me.PicSchaufelvarianten.Location = New System.Drawing.Point(12, 12)
        Me.PicSchaufelvarianten.Name = "PicSchaufelvarianten"
        Me.PicSchaufelvarianten.Size = New System.Drawing.Size(627, 542)
        Me.PicSchaufelvarianten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSchaufelvarianten.TabIndex = 3
        Me.PicSchaufelvarianten.TabStop = False
        Me.PicSchaufelvarianten.Visible = False
        '
        'PicStützringvarianten
        '
        Me.PicStützringvarianten.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicStützringvarianten.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicStützringvarianten.Image = Global.My.Resources.Resources.Stuetzringvarianten
        Me.PicStützringvarianten.Location = New System.Drawing.Point(12, 12)
        Me.PicStützringvarianten.Name = "PicStützringvarianten"
        Me.PicStützringvarianten.Size = New System.Drawing.Size(627, 542)
        Me.PicStützringvarianten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStützringvarianten.TabIndex = 4
        Me.PicStützringvarianten.TabStop = False
        Me.PicStützringvarianten.Visible = False
        '
        'PicTransportradvarianten
        '
        Me.PicTransportradvarianten.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicTransportradvarianten.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicTransportradvarianten.Image = Global.My.Resources.Resources.Transportradvarianten
        Me.PicTransportradvarianten.Location = New System.Drawing.Point(12, 12)
        Me.PicTransportradvarianten.Name = "PicTransportradvarianten"
        Me.PicTransportradvarianten.Size = New System.Drawing.Size(627, 542)
        Me.PicTransportradvarianten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTransportradvarianten.TabIndex = 5
        Me.PicTransportradvarianten.TabStop = False
        Me.PicTransportradvarianten.Visible = False
        '
        'PicVerschleissauflage
        '
        Me.PicVerschleissauflage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicVerschleissauflage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicVerschleissauflage.Image = Global.My.Resources.Resources.Verschleissauflage
        Me.PicVerschleissauflage.Location = New System.Drawing.Point(12, 12)
        Me.PicVerschleissauflage.Name = "PicVerschleissauflage"
        Me.PicVerschleissauflage.Size = New System.Drawing.Size(627, 542)
        Me.PicVerschleissauflage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicVerschleissauflage.TabIndex = 6
        Me.PicVerschleissauflage.TabStop = False
        Me.PicVerschleissauflage.Visible = False
        '
        'PicLaufradvarianten
        '
        Me.PicLaufradvarianten.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicLaufradvarianten.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicLaufradvarianten.Image = CType(resources.GetObject("PicLaufradvarianten.Image"), System.Drawing.Image)
        Me.PicLaufradvarianten.Location = New System.Drawing.Point(12, 12)
        Me.PicLaufradvarianten.Name = "PicLaufradvarianten"
        Me.PicLaufradvarianten.Size = New System.Drawing.Size(627, 542)
        Me.PicLaufradvarianten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLaufradvarianten.TabIndex = 7
        Me.PicLaufradvarianten.TabStop = False
        Me.PicLaufradvarianten.Visible = False
        '
        'ImpellerVariantsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 566)
        Me.ControlBox = False
        Me.Controls.Add(Me.PicLaufradvarianten)
        Me.Controls.Add(Me.PicLaufradBauart)
        Me.Controls.Add(Me.PicAnsaugkastenvarianten)
        Me.Controls.Add(Me.PicEinströmvarianten)
        Me.Controls.Add(Me.PicSchaufelvarianten)
        Me.Controls.Add(Me.PicStützringvarianten)
        Me.Controls.Add(Me.PicTransportradvarianten)
        Me.Controls.Add(Me.PicVerschleissauflage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Auswahl_Radvariatant"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PicLaufradBauart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicAnsaugkastenvarianten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEinströmvarianten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSchaufelvarianten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicStützringvarianten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTransportradvarianten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVerschleissauflage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLaufradvarianten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicLaufradBauart As System.Windows.Forms.PictureBox
    Friend WithEvents PicAnsaugkastenvarianten As System.Windows.Forms.PictureBox
    Friend WithEvents PicEinströmvarianten As System.Windows.Forms.PictureBox
    Friend WithEvents PicSchaufelvarianten As System.Windows.Forms.PictureBox
    Friend WithEvents PicStützringvarianten As System.Windows.Forms.PictureBox
    Friend WithEvents PicTransportradvarianten As System.Windows.Forms.PictureBox
    Friend WithEvents PicVerschleissauflage As System.Windows.Forms.PictureBox
    Friend WithEvents PicLaufradvarianten As System.Windows.Forms.PictureBox
End Class
End Namespace
