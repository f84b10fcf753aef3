Namespace Ventilation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBox1 to CheckBox3 are declared WithEvents, so methods can attach to their events with
    ''' Handles clauses. Assigning a different control to one of these fields moves those handlers
    ''' to the new instance, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing while no item is selected, so
    ''' code that reads the selection has to allow for that case before indexing or casting.
    ''' </summary>
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabPage shows only while it is in a TabControl's TabPages collection. Setting its Visible
    ''' property does not remove its tab, but removing the page from that collection does.
    ''' </summary>
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' StatusBar1 is a StatusStrip and ToolBar1 is a ToolStrip, not the older StatusBar and ToolBar
    ''' controls. Code that changes their contents must go through their Items collections.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' Which menu a ToolStripMenuItem appears under depends on the DropDownItems collection it was
    ''' added to. The order of the field declarations below has no effect on the menu layout.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' ImageList1 is a component rather than a control, so it sits in no Controls collection and
    ''' takes no part in the layout. Images are taken from it by index or key, so reordering its
    ''' images changes what an index refers to.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BerechnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnsichtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchaufelgeometrieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Buttons and separators on a ToolStrip appear in the order of its Items collection. A
    ''' button's index in that collection can therefore shift when a separator is inserted before
    ''' it.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' While the ComboBox style allows typing, Text can hold a value that matches no item, and
    ''' SelectedIndex is then -1. The DropDownList style restricts Text to the listed items.
    ''' </summary>
    Friend WithEvents CBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' DataGridView rows are indexed from 0. While AllowUserToAddRows is True, the last row is the
    ''' empty new-row placeholder, so a grid holding 3 data rows reports Rows.Count as 4.
    ''' </summary>
    Friend WithEvents GridLr As System.Windows.Forms.DataGridView
    Friend WithEvents PanelDaten As System.Windows.Forms.Panel
    Friend WithEvents BtnDatenHide As System.Windows.Forms.Button
    Friend WithEvents BtnDatenShow As System.Windows.Forms.Button
    ''' <summary>
    ''' CurrentCell is Nothing while the grid has no rows, so reading CurrentCell.RowIndex on an
    ''' empty grid throws NullReferenceException.
    ''' </summary>
    Friend WithEvents GridDaten As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Setting Text on this label repaints the strip that holds it. Like changes to any control,
    ''' the update has to run on the UI thread, so work done on another thread must go through the
    ''' owning strip's Invoke.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' TxtMot01 to TxtMot16 make up sixteen TextBox fields. Their Text is String.Empty rather than
    ''' Nothing when blank, so Decimal.Parse on a blank box throws FormatException, while
    ''' Decimal.TryParse returns False and leaves the target 0.
    ''' </summary>
    Friend WithEvents TxtMot01 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtMot11 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TxtMot10 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TxtMot09 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TxtMot08 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TxtMot07 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtMot06 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtMot05 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtMot04 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtMot03 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtMot02 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TxtMot16 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TxtMot15 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TxtMot14 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TxtMot13 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TxtMot12 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Label takes no keyboard focus and raises no validation events, so text written to these
    ''' labels is shown but never checked.
    ''' </summary>
    Friend WithEvents BatchFile1Label As System.Windows.Forms.Label
    Friend WithEvents BatchFile2Label As System.Windows.Forms.Label
    Friend WithEvents BatchFile3Label As System.Windows.Forms.Label
    Friend WithEvents TxtBFInfo As System.Windows.Forms.TextBox
    Friend WithEvents TxtLrd2s As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxB1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxB2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents BatchListeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtLrd1s As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons with AutoCheck in the same container exclude one another. Switching from
    ''' BtnLrd1s to BtnLrd2s raises CheckedChanged on both buttons, first on the one being cleared,
    ''' so a shared handler runs twice per switch.
    ''' </summary>
    Friend WithEvents BtnLrd1s As System.Windows.Forms.RadioButton
    Friend WithEvents BtnLrd2s As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' With ThreeState enabled, Checked is True for both the Checked and Indeterminate states. Only
    ''' CheckState tells the two apart, and only CheckStateChanged fires on a move between them.
    ''' </summary>
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxFEPA As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxATEX As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBlocklager As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ComboBox items are stored as Object, so SelectedItem needs a cast. Unless DisplayMember is
    ''' set, each item is shown by its ToString result.
    ''' </summary>
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents Label84 As System.Windows.Forms.Label

    ''' <summary>
    ''' _checkStates holds no array until one is created. Reading an element before that throws
    ''' NullReferenceException, and an index outside the array's bounds throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private _checkStates As Boolean()
    ''' <summary>
    ''' An Integer field starts at 0, which is also a valid first index, so the initial value cannot
    ''' mean "nothing selected" the way -1 does for SelectedIndex. Integer arithmetic in Visual
    ''' Basic is checked by default and throws OverflowException past 2147483647.
    ''' </summary>
    Private _currentIndex As Integer
    ''' <summary>
    ''' Decimal stores values such as 0.1 exactly, unlike Double, so comparisons against
    ''' _limitValueA carry no binary rounding error.
    ''' </summary>
    Private _limitValueA As Decimal
    ''' <summary>
    ''' _heightScale starts at 0. A Decimal division by it before it is assigned throws
    ''' DivideByZeroException, where a Double division would give Infinity.
    ''' </summary>
    Private _heightScale As Decimal
    ''' <summary>
    ''' _basePower starts at 0. Decimal arithmetic throws OverflowException once a result passes
    ''' about 7.9E+28 in magnitude instead of giving Infinity, and multiplying two values near 1E+15
    ''' already exceeds that limit.
    ''' </summary>
    Private _basePower As Decimal

End Class
End Namespace
