Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class exMListe
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The motor shown last: the one zeigeMotor was given, or the one last chosen in the table.
    ''' cc_Color_write_Last writes it into the detail boxes.
    ''' </summary>
    Friend _motor As obj_Motor

    ''' <summary>The table keeps its designed width when the list is resized (ms).</summary>
    Friend Property gridLock As Boolean

    ''' <summary>
    ''' Selection mode (the attribute boxes and the table are open for choosing a motor): the flag
    ''' _isActive under the name that the design form uses.
    ''' </summary>
    Friend Property IsSelected As Boolean
        Get
            Return _isActive
        End Get
        Set(ByVal value As Boolean)
            _isActive = value
        End Set
    End Property

    ''' <summary>
    ''' Shows a motor: its attributes in the attribute boxes (the list follows them), its data in
    ''' the detail boxes and its line chosen in the table. A fan without a motor (no article
    ''' number) shows none: the boxes and the list stay as they are.
    ''' </summary>
    Public Sub zeigeMotor(ByVal Mot As obj_Motor)
        Initialisieren()
        If String.IsNullOrEmpty(Mot.Artikelnr) Then Return
        _motor = Mot
        Motor_Such(Mot)
    End Sub

    ''' <summary>Reads the motor chosen in the table back; with no line chosen Mot stays as it is.</summary>
    Public Sub holeMotor(ByRef Mot As obj_Motor)
        If tbl_view_Motor.RowIndex > 0 AndAlso tbl_view_Motor.RowIndex <= _motorCount Then Mot = _motors(tbl_view_Motor.RowIndex)
    End Sub

    ''' <summary>
    ''' Switches between choosing (auswahl True: the boxes and the table are open) and showing the
    ''' chosen motor (locked). In project mode (the project data loaded) design, poles and
    ''' frequency stay locked as MList_lock_Projekt says.
    ''' </summary>
    Public Sub setAuswahl(ByVal auswahl As Boolean)
        Initialisieren()
        If AppState.LoadSucceeded Then
            MList_lock_Projekt(Not auswahl)
        Else
            MList_lock(Not auswahl)
        End If
    End Sub

    ' Fills the attribute lists and the motor list the first time a caller shows a motor or sets
    ' the mode; from then on each change of an attribute box refills the list.
    Private Sub Initialisieren()
        If _isInitialized Then Return
        cc_ListVal(Me)
        _isInitialized = True
        MotorListe_Fill()
    End Sub

    Private Sub OnAttributChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _isInitialized Then MotorListe_Fill()
    End Sub

    ' A click on a line of the table shows that motor in the detail boxes.
    Private Sub OnMotorGewaehlt(ByVal sender As Object, ByVal e As EventArgs)
        _motor = _motors(tbl_view_Motor.RowIndex)
        cc_Color_write_Last(Me)
    End Sub

    ''' <summary>
    ''' The motor table: a header and Zeilen lines; line z shows motor TopIndex + z of the list
    ''' (_motors, counted from 1). The list's scroll bar moves TopIndex (sItemHohe). RowIndex is
    ''' the motor whose line is chosen (0: none); a click on a line chooses it.
    ''' </summary>
    Friend Class MotorTabelle
        Inherits System.Windows.Forms.Control

        Friend Const Zeilen As Integer = 7
        Friend Const ZeilenHoehe As Integer = 20
        ' The columns, headed by the field names of the motor record, and their shares of the width.
        Private Shared ReadOnly Spalten() As String = {"Artikelnr", "Fabrikat", "Leistung", "Nenndrehzahl", "H", "Gewicht"}
        Private Shared ReadOnly Anteile() As Single = {0.18F, 0.2F, 0.14F, 0.22F, 0.08F, 0.18F}

        Private ReadOnly _liste As exMListe
        Private _top As Integer
        Private _row As Integer

        Friend Event Gewaehlt As EventHandler

        Friend Sub New(ByVal liste As exMListe)
            _liste = liste
            DoubleBuffered = True
            BackColor = System.Drawing.SystemColors.Window
        End Sub

        ''' <summary>The motor on the line above the first line, kept between 0 and the last full page.</summary>
        Friend Property TopIndex As Integer
            Get
                Return _top
            End Get
            Set(ByVal value As Integer)
                _top = Math.Max(0, Math.Min(value, Anzahl() - Zeilen))
                Invalidate()
            End Set
        End Property

        Friend Property RowIndex As Integer
            Get
                Return _row
            End Get
            Set(ByVal value As Integer)
                _row = value
                Invalidate()
            End Set
        End Property

        Private Function Anzahl() As Integer
            If _liste._motors Is Nothing Then Return 0
            Return UBound(_liste._motors)
        End Function

        Private Shared Function Wert(ByVal motor As obj_Motor, ByVal spalte As Integer) As String
            Select Case spalte
                Case 0
                    Return motor.Artikelnr
                Case 1
                    Return motor.Fabrikat
                Case 2
                    Return CStr(motor.Leistung)
                Case 3
                    Return CStr(motor.Nenndrehzahl)
                Case 4
                    Return CStr(motor.H)
                Case Else
                    Return CStr(motor.Gewicht)
            End Select
        End Function

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            Dim g As System.Drawing.Graphics = e.Graphics
            Dim n As Integer = Anzahl()
            Dim format As New System.Drawing.StringFormat(System.Drawing.StringFormatFlags.NoWrap)
            g.FillRectangle(System.Drawing.SystemBrushes.Control, 0, 0, Width, ZeilenHoehe)
            For z As Integer = 0 To Zeilen
                Dim y As Integer = z * ZeilenHoehe
                Dim i As Integer = _top + z
                Dim chosen As Boolean = z > 0 AndAlso i = _row AndAlso i <= n
                Dim brush As System.Drawing.Brush = System.Drawing.SystemBrushes.ControlText
                If chosen Then
                    g.FillRectangle(System.Drawing.SystemBrushes.Highlight, 0, y, Width, ZeilenHoehe)
                    brush = System.Drawing.SystemBrushes.HighlightText
                End If
                If Not Enabled Then brush = System.Drawing.SystemBrushes.GrayText
                Dim x As Single = 0
                For s As Integer = 0 To Spalten.Length - 1
                    Dim w As Single = Anteile(s) * Width
                    Dim text As String = ""
                    If z = 0 Then
                        text = Spalten(s)
                    ElseIf i <= n Then
                        text = Wert(_liste._motors(i), s)
                    End If
                    g.DrawString(text, Font, brush, New System.Drawing.RectangleF(x + 2, y + 3, w - 4, ZeilenHoehe - 4), format)
                    x += w
                Next
                g.DrawLine(System.Drawing.SystemPens.ControlDark, 0, y + ZeilenHoehe - 1, Width, y + ZeilenHoehe - 1)
            Next
            g.DrawRectangle(System.Drawing.SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            format.Dispose()
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
            Dim z As Integer = e.Y \ ZeilenHoehe
            If z >= 1 AndAlso _top + z <= Anzahl() Then
                RowIndex = _top + z
                RaiseEvent Gewaehlt(Me, EventArgs.Empty)
            End If
            MyBase.OnMouseClick(e)
        End Sub

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            Invalidate()
            MyBase.OnEnabledChanged(e)
        End Sub
    End Class

End Class
End Namespace
