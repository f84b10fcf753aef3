' Handles the ventilation item form's events and recalculation. A search button shows or hides the
' search list, and positions it over a matching input control. Weight edits are written into the
' comparison fan's specification, and the materials grid is then rebuilt. Toolbar items are routed
' by their Tag, and tab changes are routed by an index parsed from the tab name.
' ApplyControlStates locks the form while FanCalculator runs, then re-enables it. All flag and
' index constants come from PayloadReader.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    Private Sub OnSearchClick(ByVal sender As Object, ByVal e As EventArgs)

        Dim ascButton As Button

        Dim Ctrl As Control

        ' The sender must be a Button, because this implicit conversion throws for any other
        ' control type.
        ascButton = sender

        ' A visible list is set from a stored flag; otherwise the loop below places the list over
        ' the first matching control and stops at it.
        If lstSearch.Visible Then
            lstSearch.Visible = PayloadReader.ReadInt32(40356) <> 0
        Else
            For Each Ctrl In grpInput.Controls
                ' A control matches when its name contains the resource text and its trimmed Tag
                ' differs from the clicked button's Tag.
                If InStr(Ctrl.Name, TextResources.GetResource(22232), CType(PayloadReader.ReadInt32(40360), CompareMethod)) > PayloadReader.ReadInt32(40364) And Trim(Ctrl.Tag) <> ascButton.Tag Then
                    lstSearch.Location = Ctrl.Location
                    lstSearch.Visible = PayloadReader.ReadInt32(40372) <> 0
                    Exit For
                End If
            Next Ctrl
        End If

    End Sub

    Private Sub OnWeightTextChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim ascText As TextBox
        Dim Ctrl As Control

        ascText = sender

        For Each Ctrl In grpInput.Controls
            If InStr(Ctrl.Name, TextResources.GetResource(22161), CType(PayloadReader.ReadInt32(40376), CompareMethod)) > PayloadReader.ReadInt32(40380) Then
                ' Val parses only the leading numeric part, so "12.5kg" gives 12.5 and non-numeric
                ' text gives 0. The grid is configured before it is refreshed.
                AppState.CompareFan.Vorgabe.Gewicht = CDec(Val(ascText.Text))
                ConsoleMaterials.ConfigureGrid()
                ConsoleMaterials.RefreshGrid()
                Exit For
            End If
        Next Ctrl

    End Sub

    Private Sub OnToolStripItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

        ' A Tag of Nothing converts to 0 and does nothing, as do unlisted values. A non-numeric
        ' Tag throws.
        Select Case CInt(e.ClickedItem.Tag)
            Case 0
            Case 2
                Call ValidateAndSave()
            Case 3
                Call ReservedHandler()
        End Select

    End Sub

    Private Sub ValidateAndSave()

        ' If MainForm is already open it is brought forward; otherwise it is shown.
        If If(AppState.IsFormOpen(TextResources.GetResource(22287)), 1, 0) = PayloadReader.ReadInt32(40384) Then
            My.Forms.MainForm.Activate()
        Else
            My.Forms.MainForm.Show()
        End If

    End Sub

    Private Sub ReservedHandler()

    End Sub

    Private Sub ApplyControlStates(ByVal bDesign() As Boolean)

        ' The form stays disabled with a wait cursor until the end of this method.
        Me.Enabled = PayloadReader.ReadInt32(40388) <> 0
        Me.Cursor = Cursors.WaitCursor

        If AppState.HasAdminRights Then
            ' When the flag is set, the stored _basePower is reused. Otherwise the calculation
            ' runs with 0, and the motor's H times a stored factor is then saved for the next
            ' call.
            If bDesign(PayloadReader.ReadInt32(40392)) Then
                Call FanCalculator.RecalculateSettings(PayloadReader.ReadInt32(40396), AppState.FanList.NVent, bDesign, _basePower)
            Else
                Call FanCalculator.RecalculateSettings(PayloadReader.ReadInt32(40400), AppState.FanList.NVent, bDesign, 0)
                _basePower = CDec(AppState.CompareFan.Motor.H * PayloadReader.ReadSingle(40404))
            End If

            If AppState.IsValid Then
                btnMotor.Enabled = PayloadReader.ReadInt32(40408) <> 0
                btnDrive.Enabled = PayloadReader.ReadInt32(40412) <> 0
                btnFan.Enabled = PayloadReader.ReadInt32(40416) <> 0
                btnSilencer.Enabled = PayloadReader.ReadInt32(40420) <> 0
                btnAccessories.Enabled = PayloadReader.ReadInt32(40424) <> 0
                btnSound.Enabled = PayloadReader.ReadInt32(40428) <> 0
                btnPrint.Enabled = PayloadReader.ReadInt32(40432) <> 0
            End If

            ' Nothing is passed for both the sender and the event arguments, so the recalculation
            ' must not depend on them.
            _calculator.OnRecalculate(Nothing, Nothing)
            Call TransferDefaults(PayloadReader.ReadInt32(40436) <> 0, PayloadReader.ReadInt32(40440), 0, "", "", "")
        End If

        Me.Enabled = PayloadReader.ReadInt32(40444) <> 0
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ShowStatus()

        ' Closing the form is the only action taken here.
        Me.Close()

    End Sub

    Private Sub OnShowStatusClicked(ByVal sender As Object, ByVal e As EventArgs)

        Call ShowStatus()

    End Sub

    Private Sub OnPlaceholderClick2(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub OnReservedClick(ByVal sender As Object, ByVal e As EventArgs)

        Call ReservedHandler()

    End Sub

    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs)

        Call ValidateAndSave()

    End Sub

    Private Sub OnFormLoad2(ByVal sender As Object, ByVal e As EventArgs)

        ' When the initialization flag matches the stored value, the form jumps straight to the
        ' motor tab.
        If If(AppState.IsInitialized, 1, 0) = PayloadReader.ReadInt32(40448) Then
            tabMain.SelectedIndex = PayloadReader.ReadInt32(40452)
            _currentIndex = PayloadReader.ReadInt32(40456)
            Call ShowMotorTab()
        Else
            Me.Cursor = Cursors.WaitCursor
            ' The index is the tail of the tab name after a fixed-length prefix, so "Tab7" with a
            ' three-character prefix gives 7. A non-numeric tail throws.
            _currentIndex = CInt(Strings.Right(tabMain.SelectedTab.Name, Len(tabMain.SelectedTab.Name) - PayloadReader.ReadInt32(40460)))

            ' Two index values are remapped to other tabs before dispatch.
            If _currentIndex = PayloadReader.ReadInt32(40464) Then
                _currentIndex = PayloadReader.ReadInt32(40468)
            ElseIf _currentIndex = PayloadReader.ReadInt32(40472) Then
                _currentIndex = PayloadReader.ReadInt32(40476)
            End If

            If _currentIndex = PayloadReader.ReadInt32(40480) Then
                Call ShowMotorTab()
            ElseIf _currentIndex = PayloadReader.ReadInt32(40484) Then
                Call ApplyMotorSelection()
            ElseIf If(_currentIndex < PayloadReader.ReadInt32(40488), 1, 0) = PayloadReader.ReadInt32(40492) And If(_currentIndex > PayloadReader.ReadInt32(40496), 1, 0) = PayloadReader.ReadInt32(40500) Then
                Call InitializeGrid()
            ElseIf _currentIndex = PayloadReader.ReadInt32(40504) Then
            End If

            Me.Cursor = Cursors.Default
        End If

    End Sub

End Class
End Namespace
