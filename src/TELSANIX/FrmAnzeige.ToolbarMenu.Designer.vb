Namespace TELSANIX
Partial Class FrmAnzeige
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBEingabe As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBDrucken As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBSep11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBCAD As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnRDE As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSBProjekt As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBLblProjekt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSBCalc As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBlbl1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSBSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBSep4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBlbl2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSBSep5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBSep6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBlbl3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSBSep7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB30 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB31 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBSep8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBlbl4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSBSep9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBTab As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBSep10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSBHilfe As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents M_Dat As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents M_Lang As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents M_End As System.Windows.Forms.MenuItem
    Friend WithEvents M_Frage As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents M_Info As System.Windows.Forms.MenuItem
    Friend WithEvents TSBLblPrj As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSBPrjDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBlbl5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSBSep12 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
