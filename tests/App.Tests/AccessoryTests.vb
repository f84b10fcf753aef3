Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The accessory layout editor (MainForm5) for the chosen fan: its slots, the picker, turning,
''' properties, removal and the size checks, through the editor's own handlers.
''' </summary>
Public Class AccessoryTests

    ' The editor opened for a chosen fan (RF1-250: inlet DN 200, outlet 160 x 125) on a new CAD
    ' list, as the order form's load makes it (one entry with its property table).
    Private Shared Function OpenEditor() As MainForm5
        ChooseFan()
        Dim cad As MainForm2 = My.Forms.MainForm2
        ReDim cad.CadListItems(0)
        cad.CadListItems(0).Z_Prop = New String(14, 7) {}
        Dim editor As MainForm5 = My.Forms.MainForm5
        RunAnswered(AddressOf editor.Show)
        Return editor
    End Function

    Private Shared Function List() As RVent2.Obj_CADListe
        Return My.Forms.MainForm2.CadListItems(0)
    End Function

    Private Shared Function Box(ByVal editor As MainForm5, ByVal name As String) As PictureBox
        Return DirectCast(editor.Controls(name), PictureBox)
    End Function

    ' A click on a slot, with the picker answered by choosing the accessory named.
    Friend Shared Sub Place(ByVal editor As MainForm5, ByVal slot As Integer, ByVal accessory As String)
        Dim answer As EventHandler =
            Sub(sender, e)
                For Each open As Form In Application.OpenForms
                    Dim picker As ImageSelectForm = TryCast(open, ImageSelectForm)
                    If picker Is Nothing OrElse Not picker.Visible Then Continue For
                    For Each item As ListViewItem In picker.AccessoryView.Items
                        item.Selected = (item.Text = accessory)
                    Next
                    picker.OkButton.PerformClick()
                    Exit For
                Next
            End Sub
        AddHandler Application.Idle, answer
        Try
            Raise(Box(editor, "P0" & slot), "OnClick", EventArgs.Empty)
        Finally
            RemoveHandler Application.Idle, answer
        End Try
    End Sub

    Private Shared Sub Press(ByVal editor As MainForm5, ByVal slot As Integer, ByVal button As MouseButtons)
        Raise(Box(editor, "P0" & slot), "OnMouseDown", New MouseEventArgs(button, 1, 5, 5, 0))
    End Sub

    <Fact>
    Public Sub LoadLaysOutEightFreeSlotsForTheFansSizesAndTheAccessoryList()
        Dim editor As MainForm5 = OpenEditor()
        With List()
            Assert.Equal(1, .Zubloaded)
            Assert.Equal(200, .GrosseDN1)
            Assert.Equal(160, .GrosseB)
            Assert.Equal(125, .GrosseH)
            Assert.Equal("Drosselklappe", .Zub_List(1, 1))
            ' The accessory that the table does not flag for use stays out.
            Assert.Null(.Zub_List(1, 7))
            For slot As Integer = 0 To 7
                Assert.Equal("561", .Z_Prop(1, slot))
                Assert.True(Box(editor, "P0" & slot).Visible)
                Assert.False(Box(editor, "P1" & slot).Visible)
            Next
        End With
        Assert.Equal(90, Box(editor, "P04").Top - Box(editor, "P00").Top)
        ' The table has no pictures: each accessory shows a copy of the blank placeholder.
        Assert.Equal(editor.BackgroundImage.Size, editor.Images(1).Size)
        editor.Close()
    End Sub

    <Fact>
    Public Sub PickingAnImagePlacesTheAccessorySizedToTheFan()
        Dim editor As MainForm5 = OpenEditor()
        Place(editor, 0, "Kompensator")
        With List()
            Assert.Equal("Kompensator", .Z_Prop(1, 0))
            Assert.Equal("2", .Z_Prop(14, 0))
            Assert.Equal("200", .Z_Prop(2, 0))
            Assert.Equal("200", .Z_Prop(5, 0))
        End With
        Assert.Same(editor.Images(2), Box(editor, "P00").Image)
        ' A click on a free slot of the same side fills the first free one.
        Place(editor, 3, "Drosselklappe")
        Assert.Equal("Drosselklappe", List().Z_Prop(1, 1))
        editor.Close()
    End Sub

    <Fact>
    Public Sub RightPressTurnsTheLastAccessoryAndSelectsIt()
        Dim editor As MainForm5 = OpenEditor()
        Place(editor, 0, "Uebergang RE")
        Press(editor, 0, MouseButtons.Right)
        With List()
            Assert.Equal("561", .Z_Prop(13, 0))
            Assert.Equal(0, .Zub_Selected)
            ' Turned end for end: the round end is now the far one.
            Assert.Equal("", .Z_Prop(2, 0))
            Assert.Equal("200", .Z_Prop(3, 0))
            Assert.Equal("200", .Z_Prop(5, 0))
            Assert.Equal("", .Z_Prop(6, 0))
        End With
        Assert.NotSame(editor.Images(3), Box(editor, "P00").Image)
        Assert.True(editor.PropertyPanel.Visible)
        ' The rectangular end no longer fits the round inlet.
        Assert.True(Box(editor, "P10").Visible)
        editor.Close()
    End Sub

    <Fact>
    Public Sub SelectingShowsThePropertiesAndAnEditIsTakenAndChecked()
        Dim editor As MainForm5 = OpenEditor()
        Place(editor, 0, "Kompensator")
        Press(editor, 0, MouseButtons.Left)
        Assert.Equal("200", editor.SingletonHolder0832.Text)
        Assert.True(editor.SingletonHolder0832.Enabled)
        Assert.Contains("Kompensator", editor.PropertyList.Items.Cast(Of Object).Select(Function(o) CStr(o)))
        Assert.StartsWith("Kompensator", editor.TitleLabel.Text)
        Assert.Equal(0, List().Zubehor_Fehler)
        editor.SingletonHolder0832.Text = "250"
        Assert.Equal("250", List().Z_Prop(2, 0))
        Assert.True(Box(editor, "P10").Visible)
        Assert.Equal(1, List().Zubehor_Fehler)
        editor.Close()
    End Sub

    <Fact>
    Public Sub SizeChecksMarkAMisfitNeighbourAndPassTheRectangularOutlet()
        Dim editor As MainForm5 = OpenEditor()
        Place(editor, 4, "Stutzen eckig")
        Assert.Equal("160", List().Z_Prop(3, 4))
        Assert.False(Box(editor, "P14").Visible)
        Assert.Equal(0, List().Zubehor_Fehler)
        Place(editor, 0, "Kompensator")
        Place(editor, 1, "Stutzen eckig")
        Assert.False(Box(editor, "P10").Visible)
        Assert.True(Box(editor, "P11").Visible)
        Assert.Equal(1, List().Zubehor_Fehler)
        editor.Close()
    End Sub

    <Fact>
    Public Sub RemoveTakesOutOnlyTheLastAccessoryOfASide()
        Dim editor As MainForm5 = OpenEditor()
        Place(editor, 0, "Kompensator")
        Place(editor, 1, "Stutzen eckig")
        Press(editor, 0, MouseButtons.Left)
        editor.RemoveButton.PerformClick()
        Assert.Equal("Kompensator", List().Z_Prop(1, 0))
        Press(editor, 1, MouseButtons.Left)
        editor.RemoveButton.PerformClick()
        With List()
            Assert.Equal("561", .Z_Prop(1, 1))
            Assert.Equal("", .Z_Prop(14, 1))
            Assert.Equal(0, .Zubehor_Fehler)
        End With
        Assert.Null(Box(editor, "P01").Image)
        Assert.False(Box(editor, "P11").Visible)
        editor.Close()
    End Sub

    ' The frame that a press puts round a slot comes off again when another slot is pressed, and
    ' the slot gets its size back.
    <Fact>
    Public Sub PressingAnotherSlotTakesTheFrameOffTheFirst()
        Dim editor As MainForm5 = OpenEditor()
        Place(editor, 0, "Kompensator")
        Place(editor, 1, "Drosselklappe")
        Press(editor, 0, MouseButtons.Left)
        Assert.Equal(BorderStyle.FixedSingle, Box(editor, "P00").BorderStyle)
        Press(editor, 1, MouseButtons.Left)
        Press(editor, 1, MouseButtons.Left)
        Dim first As PictureBox = Box(editor, "P00")
        Assert.Equal(BorderStyle.None, first.BorderStyle)
        Assert.Equal(New Drawing.Rectangle(70, 50, 90, 90), first.Bounds)
        Assert.Equal(82, Box(editor, "P01").Width)
        editor.Close()
    End Sub
End Class
