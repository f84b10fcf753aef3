' Handles a mouse press on one zone picture box of the form. The zone index comes from the box's
' Tag and selects values through Z_Prop on an item of MainForm2's CadListItems. A matching button
' and computed score toggle the zone's state, redraw its image and send the item to
' AppState.OutputService. The handler may then move values between property slots, and it finishes
' by recording the selected zone and refreshing the layout.
Namespace Ventilation
Partial Class MainForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the three-way branch in PictureBoxMouseDown and then compared against a PayloadReader
    ''' value; it keeps its value after the handler returns.
    ''' </summary>
    Private _currentScore As Integer

    Private Sub PictureBoxMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim pic As PictureBox
        Dim zoneIndex As Integer
        ' The sender must be a PictureBox whose Tag converts to Integer, or CInt throws; that Tag
        ' value is the zone argument to every Z_Prop access below.
        pic = sender
        zoneIndex = CInt(pic.Tag)
        ' Layout runs before any check, so it happens even when the zone is ignored.
        OnPictureLayout(sender, e)
        Dim temp As String
        With My.Forms.MainForm2.CadListItems(PayloadReader.ReadInt32(63408))
            '1ere zone a effacer
            If .Z_Prop(PayloadReader.ReadInt32(63412), zoneIndex) <> TextResources.GetResource(561) Then
                ' Picks the score in three cases: the zone equals either of two indices; otherwise
                ' the zone at zoneIndex plus an offset has the resource 561 value; otherwise a
                ' third value.
                If zoneIndex = PayloadReader.ReadInt32(63424) Or zoneIndex = PayloadReader.ReadInt32(63428) Then
                    _currentScore = PayloadReader.ReadInt32(63432)
                ElseIf .Z_Prop(PayloadReader.ReadInt32(63436), zoneIndex + PayloadReader.ReadInt32(63440)) = TextResources.GetResource(561) Then
                    _currentScore = PayloadReader.ReadInt32(63452)
                Else
                    _currentScore = PayloadReader.ReadInt32(63456)
                End If
                ' The button is compared as the integer value of the MouseButtons enumeration, and
                ' the score and button must both match.
                If _currentScore = PayloadReader.ReadInt32(63460) And CInt(e.Button) = PayloadReader.ReadInt32(63464) Then
                    Dim ac As New AutoCursor(Me, True)
                    ' Val turns the stored text into a number used as the Images index;
                    ' non-numeric text yields 0.
                    Dim paquet As Image = Images(CInt(Val(.Z_Prop(PayloadReader.ReadInt32(63472), zoneIndex))))
                    ' Drawing into a new bitmap of equal size means RotateFlip alters only this
                    ' copy, not the shared Images entry.
                    Dim bmp As New Bitmap(paquet.Width, paquet.Height)
                    Dim g As Graphics = Graphics.FromImage(bmp)
                    g.DrawImage(paquet, PayloadReader.ReadInt32(63476), PayloadReader.ReadInt32(63480), bmp.Width, bmp.Height)
                    g.Dispose()
                    ' Repeated clicks alternate the state. A zone holding resource 561 becomes 607
                    ' and shows the rotated copy; any other value is set back to 561 and shows the
                    ' copy unrotated.
                    If .Z_Prop(PayloadReader.ReadInt32(63484), zoneIndex) = TextResources.GetResource(561) Then
                        .Z_Prop(PayloadReader.ReadInt32(63496), zoneIndex) = TextResources.GetResource(607)
                        bmp.RotateFlip(PayloadReader.ReadInt32(63500))
                        pic.Image = bmp
                    Else
                        .Z_Prop(PayloadReader.ReadInt32(63504), zoneIndex) = TextResources.GetResource(561)
                        pic.Image = bmp
                    End If
                    pic.BackColor = SystemColors.Highlight
                    ' This runs before the slot moves below, so those later changes are not part
                    ' of this update.
                    AppState.OutputService.UpdateZone(My.Forms.MainForm2.CadListItems(PayloadReader.ReadInt32(63508)), zoneIndex, AppState.ControlDataSet)
                    '2e zone a effacer ?
                    If zoneIndex < PayloadReader.ReadInt32(63512) And .Z_Prop(PayloadReader.ReadInt32(63516), zoneIndex) <> .Z_Prop(PayloadReader.ReadInt32(63520), zoneIndex) Or zoneIndex >= PayloadReader.ReadInt32(63532) And .Z_Prop(PayloadReader.ReadInt32(63540), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63544), zoneIndex) Then
                        ' The enclosing condition reads as (A And B) Or (C And D) because And
                        ' binds tighter than Or, and neither operator short-circuits. Four cases
                        ' follow, depending on whether two numeric slot values equal their
                        ' reference values: both equal, neither equal, only the second equal, or
                        ' only the first equal.
                        If Val(.Z_Prop(PayloadReader.ReadInt32(63556), zoneIndex)) = PayloadReader.ReadDouble(63560) And Val(.Z_Prop(PayloadReader.ReadInt32(63568), zoneIndex)) = PayloadReader.ReadDouble(63572) Then
                            '2 zones
                            temp = .Z_Prop(PayloadReader.ReadInt32(63580), zoneIndex)
                            ' Swapped through temp so neither value is lost.
                            .Z_Prop(PayloadReader.ReadInt32(63584), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63588), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63592), zoneIndex) = temp
                            temp = .Z_Prop(PayloadReader.ReadInt32(63596), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63600), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63604), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63608), zoneIndex) = temp
                        ElseIf Val(.Z_Prop(PayloadReader.ReadInt32(63612), zoneIndex)) <> PayloadReader.ReadDouble(63616) And Val(.Z_Prop(PayloadReader.ReadInt32(63628), zoneIndex)) <> PayloadReader.ReadDouble(63632) Then
                            '2 zones
                            temp = .Z_Prop(PayloadReader.ReadInt32(63644), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63648), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63652), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63656), zoneIndex) = temp
                        ElseIf Val(.Z_Prop(PayloadReader.ReadInt32(63660), zoneIndex)) <> PayloadReader.ReadDouble(63664) And Val(.Z_Prop(PayloadReader.ReadInt32(63676), zoneIndex)) = PayloadReader.ReadDouble(63680) Then
                            ' Each value is copied and then its source slot is blanked, so the
                            ' value moves rather than being duplicated.
                            .Z_Prop(PayloadReader.ReadInt32(63688), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63692), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63696), zoneIndex) = ""
                            .Z_Prop(PayloadReader.ReadInt32(63700), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63704), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63708), zoneIndex) = ""
                            .Z_Prop(PayloadReader.ReadInt32(63712), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63716), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63720), zoneIndex) = ""
                        ElseIf Val(.Z_Prop(PayloadReader.ReadInt32(63724), zoneIndex)) = PayloadReader.ReadDouble(63728) And Val(.Z_Prop(PayloadReader.ReadInt32(63736), zoneIndex)) <> PayloadReader.ReadDouble(63740) Then
                            .Z_Prop(PayloadReader.ReadInt32(63752), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63756), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63760), zoneIndex) = ""
                            .Z_Prop(PayloadReader.ReadInt32(63764), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63768), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63772), zoneIndex) = ""
                            .Z_Prop(PayloadReader.ReadInt32(63776), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63780), zoneIndex)
                            .Z_Prop(PayloadReader.ReadInt32(63784), zoneIndex) = ""
                        End If
                        ' This last swap runs whenever the enclosing condition holds, even if none
                        ' of the four cases matched.
                        temp = .Z_Prop(PayloadReader.ReadInt32(63788), zoneIndex)
                        .Z_Prop(PayloadReader.ReadInt32(63792), zoneIndex) = .Z_Prop(PayloadReader.ReadInt32(63796), zoneIndex)
                        .Z_Prop(PayloadReader.ReadInt32(63800), zoneIndex) = temp
                    End If
                    ' Checked only after a toggle, once all slot moves are done.
                    CheckAccessoryErrors()
                End If
                ' Runs whenever the first check passes, even when the score or button did not
                ' match.
                .Zub_Selected = zoneIndex
                RefreshPageLayout()
            End If
        End With
    End Sub
End Class
End Namespace
