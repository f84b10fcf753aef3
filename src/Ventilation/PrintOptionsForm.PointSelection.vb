' Sets the seven BP checkboxes on the print options form, and entries of AppState.PrintOptions.BP,
' from Int32 values read through PayloadReader. SyncBreathingParameters first gives every box a
' baseline Checked and Enabled state. It then walks AppState.ActiveFan's BP list up to nBP,
' overriding a box and writing a PrintOptions entry for each index whose Sel flag matches a stored
' value. A second loop handles the indices from nBP plus a stored offset up to a stored bound,
' without checking Sel. A closing step writes two more PrintOptions entries chosen by BP1Check's
' final state, so it relies on both loops having run first.
Namespace Ventilation
    Partial Class PrintOptionsForm
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Takes no arguments and returns nothing. All input comes from PayloadReader and
        ''' AppState.ActiveFan, and the results are the boxes' Checked and Enabled states plus
        ''' writes into the shared AppState.PrintOptions.BP array.
        ''' </summary>
        Private Sub SyncBreathingParameters()
            ' CBool turns each stored integer into a flag: zero gives False and any other value
            ' gives True, so 0 clears a box and 5 checks it. Later writes to the same box replace
            ' these, so the two loops only adjust this baseline.
            Me.BP0Check.Checked = CBool(PayloadReader.ReadInt32(19372))
            Me.BP0Check.Enabled = CBool(PayloadReader.ReadInt32(19376))
            Me.BP1Check.Checked = CBool(PayloadReader.ReadInt32(19380))
            Me.BP1Check.Enabled = CBool(PayloadReader.ReadInt32(19384))
            Me.BP2Check.Checked = CBool(PayloadReader.ReadInt32(19388))
            Me.BP2Check.Enabled = CBool(PayloadReader.ReadInt32(19392))
            Me.BP3Check.Checked = CBool(PayloadReader.ReadInt32(19396))
            Me.BP3Check.Enabled = CBool(PayloadReader.ReadInt32(19400))
            Me.BP4Check.Checked = CBool(PayloadReader.ReadInt32(19404))
            Me.BP4Check.Enabled = CBool(PayloadReader.ReadInt32(19408))
            Me.BP5Check.Checked = CBool(PayloadReader.ReadInt32(19412))
            Me.BP5Check.Enabled = CBool(PayloadReader.ReadInt32(19416))
            Me.BP6Check.Checked = CBool(PayloadReader.ReadInt32(19420))
            Me.BP6Check.Enabled = CBool(PayloadReader.ReadInt32(19424))
            ' One counter serves both loops; the second loop resets it from its own start, so
            ' nothing carries over between them.
            Dim i As Integer
            With AppState.ActiveFan
                ' VB evaluates the start, the To bound and the Step once on entry, so nBP is read
                ' a single time and the range includes nBP itself. With a positive step and a
                ' start above nBP, the body never runs.
                For i = PayloadReader.ReadInt32(19428) To .nBP Step PayloadReader.ReadInt32(19576)
                    ' Sel is mapped to 1 or 0 explicitly because VB converts True to -1 as an
                    ' integer. A selected entry therefore compares as 1 against the stored value,
                    ' and an unselected one as 0.
                    If If(.BP(i).Sel, 1, 0) = PayloadReader.ReadInt32(19432) Then
                        ' Select Case tests the cases in order and runs only the first match. An
                        ' index that matches none of the seven cases leaves the form and
                        ' PrintOptions unchanged.
                        Select Case i
                            Case PayloadReader.ReadInt32(19436)
                                Me.BP0Check.Checked = CBool(PayloadReader.ReadInt32(19440))
                                Me.BP0Check.Enabled = CBool(PayloadReader.ReadInt32(19444))
                                ' The PrintOptions.BP index comes from its own stored value, not
                                ' from i, so the entry written need not carry the same number as
                                ' the matched index.
                                AppState.PrintOptions.BP(PayloadReader.ReadInt32(19448)) = CBool(PayloadReader.ReadInt32(19452))
                            Case PayloadReader.ReadInt32(19456)
                                Me.BP1Check.Checked = CBool(PayloadReader.ReadInt32(19460))
                                Me.BP1Check.Enabled = CBool(PayloadReader.ReadInt32(19464))
                                AppState.PrintOptions.BP(PayloadReader.ReadInt32(19468)) = CBool(PayloadReader.ReadInt32(19472))
                            Case PayloadReader.ReadInt32(19476)
                                Me.BP2Check.Checked = CBool(PayloadReader.ReadInt32(19480))
                                Me.BP2Check.Enabled = CBool(PayloadReader.ReadInt32(19484))
                                AppState.PrintOptions.BP(PayloadReader.ReadInt32(19488)) = CBool(PayloadReader.ReadInt32(19492))
                            Case PayloadReader.ReadInt32(19496)
                                Me.BP3Check.Checked = CBool(PayloadReader.ReadInt32(19500))
                                Me.BP3Check.Enabled = CBool(PayloadReader.ReadInt32(19504))
                                AppState.PrintOptions.BP(PayloadReader.ReadInt32(19508)) = CBool(PayloadReader.ReadInt32(19512))
                            Case PayloadReader.ReadInt32(19516)
                                Me.BP4Check.Checked = CBool(PayloadReader.ReadInt32(19520))
                                Me.BP4Check.Enabled = CBool(PayloadReader.ReadInt32(19524))
                                AppState.PrintOptions.BP(PayloadReader.ReadInt32(19528)) = CBool(PayloadReader.ReadInt32(19532))
                            Case PayloadReader.ReadInt32(19536)
                                Me.BP5Check.Checked = CBool(PayloadReader.ReadInt32(19540))
                                Me.BP5Check.Enabled = CBool(PayloadReader.ReadInt32(19544))
                                AppState.PrintOptions.BP(PayloadReader.ReadInt32(19548)) = CBool(PayloadReader.ReadInt32(19552))
                            Case PayloadReader.ReadInt32(19556)
                                Me.BP6Check.Checked = CBool(PayloadReader.ReadInt32(19560))
                                Me.BP6Check.Enabled = CBool(PayloadReader.ReadInt32(19564))
                                AppState.PrintOptions.BP(PayloadReader.ReadInt32(19568)) = CBool(PayloadReader.ReadInt32(19572))
                        End Select
                    End If
                Next
                ' The start moves with nBP, so a fan with more entries starts this loop further
                ' along. Its bounds and step are also fixed on entry, and every index in range
                ' goes through the Select Case whatever its Sel flag.
                For i = .nBP + PayloadReader.ReadInt32(19580) To PayloadReader.ReadInt32(19728) Step PayloadReader.ReadInt32(19724)
                    Select Case i
                        Case PayloadReader.ReadInt32(19584)
                            Me.BP0Check.Checked = CBool(PayloadReader.ReadInt32(19588))
                            Me.BP0Check.Enabled = CBool(PayloadReader.ReadInt32(19592))
                            ' Because this loop runs second, a PrintOptions entry written in both
                            ' loops ends up with the value from this loop.
                            AppState.PrintOptions.BP(PayloadReader.ReadInt32(19596)) = CBool(PayloadReader.ReadInt32(19600))
                        Case PayloadReader.ReadInt32(19604)
                            Me.BP1Check.Checked = CBool(PayloadReader.ReadInt32(19608))
                            Me.BP1Check.Enabled = CBool(PayloadReader.ReadInt32(19612))
                            AppState.PrintOptions.BP(PayloadReader.ReadInt32(19616)) = CBool(PayloadReader.ReadInt32(19620))
                        Case PayloadReader.ReadInt32(19624)
                            Me.BP2Check.Checked = CBool(PayloadReader.ReadInt32(19628))
                            Me.BP2Check.Enabled = CBool(PayloadReader.ReadInt32(19632))
                            AppState.PrintOptions.BP(PayloadReader.ReadInt32(19636)) = CBool(PayloadReader.ReadInt32(19640))
                        Case PayloadReader.ReadInt32(19644)
                            Me.BP3Check.Checked = CBool(PayloadReader.ReadInt32(19648))
                            Me.BP3Check.Enabled = CBool(PayloadReader.ReadInt32(19652))
                            AppState.PrintOptions.BP(PayloadReader.ReadInt32(19656)) = CBool(PayloadReader.ReadInt32(19660))
                        Case PayloadReader.ReadInt32(19664)
                            Me.BP4Check.Checked = CBool(PayloadReader.ReadInt32(19668))
                            Me.BP4Check.Enabled = CBool(PayloadReader.ReadInt32(19672))
                            AppState.PrintOptions.BP(PayloadReader.ReadInt32(19676)) = CBool(PayloadReader.ReadInt32(19680))
                        Case PayloadReader.ReadInt32(19684)
                            Me.BP5Check.Checked = CBool(PayloadReader.ReadInt32(19688))
                            Me.BP5Check.Enabled = CBool(PayloadReader.ReadInt32(19692))
                            AppState.PrintOptions.BP(PayloadReader.ReadInt32(19696)) = CBool(PayloadReader.ReadInt32(19700))
                        ' Same shape as the first loop's last case, but every index and value here
                        ' has its own read, so the two loops can disagree about the same box.
                        Case PayloadReader.ReadInt32(19704)
                            Me.BP6Check.Checked = CBool(PayloadReader.ReadInt32(19708))
                            Me.BP6Check.Enabled = CBool(PayloadReader.ReadInt32(19712))
                            AppState.PrintOptions.BP(PayloadReader.ReadInt32(19716)) = CBool(PayloadReader.ReadInt32(19720))
                    End Select
                Next
            End With
            ' This runs after both loops so it sees BP1Check in its final state. Moved
            ' earlier, it would follow the baseline instead.
            With AppState.PrintOptions
                ' Both branches write two entries, so these are set on every call whichever way
                ' BP1Check ends up.
                If Me.BP1Check.Checked = True Then
                    ' The index and the value are read separately for each write, so which entries
                    ' change and what they become both come from PayloadReader.
                    .BP(PayloadReader.ReadInt32(19732)) = CBool(PayloadReader.ReadInt32(19736))
                    .BP(PayloadReader.ReadInt32(19740)) = CBool(PayloadReader.ReadInt32(19744))
                Else
                    ' The Else branch has its own index reads, so the two entries it touches may
                    ' differ from the pair in the Checked branch.
                    .BP(PayloadReader.ReadInt32(19748)) = CBool(PayloadReader.ReadInt32(19752))
                    .BP(PayloadReader.ReadInt32(19756)) = CBool(PayloadReader.ReadInt32(19760))
                End If
            End With
        End Sub
    End Class
End Namespace
