' Builds, when the form is first shown, a block of captioned labels laid out around StatusLabel,
' and passes the form to Menu_Enter on load and Menu_Leave on close. Every size and position is a
' number from PayloadReader multiplied by AppState.ReferenceHeight, so the whole layout scales by
' that one factor. Each label's index x chooses its placement group, its font and its caption from
' AppState.Settings.capt. A scan for a control with a given name keeps the labels from being built
' twice on the same form.
Namespace Ventilation
Partial Friend Class GridForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Private_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hands this form instance to Menu_Enter before any labels exist, since Show_Items only
        ' runs later, on Shown.
        Menu_Enter(Me)
    End Sub

    Private Sub Private_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Pairs with the Menu_Enter call in Private_Load, receiving the same form instance.
        Call Menu_Leave(Me)
    End Sub

    Private Sub Private_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs on Shown, not Load, so the labels are created only when the form is being
        ' displayed.
        Show_Items()
    End Sub

    Private Sub Show_Items()
        ' SP is a vertical step and SP_ a horizontal step, both in pixels after scaling. A label's
        ' index times the step spaces it along its row or column.
        Dim x, SP_, SP As Integer
        Dim L As Label
        Dim Found As Boolean

        ' If a control with this resource name is already present, Found stays True and the whole
        ' layout is skipped, so repeated calls add no duplicate labels.
        For Each C As Control In Me.Controls
            If C.Name = TextResources.GetResource(27679) Then
                Found = True
                Exit For
            End If
        Next

        If Not Found Then

            'Left most

            With StatusLabel
                ' CInt rounds to the nearest integer with ties going to the even value, so a
                ' product of 2.5 becomes 2 and 3.5 becomes 4.
                .Width = CInt(PayloadReader.ReadSingle(61216) * AppState.ReferenceHeight)
                .Height = CInt(PayloadReader.ReadSingle(61220) * AppState.ReferenceHeight)
                .Location = New System.Drawing.Point(CInt(PayloadReader.ReadSingle(61224) * AppState.ReferenceHeight), CInt(PayloadReader.ReadSingle(61228) * AppState.ReferenceHeight))
                .Font = Menu_Font
                .BorderStyle = BorderStyle.None
                ' StatusLabel is the anchor: every new label takes its X and Y from StatusLabel's
                ' location, so moving it moves the whole block.
                .Text = ""
            End With

            'Row

            For x = 1 To PayloadReader.ReadInt32(61592)
                ' The loop count comes from PayloadReader; if it is zero or negative, no labels
                ' are created. Each label is added to Controls before it is styled.
                L = New Label
                Me.Controls.Add(L)
                With L
                    If x = 1 Or x = 2 Or x = 3 Then
                        SP = CInt(PayloadReader.ReadSingle(61252) * AppState.ReferenceHeight)
                        ' Labels 1 to 3 share StatusLabel's X and stack downward, each one SP
                        ' below the previous one, after a fixed top offset.
                        .Location = New System.Drawing.Point(StatusLabel.Location.X, CInt(StatusLabel.Location.Y + PayloadReader.ReadSingle(61256) * AppState.ReferenceHeight + SP * (x - PayloadReader.ReadInt32(61260))))
                        .Width = CInt(PayloadReader.ReadSingle(61264) * AppState.ReferenceHeight)
                        .Height = CInt(PayloadReader.ReadSingle(61268) * AppState.ReferenceHeight)
                        .Font = Menu_Font
                        .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                        .BorderStyle = BorderStyle.None
                    ElseIf x = 4 Or x = 5 Or x = 6 Or x = 7 Or x = 8 Or x = 9 Then
                        SP_ = CInt(PayloadReader.ReadSingle(61304) * AppState.ReferenceHeight)
                        ' The `/` operator gives a Double here, so the column factor can be
                        ' fractional. The sum is rounded only once, by the outer CInt.
                        .Location = New System.Drawing.Point(CInt(StatusLabel.Location.X + PayloadReader.ReadSingle(61308) * AppState.ReferenceHeight + SP_ * (x / PayloadReader.ReadDouble(61312) - PayloadReader.ReadDouble(61320))), CInt(StatusLabel.Location.Y + PayloadReader.ReadSingle(61328) * AppState.ReferenceHeight))
                        .Width = CInt(PayloadReader.ReadSingle(61332) * AppState.ReferenceHeight)
                        .Height = CInt(PayloadReader.ReadSingle(61336) * AppState.ReferenceHeight)
                        .Font = Menu_Font
                        .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                        .BorderStyle = BorderStyle.None
                    ElseIf x = PayloadReader.ReadInt32(61348) Then
                        .Location = New System.Drawing.Point(CInt(StatusLabel.Location.X + PayloadReader.ReadSingle(61352) * AppState.ReferenceHeight), StatusLabel.Location.Y)
                        .Width = CInt(PayloadReader.ReadSingle(61356) * AppState.ReferenceHeight)
                        .Height = CInt(PayloadReader.ReadSingle(61360) * AppState.ReferenceHeight)
                        .Font = Menu_Font
                        .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                        .BorderStyle = BorderStyle.None
                    Else
                        SP_ = CInt(PayloadReader.ReadSingle(61372) * AppState.ReferenceHeight)
                        SP = CInt(PayloadReader.ReadSingle(61376) * AppState.ReferenceHeight)
                        .Width = CInt(PayloadReader.ReadSingle(61380) * AppState.ReferenceHeight)
                        .Height = CInt(PayloadReader.ReadSingle(61384) * AppState.ReferenceHeight)
                        ' The remaining labels use Key_Font instead of Menu_Font, unlike every
                        ' earlier group.
                        .Font = Key_Font
                        .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                        .BorderStyle = BorderStyle.None
                        ' The thresholds are tested in order, and the first one x falls below
                        ' picks the column. Each column has its own X multiple of SP_ and
                        ' subtracts its own base from x, so row numbering restarts in each column.
                        If x < PayloadReader.ReadInt32(61396) Then
                            .Location = New System.Drawing.Point(CInt(StatusLabel.Location.X + PayloadReader.ReadSingle(61400) * AppState.ReferenceHeight + SP_ * PayloadReader.ReadInt32(61404)), CInt(StatusLabel.Location.Y + PayloadReader.ReadSingle(61408) * AppState.ReferenceHeight + SP * (x - PayloadReader.ReadInt32(61412))))
                        ElseIf x < PayloadReader.ReadInt32(61416) Then
                            .Location = New System.Drawing.Point(CInt(StatusLabel.Location.X + PayloadReader.ReadSingle(61420) * AppState.ReferenceHeight + SP_ * PayloadReader.ReadInt32(61424)), CInt(StatusLabel.Location.Y + PayloadReader.ReadSingle(61428) * AppState.ReferenceHeight + SP * (x - PayloadReader.ReadInt32(61432))))
                        ElseIf x < PayloadReader.ReadInt32(61436) Then
                            .Location = New System.Drawing.Point(CInt(StatusLabel.Location.X + PayloadReader.ReadSingle(61440) * AppState.ReferenceHeight + SP_ * PayloadReader.ReadInt32(61444)), CInt(StatusLabel.Location.Y + PayloadReader.ReadSingle(61448) * AppState.ReferenceHeight + SP * (x - PayloadReader.ReadInt32(61452))))
                        ElseIf x < PayloadReader.ReadInt32(61456) Then
                            .Location = New System.Drawing.Point(CInt(StatusLabel.Location.X + PayloadReader.ReadSingle(61460) * AppState.ReferenceHeight + SP_ * PayloadReader.ReadInt32(61464)), CInt(StatusLabel.Location.Y + PayloadReader.ReadSingle(61468) * AppState.ReferenceHeight + SP * (x - PayloadReader.ReadInt32(61472))))
                        ElseIf x < PayloadReader.ReadInt32(61476) Then
                            .Location = New System.Drawing.Point(CInt(StatusLabel.Location.X + PayloadReader.ReadSingle(61480) * AppState.ReferenceHeight + SP_ * PayloadReader.ReadInt32(61484)), CInt(StatusLabel.Location.Y + PayloadReader.ReadSingle(61488) * AppState.ReferenceHeight + SP * (x - PayloadReader.ReadInt32(61492))))
                        Else
                            .Location = New System.Drawing.Point(CInt(StatusLabel.Location.X + PayloadReader.ReadSingle(61496) * AppState.ReferenceHeight + SP_ * PayloadReader.ReadInt32(61500)), CInt(StatusLabel.Location.Y + PayloadReader.ReadSingle(61504) * AppState.ReferenceHeight + SP * (x - PayloadReader.ReadInt32(61508))))
                        End If
                    End If

                    ' The branch order matters: x = 1 is taken first even if it also meets a later
                    ' test, and an index that matches both lists gets the single-caption text of
                    ' the second branch.
                    If x = 1 Then
                        .Text = AppState.Settings.capt(PayloadReader.ReadInt32(61516))
                    ElseIf x <= PayloadReader.ReadInt32(61520) Or x = PayloadReader.ReadInt32(61528) Or x = PayloadReader.ReadInt32(61532) Or x = PayloadReader.ReadInt32(61536) Or x = PayloadReader.ReadInt32(61540) Or x = PayloadReader.ReadInt32(61544) Then
                        .Text = AppState.Settings.capt(x + PayloadReader.ReadInt32(61548))
                    ElseIf x = PayloadReader.ReadInt32(61552) Or x = PayloadReader.ReadInt32(61556) Or x = PayloadReader.ReadInt32(61560) Or x = PayloadReader.ReadInt32(61564) Or x = PayloadReader.ReadInt32(61568) Or x = PayloadReader.ReadInt32(61572) Then
                        ' Each label in this list shows the same two fixed captions, each preceded
                        ' by the same resource text, whatever its x.
                        .Text = TextResources.GetResource(11756) & AppState.Settings.capt(PayloadReader.ReadInt32(61576)) & TextResources.GetResource(11756) & AppState.Settings.capt(PayloadReader.ReadInt32(61580))
                    Else
                        .Text = TextResources.GetResource(11756) & AppState.Settings.capt(x + PayloadReader.ReadInt32(61584))
                    End If
                    ' Str puts a leading space before positive numbers and Trim removes it, so x =
                    ' 12 gives the resource prefix followed by "12".
                    .Name = TextResources.GetResource(27690) & Trim(Str(x))
                End With
            Next x
        End If
    End Sub
End Class
End Namespace
