' Builds and shows accessory pictures for the first item in MainForm2.CadListItems. LoadImages
' copies flagged rows of one control-data table into that item's Zub_List and builds a matching
' Images array from a second table. A click on a slot picture opens ImageSelectForm, whose choice
' comes back through SelectedIndex and is written into the item's Z_Prop and shown as an Images
' entry. Layout events frame slots that differ from the value given by resource 561, so LoadImages
' must run before any picture is clicked.
Namespace Ventilation
    Partial Class MainForm5
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Reset to -1 before ImageSelectForm opens, then read as an index into Images; -1
        ''' afterwards means nothing was chosen.
        ''' </summary>
        Friend SelectedIndex As Integer
        ''' <summary>
        ''' Index i holds the picture for column i of Zub_List.
        ''' </summary>
        Friend Images As System.Drawing.Image()

        Public Sub LoadImages()
            Dim dr As DataRow
            Dim dt As DataTable
            Dim ref As String
            Dim i As Integer
            Dim j As Integer

            ' Every read and write below goes to the first item of MainForm2.CadListItems.
            With My.Forms.MainForm2.CadListItems(0)
                .N_Zub = 0

                dt = AppState.ControlDataSet.Tables(TextResources.GetResource(28371))
                .N_Zub = dt.Rows.Count

                ' Preserve resizes only the last dimension, so earlier column contents are kept;
                ' with 3 rows the bound becomes (7, 6).
                ReDim Preserve .Zub_List(7, .N_Zub + 3)

                ref = TextResources.GetResource(28391)

                ' Row i fills column 1 + i, so columns 1..N_Zub map to table rows, and only rows
                ' whose flag column reads 1 through Val are written.
                For i = 0 To .N_Zub - 1

                    dr = dt.Rows(i)

                    If Val(dr.Item(ref).ToString) = 1 Then
                        Call Zone.Invoke(.Zub_List, 1, 1 + i, Trim(dr.Item(TextResources.GetResource(28396)).ToString))
                        Call Zone.Invoke(.Zub_List, 2, 1 + i, Trim(dr.Item(TextResources.GetResource(28401)).ToString))
                        Call Zone.Invoke(.Zub_List, 3, 1 + i, Trim(dr.Item(TextResources.GetResource(28416)).ToString))
                        Call Zone.Invoke(.Zub_List, 4, 1 + i, Trim(dr.Item(TextResources.GetResource(28429)).ToString))
                        Call Zone.Invoke(.Zub_List, 5, 1 + i, Trim(dr.Item(TextResources.GetResource(15329)).ToString))
                        Call Zone.Invoke(.Zub_List, 6, 1 + i, Trim(dr.Item(TextResources.GetResource(28444)).ToString))
                        Call Zone.Invoke(.Zub_List, 7, 1 + i, Trim(dr.Item(TextResources.GetResource(28453)).ToString))
                    End If
                Next

                ' Upper bound N_Zub + 2 matches the column bound of Zub_List minus one; the loop
                ' below fills indexes 0 to N_Zub.
                ReDim Images(.N_Zub + 2)

                dt = AppState.ControlDataSet.Tables(TextResources.GetResource(28472))

                Dim posledni As Integer = dt.Rows.Count - 1
                For i = 0 To .N_Zub
                    ' Each slot starts as a copy of the form background, kept when no stored image
                    ' matches.
                    Images(i) = New Bitmap(Me.BackgroundImage)
                    For j = 0 To posledni
                        dr = dt.Rows(j)
                        ' Match is case-insensitive on the column-1 entry plus a fixed suffix; the
                        ' first matching row wins.
                        If UCase(.Zub_List(1, i) & TextResources.GetResource(28485)) = UCase(dr.Item(TextResources.GetResource(21751)).ToString) Then
                            Dim obsah As Byte() = CType(dr.Item(TextResources.GetResource(28494)), Byte())
                            Dim stream As New System.IO.MemoryStream(obsah)
                            ' The placeholder bitmap is released before the decoded one replaces
                            ' it.
                            Images(i).Dispose()
                            Images(i) = New System.Drawing.Bitmap(stream)
                            Exit For
                        End If
                    Next j
                Next
            End With

        End Sub

        Private Sub OnPictureClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim pb As PictureBox = CType(sender, PictureBox)

            ' The Tag holds the slot number used as the Z_Prop column.
            Dim no As Integer = CInt(pb.Tag)
            Dim i As Integer
            Dim ctrl As Control

            With My.Forms.MainForm2.CadListItems(0)
                If .Z_Prop(1, no) = TextResources.GetResource(561) Then
                    ' Slots 4 to 7 form one group with sseitig 4, slots 0 to 3 the other with 0.
                    If no > 3 Then
                        .sseitig = 4
                        ' The first matching slot of the group becomes i, so clicking slot 6 while
                        ' slot 5 also matches edits slot 5.
                        For i = 4 To 7
                            If .Z_Prop(1, i) = TextResources.GetResource(561) Then
                                Exit For
                            End If
                        Next
                    Else
                        .sseitig = 0
                        For i = 0 To 3
                            If .Z_Prop(1, i) = TextResources.GetResource(561) Then
                                Exit For
                            End If
                        Next
                    End If
                    SelectedIndex = -1

                    ' The dialog result is ignored; only SelectedIndex decides whether anything
                    ' changes.
                    Dim vysledek As DialogResult = My.Forms.ImageSelectForm.ShowDialog()
                    If SelectedIndex > -1 Then
                        Call Zone.Invoke(.Z_Prop, 13, i, TextResources.GetResource(607))
                        ' Str puts a leading space before a non-negative number, which Trim
                        ' removes, so 3 is stored as "3".
                        Call Zone.Invoke(.Z_Prop, 14, i, Trim(Str(SelectedIndex)))
                        Call AppState.OutputService.UpdateZone(My.Forms.MainForm2.CadListItems(0), i, AppState.ControlDataSet)

                        Call CheckAccessoryErrors()
                        For Each ctrl In Me.Controls
                            If Strings.Left(ctrl.Name, 2) = TextResources.GetResource(28335) Then
                                Dim obrazek As New PictureBox
                                obrazek = CType(ctrl, PictureBox)
                                ' Only the picture tagged with the edited slot i is updated, not
                                ' necessarily the one clicked.
                                If obrazek.Tag = i Then
                                    obrazek.Image = Images(SelectedIndex)
                                    obrazek.Cursor = Cursors.Default
                                End If
                            End If
                        Next
                    End If
                End If
            End With

        End Sub

        Private Sub OnPictureLayout(ByVal sender As Object, ByVal e As System.EventArgs)
            Call ResetPictureBorders()
            Dim pb As PictureBox = CType(sender, PictureBox)

            ' The BorderStyle check keeps a box from shrinking again on later layouts once it has
            ' its border.
            If My.Forms.MainForm2.CadListItems(0).Z_Prop(1, CInt(pb.Tag)) <> TextResources.GetResource(561) And pb.BorderStyle = BorderStyle.None Then
                ' Moving 4 pixels in and shrinking 8 keeps the box centred where it was.
                pb.Top = pb.Top + 4
                pb.Left = pb.Left + 4
                pb.Width = pb.Width - 8
                pb.Height = pb.Height - 8
                pb.BorderStyle = BorderStyle.FixedSingle
                pb.BringToFront()
            End If

        End Sub

    End Class
End Namespace
