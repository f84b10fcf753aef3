Namespace TELSANIX
Partial Public Class exMListe
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents tbl_view_Motor As MotorTabelle

    ''' <summary>
    ''' Builds the motor list: the attribute boxes M_CBox01-09 with their labels and the check box
    ''' M_ChBox01 at the top, the motor table tbl_view_Motor with its scroll bar MScroll, and the
    ''' detail boxes of the motor shown (M_TBox00-07) below. Labels show the control names.
    ''' Tag scheme: a detail box carries 1 (MotorListe_Fill clears it); an attribute box carries
    ''' its kind plus its attribute number n / 100: kind 2 for the boxes that filter the list
    ''' (M_CBox01-08, attributes 1-8), kind 0 for the connection box M_CBox09 (attribute 9), which
    ''' shows the motor's value but doesn't filter. CInt(Tag) gives the kind, Typ2Name(Tag) the
    ''' attribute's column of the motor table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        M_CBox01 = New System.Windows.Forms.ComboBox()
        M_CBox02 = New System.Windows.Forms.ComboBox()
        M_CBox03 = New System.Windows.Forms.ComboBox()
        M_CBox04 = New System.Windows.Forms.ComboBox()
        M_CBox05 = New System.Windows.Forms.ComboBox()
        M_CBox06 = New System.Windows.Forms.ComboBox()
        M_CBox07 = New System.Windows.Forms.ComboBox()
        M_CBox08 = New System.Windows.Forms.ComboBox()
        M_CBox09 = New System.Windows.Forms.ComboBox()
        M_ChBox01 = New System.Windows.Forms.CheckBox()
        Label20 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label24 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Label26 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label21 = New System.Windows.Forms.Label()
        tbl_view_Motor = New MotorTabelle(Me)
        MScroll = New System.Windows.Forms.VScrollBar()
        M_TBox00 = New System.Windows.Forms.TextBox()
        M_TBox01 = New System.Windows.Forms.TextBox()
        M_TBox02 = New System.Windows.Forms.TextBox()
        M_TBox03 = New System.Windows.Forms.TextBox()
        M_TBox04 = New System.Windows.Forms.TextBox()
        M_TBox05 = New System.Windows.Forms.TextBox()
        M_TBox06 = New System.Windows.Forms.TextBox()
        M_TBox07 = New System.Windows.Forms.TextBox()
        Label3 = New System.Windows.Forms.Label()
        Label27 = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        Label29 = New System.Windows.Forms.Label()
        Label30 = New System.Windows.Forms.Label()
        Label31 = New System.Windows.Forms.Label()
        Label32 = New System.Windows.Forms.Label()
        Label33 = New System.Windows.Forms.Label()
        SuspendLayout()
        '
        'Attribute boxes: execution, make, mounting, poles, frequency, insulation class,
        'protection, efficiency class (filters), connection (shown only); the check box
        '
        Place(Label20, "Label20", 4, 4, 100, 21, Nothing)
        Place(M_CBox01, "M_CBox01", 106, 4, 104, 21, 2.01)
        Place(Label22, "Label22", 216, 4, 100, 21, Nothing)
        Place(M_CBox02, "M_CBox02", 318, 4, 104, 21, 2.02)
        Place(Label23, "Label23", 4, 29, 100, 21, Nothing)
        Place(M_CBox03, "M_CBox03", 106, 29, 104, 21, 2.03)
        Place(Label24, "Label24", 216, 29, 100, 21, Nothing)
        Place(M_CBox04, "M_CBox04", 318, 29, 104, 21, 2.04)
        Place(Label25, "Label25", 4, 54, 100, 21, Nothing)
        Place(M_CBox05, "M_CBox05", 106, 54, 104, 21, 2.05)
        Place(Label26, "Label26", 216, 54, 100, 21, Nothing)
        Place(M_CBox06, "M_CBox06", 318, 54, 104, 21, 2.06)
        Place(Label1, "Label1", 4, 79, 100, 21, Nothing)
        Place(M_CBox07, "M_CBox07", 106, 79, 104, 21, 2.07)
        Place(Label2, "Label2", 216, 79, 100, 21, Nothing)
        Place(M_CBox08, "M_CBox08", 318, 79, 104, 21, 2.08)
        Place(Label4, "Label4", 4, 104, 100, 21, Nothing)
        Place(M_CBox09, "M_CBox09", 106, 104, 104, 21, 0.09)
        Place(Label21, "Label21", 216, 104, 100, 21, Nothing)
        Place(M_ChBox01, "M_ChBox01", 318, 104, 104, 21, Nothing)
        '
        'The motor table (a header and seven lines) and its scroll bar, hidden until the list
        'holds more lines than the table shows
        '
        Place(tbl_view_Motor, "tbl_view_Motor", 4, 132, 400, MotorTabelle.ZeilenHoehe * (MotorTabelle.Zeilen + 1), Nothing)
        Place(MScroll, "MScroll", 404, 132 + MotorTabelle.ZeilenHoehe, 17, MotorTabelle.ZeilenHoehe * MotorTabelle.Zeilen, Nothing)
        MScroll.LargeChange = MotorTabelle.Zeilen
        MScroll.SmallChange = 1
        MScroll.Visible = False
        '
        'Detail boxes of the motor shown: standard, article number, power, speed, frame size,
        'weight, shaft diameter, permissible radial force
        '
        Place(Label3, "Label3", 4, 298, 100, 21, Nothing)
        Place(M_TBox00, "M_TBox00", 106, 298, 104, 21, 1)
        Place(Label27, "Label27", 216, 298, 100, 21, Nothing)
        Place(M_TBox01, "M_TBox01", 318, 298, 104, 21, 1)
        Place(Label28, "Label28", 4, 323, 100, 21, Nothing)
        Place(M_TBox02, "M_TBox02", 106, 323, 104, 21, 1)
        Place(Label29, "Label29", 216, 323, 100, 21, Nothing)
        Place(M_TBox03, "M_TBox03", 318, 323, 104, 21, 1)
        Place(Label30, "Label30", 4, 348, 100, 21, Nothing)
        Place(M_TBox04, "M_TBox04", 106, 348, 104, 21, 1)
        Place(Label31, "Label31", 216, 348, 100, 21, Nothing)
        Place(M_TBox05, "M_TBox05", 318, 348, 104, 21, 1)
        Place(Label32, "Label32", 4, 373, 100, 21, Nothing)
        Place(M_TBox06, "M_TBox06", 106, 373, 104, 21, 1)
        Place(Label33, "Label33", 216, 373, 100, 21, Nothing)
        Place(M_TBox07, "M_TBox07", 318, 373, 104, 21, 1)
        For Each box As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {M_TBox01, M_TBox02, M_TBox03, M_TBox04, M_TBox05, M_TBox06, M_TBox07}
            box.ReadOnly = True
        Next
        '
        'exMListe
        '
        Name = "exMListe"
        Size = New System.Drawing.Size(425, 400)
        For Each box As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {M_CBox01, M_CBox02, M_CBox03, M_CBox04, M_CBox05, M_CBox06, M_CBox07, M_CBox08}
            AddHandler box.TextChanged, AddressOf OnAttributChanged
        Next
        AddHandler tbl_view_Motor.Gewaehlt, AddressOf OnMotorGewaehlt
        AddHandler MScroll.Scroll, AddressOf HandleScroll
        AddHandler Resize, AddressOf HandleLayoutChanged
        ResumeLayout(False)
    End Sub

    ' Puts a control on the list with name, bounds and Tag; a label or check box shows its name.
    Private Sub Place(ByVal control As System.Windows.Forms.Control, ByVal name As String, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal tag As Object)
        control.Name = name
        If TypeOf control Is System.Windows.Forms.Label OrElse TypeOf control Is System.Windows.Forms.CheckBox Then control.Text = name
        control.Bounds = New System.Drawing.Rectangle(x, y, width, height)
        control.Tag = tag
        Controls.Add(control)
    End Sub

End Class
End Namespace
