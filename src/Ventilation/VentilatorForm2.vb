' Loads a table of fan records into a grid when the form opens. On a button click it walks the
' table row by row: each selected row is copied into AppState.CompareFan's specification, run
' through the RVent1.Laufrad1 selection, control and optimisation calls, saved into a working
' DataSet and written back, with a status text stored in the row. The same button starts a run
' and, during a run, changes the Berechnung_Aktiv flag that the row loop tests, because
' Application.DoEvents lets clicks through between steps. AppState is shared throughout: its fan
' slots are reset to ReferenceFan before each row and after the run, and its flags are set per
' attempt and again at the end.
Namespace Ventilation
    Friend Class VentilatorForm2
        ''' <summary>
        ''' Filled once by DAT_TABELLE_Lesen when the form loads. It is both the grid's data source
        ''' and the input rows of a run, so status texts written into its rows during a run appear
        ''' in the grid through the binding.
        ''' </summary>
        Private Tabellendaten As New System.Data.DataSet
        ''' <summary>
        ''' Read by the row loop before each row. The button handler sets it when a run starts, when
        ''' the button is clicked again during a run, and after the run ends.
        ''' </summary>
        Private Berechnung_Aktiv As Boolean
        ''' <summary>
        ''' Keeps a click processed by Application.DoEvents inside a running loop from starting a
        ''' second run; it is set just before the Try and cleared in its Finally.
        ''' </summary>
        Private Berechnung_Laeuft As Boolean
#Region "Allgemeine Berechnungssteuerung"
        ''' <summary>
        ''' Disposes the form as soon as it closes, so its controls and window handle are freed
        ''' rather than kept for reuse.
        ''' </summary>
        Private Sub Berechnung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
            Me.Dispose()
        End Sub

        ''' <summary>
        ''' The return value of DAT_TABELLE_Lesen is treated as a row count. Above a payload
        ''' threshold, the grid is bound to the table named by resource 13177 and its columns are
        ''' sized to content. Otherwise Panel1's state is set from another payload value and a
        ''' message box is shown. The wait cursor covers only the read and the binding.
        ''' </summary>
        Private Sub Berechnung_Loop(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Me.Enabled = PayloadReader.ReadInt32(22864) <> 0
            Me.Cursor = Cursors.WaitCursor
            Dim Anz As Integer
            Dim Typ As RVent1.Laufrad1 = New RVent1.Laufrad1
            ' Anz is reused as the column counter below, so after binding it no longer holds the
            ' count.
            Anz = Typ.DAT_TABELLE_Lesen(Tabellendaten, AppState.PathSettings)
            If Anz > PayloadReader.ReadInt32(22868) Then
                Panel1.Enabled = PayloadReader.ReadInt32(22872) <> 0
                With DataGridView1
                    .DataSource = Tabellendaten
                    ' DataMember picks one table out of the DataSet; the button handler reads its
                    ' rows through the same resource key, so both must name the same table.
                    .DataMember = TextResources.GetResource(13177)
                    ' Each column is sized to its content once after binding; the start, end
                    ' offset and step all come from the payload.
                    For Anz = PayloadReader.ReadInt32(22880) To .ColumnCount - PayloadReader.ReadInt32(22876) Step PayloadReader.ReadInt32(22884)
                        .AutoResizeColumn(Anz)
                    Next
                End With
            Else
                Panel1.Enabled = PayloadReader.ReadInt32(22888) <> 0
                Dim antwort As MsgBoxResult = MsgBox(TextResources.GetResource(13206), CType(PayloadReader.ReadInt32(22892), MsgBoxStyle), TextResources.GetResource(11345))
            End If
            Me.Enabled = PayloadReader.ReadInt32(22896) <> 0
            Me.Cursor = Cursors.Default
        End Sub

        ''' <summary>
        ''' Button1 both starts and stops a run, told apart by its caption. A caption equal to
        ''' resource 13249 means a run is under way, so the click only restores caption 13002 and
        ''' sets Berechnung_Aktiv. Otherwise a new run starts, unless Berechnung_Laeuft shows one
        ''' still inside its loop. A run resizes the grid columns, prepares flags and a working
        ''' DataSet, processes each row, then resets AppState and the caption.
        ''' </summary>
        Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
            Dim I, zeile, Index As Integer
            Dim Abbruch As Boolean
            ' Reached while a run is active, because Application.DoEvents in that run lets this
            ' handler execute again. It only changes the caption and the flag, then returns to the
            ' running loop.
            If Button1.Text = TextResources.GetResource(13249) Then
                Button1.Text = TextResources.GetResource(13002)
                Berechnung_Aktiv = PayloadReader.ReadInt32(22908) <> 0
            Else
                ' The caption alone cannot guard this. After a stop click the caption is back to
                ' 13002 while the earlier invocation may still be inside its loop, and this check
                ' keeps a second run from starting on top of it.
                If Berechnung_Laeuft Then Exit Sub
                Button1.Text = TextResources.GetResource(13249)
                Berechnung_Aktiv = PayloadReader.ReadInt32(22912) <> 0
                Berechnung_Laeuft = True
                ' The Finally clears Berechnung_Laeuft even when a row throws, so an exception
                ' does not leave the button unable to start another run.
                Try
                Dim Wiederholen As Boolean
                Dim Datensatz As DataRow
                Dim strFehler As String
                Dim Ergebnis As Integer
                Dim PitchP As Single
                Dim tmpBool() As Boolean
                Dim Pitch As Single
                Dim Ds As DataSet
                Dim Tabelle As RVent1.Laufrad1
                With DataGridView1
                    ' Columns whose upper-cased names equal one of eight resource strings are
                    ' treated apart: the one matching 13345 gets a fixed payload width and the
                    ' rest are sized to content. Every other column gets one fixed payload width.
                    ' The name is upper-cased before an exact comparison, so a resource string
                    ' matches only if it is itself upper case.
                    For I = PayloadReader.ReadInt32(22920) To .ColumnCount - PayloadReader.ReadInt32(22916) Step PayloadReader.ReadInt32(23004)
                        If UCase(.Columns(I).Name) = TextResources.GetResource(13268) Or UCase(.Columns(I).Name) = TextResources.GetResource(13285) Or UCase(.Columns(I).Name) = TextResources.GetResource(13300) Or UCase(.Columns(I).Name) = TextResources.GetResource(13309) Or UCase(.Columns(I).Name) = TextResources.GetResource(13314) Or UCase(.Columns(I).Name) = TextResources.GetResource(13321) Or UCase(.Columns(I).Name) = TextResources.GetResource(13326) Or UCase(.Columns(I).Name) = TextResources.GetResource(13345) Then
                            If UCase(.Columns(I).Name) = TextResources.GetResource(13345) Then
                                .Columns(I).Width = PayloadReader.ReadInt32(22996)
                            Else
                                .AutoResizeColumn(I)
                            End If
                        Else
                            .Columns(I).Width = PayloadReader.ReadInt32(23000)
                        End If
                    Next
                End With
                ' PitchP is overwritten for every selected row, either from the row or from a
                ' default, before the selection call uses it.
                I = PayloadReader.ReadInt32(23008)
                zeile = PayloadReader.ReadInt32(23012)
                PitchP = PayloadReader.ReadSingle(23016)
                ' The design form's entries are checked once per run, not per row.
                My.Forms.ItemListForm.ValidateInput()
                ' tmpBool is sized from a payload value and filled by two ranges once per run, so
                ' the same array serves every row. One entry is set again before each row's repeat
                ' loop. An entry changed by a retry keeps its new value for later rows unless it
                ' is that same entry.
                tmpBool = New Boolean(PayloadReader.ReadInt32(23020) - 1) {}
                For I = PayloadReader.ReadInt32(23024) To PayloadReader.ReadInt32(23036) Step PayloadReader.ReadInt32(23032)
                    tmpBool(I) = PayloadReader.ReadInt32(23028) <> 0
                Next
                ' The second range writes a second payload flag into the same array; where the
                ' ranges overlap, this value wins.
                For I = PayloadReader.ReadInt32(23040) To PayloadReader.ReadInt32(23052) Step PayloadReader.ReadInt32(23048)
                    tmpBool(I) = PayloadReader.ReadInt32(23044) <> 0
                Next
                ' Ds is prepared once per run from the lookup table. EnumerateTables,
                ' DAT_Ventilator_Speichern and DAT_TABELLE_Aktualisieren all use this one instance
                ' for every row.
                Ds = New DataSet
                Tabelle = New RVent1.Laufrad1
                Tabelle.DAT_TABELLE_Aufbereitung(Ds, AppState.LookupTable, AppState.PathSettings)

                ' VB evaluates the For bound once when the loop starts, so rows added to the table
                ' during the run are not visited.
                For zeile = PayloadReader.ReadInt32(23060) To Tabellendaten.Tables(TextResources.GetResource(13177)).Rows.Count - PayloadReader.ReadInt32(23056) Step PayloadReader.ReadInt32(23636)
                    ' The flag is checked once per row. A stop click handled during a row's calls
                    ' takes effect only when the next row begins, because the repeat loop below
                    ' does not test it.
                    If Berechnung_Aktiv = (PayloadReader.ReadInt32(23064) <> 0) Then
                        ' Pending clicks and repaints are processed here, which is how a stop
                        ' click reaches Button1_Click. Button1 keeps the default cursor while the
                        ' form shows the wait cursor.
                        Application.DoEvents()
                        Me.Cursor = Cursors.WaitCursor
                        Button1.Cursor = Cursors.Default
                        Datensatz = Tabellendaten.Tables(TextResources.GetResource(13177)).Rows(zeile)
                        With DataGridView1
                            Try
                                ' Moves the first displayed row by a payload step when the row at
                                ' a payload offset from the current one has the given Displayed
                                ' state. Any exception, such as an index past the last row, is
                                ' swallowed, so scrolling never stops the run.
                                If .Rows(zeile + PayloadReader.ReadInt32(23068)).Displayed = (PayloadReader.ReadInt32(23072) <> 0) Then .FirstDisplayedScrollingRowIndex = .FirstDisplayedScrollingRowIndex + PayloadReader.ReadInt32(23076)
                            Catch ex As Exception
                            End Try
                        End With
                        ' Only rows whose 13326 column holds the payload flag are computed; other
                        ' rows keep their status text unchanged.
                        If Datensatz(TextResources.GetResource(13326)) = (PayloadReader.ReadInt32(23080) <> 0) Then
                            AppState.IsInitialized = PayloadReader.ReadInt32(23088) <> 0
                            Wiederholen = PayloadReader.ReadInt32(23092) <> 0
                            ' Both fan slots start from ReferenceFan for each selected row, so
                            ' fields the row leaves DBNull keep whatever value CompareFan holds
                            ' after this assignment.
                            AppState.ActiveFan = AppState.ReferenceFan
                            AppState.CompareFan = AppState.ReferenceFan
                            AppState.EnumerateTables(Ds)
                            AppState.IsPrinting = PayloadReader.ReadInt32(23096) <> 0
                            ' Konsole.Fehler gets a fresh array sized from the payload. Its upper
                            ' bound later decides whether console messages are gathered, and one
                            ' slot receives the row's final message before saving.
                            AppState.CompareFan.Konsole.Fehler = New String(PayloadReader.ReadInt32(23100) - 1) {}
                            With AppState.CompareFan.Vorgabe
                                ' Optional fields follow one pattern: a DBNull cell leaves the
                                ' current value, otherwise the cell is converted through Double.
                                ' V1 is divided and dPt multiplied by payload factors. CInt rounds
                                ' halves to even, so a Frequenz cell of 49.5 becomes 50 and one of
                                ' 50.5 also becomes 50.
                                If IsDBNull(Datensatz(TextResources.GetResource(13358))) = False Then .V1 = CDec(CDbl(Datensatz(TextResources.GetResource(13358))) / PayloadReader.ReadSingle(23108))
                                If IsDBNull(Datensatz(TextResources.GetResource(13365))) = False Then .dPt = CDec(CDbl(Datensatz(TextResources.GetResource(13365))) * PayloadReader.ReadSingle(23116))
                                ' T1 always comes from the payload, never from the row.
                                .T1 = PayloadReader.ReadInt32(23120)
                                If IsDBNull(Datensatz(TextResources.GetResource(13370))) = False Then .TBmax = CDec(CDbl(Datensatz(TextResources.GetResource(13370))))
                                If IsDBNull(Datensatz(TextResources.GetResource(13381))) = False Then .Frequenz = CInt(CDbl(Datensatz(TextResources.GetResource(13381))))
                                ' The 13390 cell is read as one of two quantities. Below a payload
                                ' threshold it is taken as Polpaarzahl itself, with Nb set to 0,
                                ' and CInt rounds a cell of 3.5 to 4. Otherwise it is Nb, and
                                ' Polpaarzahl is derived from it below.
                                If IsDBNull(Datensatz(TextResources.GetResource(13390))) = False Then
                                    If CDbl(Datensatz(TextResources.GetResource(13390))) < PayloadReader.ReadSingle(23136) Then
                                        .Nb = 0
                                        .Polpaarzahl = CInt(Datensatz(TextResources.GetResource(13390)))
                                    Else
                                        .Nb = CDec(CDbl(Datensatz(TextResources.GetResource(13390))))
                                        ' For one payload frequency, Pitch is Nb multiplied by one
                                        ' payload integer and then divided by another, computed in
                                        ' Decimal before conversion to Single. For any other
                                        ' frequency, Pitch is Nb unchanged.
                                        If .Frequenz = PayloadReader.ReadInt32(23140) Then
                                            Pitch = CSng(.Nb * PayloadReader.ReadInt32(23144) / PayloadReader.ReadInt32(23148))
                                        Else
                                            Pitch = CSng(.Nb)
                                        End If
                                        ' The thresholds are tested top down and the first one
                                        ' Pitch exceeds picks Polpaarzahl, so they must descend
                                        ' for every band to be reachable. A Pitch above the third
                                        ' threshold but not the second takes the value read after
                                        ' the third. A Pitch at or below all five takes the last
                                        ' value.
                                        If Pitch > PayloadReader.ReadSingle(23152) Then
                                            .Polpaarzahl = PayloadReader.ReadInt32(23156)
                                        ElseIf Pitch > PayloadReader.ReadSingle(23160) Then
                                            .Polpaarzahl = PayloadReader.ReadInt32(23164)
                                        ElseIf Pitch > PayloadReader.ReadSingle(23168) Then
                                            .Polpaarzahl = PayloadReader.ReadInt32(23172)
                                        ElseIf Pitch > PayloadReader.ReadSingle(23176) Then
                                            .Polpaarzahl = PayloadReader.ReadInt32(23180)
                                        ElseIf Pitch > PayloadReader.ReadSingle(23184) Then
                                            .Polpaarzahl = PayloadReader.ReadInt32(23188)
                                        Else
                                            .Polpaarzahl = PayloadReader.ReadInt32(23192)
                                        End If
                                    End If
                                End If
                                If IsDBNull(Datensatz(TextResources.GetResource(2636))) = False Then .BAUFORM = CStr(Datensatz(TextResources.GetResource(2636)))
                                ' Antriebsart is the leading characters of BAUFORM, with the count
                                ' taken from the payload. Two prefixes are replaced by other
                                ' resource codes and any other prefix is kept. If the row's
                                ' BAUFORM is DBNull, the prefix comes from the value BAUFORM
                                ' already held.
                                .Antriebsart = Strings.Left(.BAUFORM, PayloadReader.ReadInt32(23200))
                                If .Antriebsart = TextResources.GetResource(10529) Then
                                    .Antriebsart = TextResources.GetResource(10526)
                                ElseIf .Antriebsart = TextResources.GetResource(6175) Then
                                    .Antriebsart = TextResources.GetResource(10493)
                                End If
                            End With

                            ' String fields here follow the DBNull pattern, but the CBool
                            ' conversions below have no such check. A DBNull in those columns
                            ' raises InvalidCastException, which leaves the run through the
                            ' Finally.
                            With AppState.CompareFan.Vorgabe.Ausführung
                                If IsDBNull(Datensatz(TextResources.GetResource(13395))) = False Then .LBA = CStr(Datensatz(TextResources.GetResource(13395)))
                                If IsDBNull(Datensatz(TextResources.GetResource(13402))) = False Then .EVar = CStr(Datensatz(TextResources.GetResource(13402)))
                                If IsDBNull(Datensatz(TextResources.GetResource(13411))) = False Then .LVRE = CStr(Datensatz(TextResources.GetResource(13411)))
                                ' Transport depends only on whether the leading characters of LVRE
                                ' equal resource 13420.
                                If Strings.Left(.LVRE, PayloadReader.ReadInt32(23232)) = TextResources.GetResource(13420) Then
                                    .Transport = PayloadReader.ReadInt32(23244) <> 0
                                Else
                                    .Transport = PayloadReader.ReadInt32(23248) <> 0
                                End If
                                .LVRE1x = CBool(Datensatz(TextResources.GetResource(13425)))
                                .LVRE2x = CBool(Datensatz(TextResources.GetResource(13438)))
                                .LVRE3x = CBool(Datensatz(TextResources.GetResource(13451)))
                                .LVSR1 = CBool(Datensatz(TextResources.GetResource(13464)))
                                .LVSR2 = CBool(Datensatz(TextResources.GetResource(13475)))
                                If IsDBNull(Datensatz(TextResources.GetResource(13486))) = False Then .SFVar = CStr(Datensatz(TextResources.GetResource(13486)))
                                ' SFVar decides which of beta1, beta2, SZ and n_log are filled.
                                ' The first case reads both betas and SZ and leaves n_log alone.
                                ' The second copies beta1 into beta2 and sets n_log from the
                                ' payload. The third reads both betas and SZ and sets n_log. Any
                                ' other SFVar leaves all four as they were. SZ lives on Vorgabe,
                                ' hence the full path inside this With.
                                If .SFVar = TextResources.GetResource(13497) Then
                                    If IsDBNull(Datensatz(TextResources.GetResource(13510))) = False Then .beta1 = CDec(CDbl(Datensatz(TextResources.GetResource(13510))))
                                    If IsDBNull(Datensatz(TextResources.GetResource(13521))) = False Then .beta2 = CDec(CDbl(Datensatz(TextResources.GetResource(13521))))
                                    If IsDBNull(Datensatz(TextResources.GetResource(13532))) = False Then AppState.CompareFan.Vorgabe.SZ = CInt(Datensatz(TextResources.GetResource(13532)))
                                ElseIf .SFVar = TextResources.GetResource(13537) Then
                                    If IsDBNull(Datensatz(TextResources.GetResource(13510))) = False Then .beta1 = CDec(CDbl(Datensatz(TextResources.GetResource(13510))))
                                    .beta2 = .beta1
                                    If IsDBNull(Datensatz(TextResources.GetResource(13532))) = False Then AppState.CompareFan.Vorgabe.SZ = CInt(Datensatz(TextResources.GetResource(13532)))
                                    .n_log = PayloadReader.ReadInt32(23292)
                                ElseIf .SFVar = TextResources.GetResource(13550) Then
                                    If IsDBNull(Datensatz(TextResources.GetResource(13510))) = False Then .beta1 = CDec(CDbl(Datensatz(TextResources.GetResource(13510))))
                                    If IsDBNull(Datensatz(TextResources.GetResource(13521))) = False Then .beta2 = CDec(CDbl(Datensatz(TextResources.GetResource(13521))))
                                    If IsDBNull(Datensatz(TextResources.GetResource(13532))) = False Then AppState.CompareFan.Vorgabe.SZ = CInt(Datensatz(TextResources.GetResource(13532)))
                                    .n_log = PayloadReader.ReadInt32(23316)
                                End If
                                .Ansaugkasten = CBool(Datensatz(TextResources.GetResource(13563)))
                                .Welle = CBool(Datensatz(TextResources.GetResource(3651)))
                                ' Doppelseitig is chosen by the leading characters of LBA, in the
                                ' same way Transport is chosen by LVRE.
                                If Strings.Left(.LBA, PayloadReader.ReadInt32(23320)) = TextResources.GetResource(13588) Then
                                    .Doppelseitig = PayloadReader.ReadInt32(23332) <> 0
                                Else
                                    .Doppelseitig = PayloadReader.ReadInt32(23336) <> 0
                                End If
                                If IsDBNull(Datensatz(TextResources.GetResource(13593))) = False Then .AK_Nr = CInt(Datensatz(TextResources.GetResource(13593)))
                                If IsDBNull(Datensatz(TextResources.GetResource(13604))) = False Then .Zeta_AK = CDec(CDbl(Datensatz(TextResources.GetResource(13604))))
                                If IsDBNull(Datensatz(TextResources.GetResource(13619))) = False Then .Geh_Nr = CInt(Datensatz(TextResources.GetResource(13619)))
                                If IsDBNull(Datensatz(TextResources.GetResource(13632))) = False Then .MaterialGruppe = CStr(Datensatz(TextResources.GetResource(13632)))
                                .Modell = CBool(Datensatz(TextResources.GetResource(13661)))
                                .Normdüse = CBool(Datensatz(TextResources.GetResource(13674)))
                                .SZgerade = CBool(Datensatz(TextResources.GetResource(13691)))
                                .SZVorgabe = CBool(Datensatz(TextResources.GetResource(13708)))
                                ' Temp1 and Temp2 come from the design form's check boxes, not from
                                ' the table, so all rows in a run share them.
                                .Temp1 = My.Forms.ItemListForm.TmpBox1.Checked
                                .Temp2 = My.Forms.ItemListForm.TmpBox2.Checked
                                If IsDBNull(Datensatz(TextResources.GetResource(13727))) = False Then .VL = CStr(Datensatz(TextResources.GetResource(13727)))
                                ' Dif_Nr, Zeta_Dif and Diffusor are reset for every row regardless
                                ' of the table.
                                .Dif_Nr = PayloadReader.ReadInt32(23360)
                                .Zeta_Dif = 0
                                .Diffusor = PayloadReader.ReadInt32(23364) <> 0
                                If IsDBNull(Datensatz(TextResources.GetResource(13732))) = False Then .Zsch = CInt(Datensatz(TextResources.GetResource(13732)))
                                ' Each AKZ field is emptied first and accepted only when its cell
                                ' starts with the prefix in resource 13750. A cell with other text
                                ' leaves the field empty rather than keeping ReferenceFan's value.
                                .AKZ1 = ""
                                If IsDBNull(Datensatz(TextResources.GetResource(13741))) = False Then
                                    If Strings.Left(CStr(Datensatz(TextResources.GetResource(13741))), PayloadReader.ReadInt32(23376)) = TextResources.GetResource(13750) Then
                                        .AKZ1 = CStr(Datensatz(TextResources.GetResource(13741)))
                                    End If
                                End If
                                .AKZ2 = ""
                                If IsDBNull(Datensatz(TextResources.GetResource(13757))) = False Then
                                    If Strings.Left(CStr(Datensatz(TextResources.GetResource(13757))), PayloadReader.ReadInt32(23392)) = TextResources.GetResource(13750) Then
                                        .AKZ2 = CStr(Datensatz(TextResources.GetResource(13757)))
                                    End If
                                End If
                                If IsDBNull(Datensatz(TextResources.GetResource(2636))) = False Then AppState.CompareFan.Vorgabe.BAUFORM = CStr(Datensatz(TextResources.GetResource(2636)))
                                .AKZ3 = ""
                                If IsDBNull(Datensatz(TextResources.GetResource(13766))) = False Then
                                    If Strings.Left(CStr(Datensatz(TextResources.GetResource(13766))), PayloadReader.ReadInt32(23412)) = TextResources.GetResource(13750) Then
                                        .AKZ3 = CStr(Datensatz(TextResources.GetResource(13766)))
                                    End If
                                End If
                                ' ATEX, FEPA and Blocklager get payload defaults first, so a
                                ' DBNull cell falls back to those defaults.
                                .ATEX = PayloadReader.ReadInt32(23424)
                                .FEPA = PayloadReader.ReadInt32(23428)
                                .Blocklager = PayloadReader.ReadInt32(23432)
                                If IsDBNull(Datensatz(TextResources.GetResource(7114))) = False Then .ATEX = CInt(Datensatz(TextResources.GetResource(7114)))
                                If IsDBNull(Datensatz(TextResources.GetResource(7090))) = False Then .FEPA = CInt(Datensatz(TextResources.GetResource(7090)))
                                If IsDBNull(Datensatz(TextResources.GetResource(7054))) = False Then .Blocklager = CInt(Datensatz(TextResources.GetResource(7054)))
                                ' The cell is converted through its text, so CSng parses it with
                                ' the current culture's decimal separator. PitchP is passed to the
                                ' selection call as Decimal.
                                If IsDBNull(Datensatz(TextResources.GetResource(13775))) = False Then
                                    PitchP = CSng(CStr(Datensatz(TextResources.GetResource(13775))))
                                Else
                                    PitchP = PayloadReader.ReadSingle(23452)
                                End If
                            End With

                            With AppState.CompareFan.LufttechnischeDaten
                                .vis = PayloadReader.ReadSingle(23456)
                            End With
                            Index = PayloadReader.ReadInt32(23460)
                            AppState.CompareFan.Vorgabe.TYP = ""
                            ' One tmpBool entry, at a payload index, is set for each row before
                            ' its first attempt.
                            tmpBool(PayloadReader.ReadInt32(23464)) = PayloadReader.ReadInt32(23468) <> 0
                            ' Repeat loop for one row, running while Wiederholen equals a payload
                            ' flag. Each pass runs the selection with the current tmpBool and
                            ' PitchP and gathers messages. It then either saves the row, or
                            ' changes tmpBool and Wiederholen so that the row is tried again, or
                            ' ends without computing.
                            While Wiederholen = (PayloadReader.ReadInt32(23632) <> 0)
                                Application.DoEvents()
                                ' Each pass stamps the running program's ProductVersion on
                                ' CompareFan, so a saved record carries it.
                                AppState.CompareFan.Version = Application.ProductVersion
                                Tabelle.VentilatorLaufradNummerWählen(AppState.CompareFan, AppState.Prices, AppState.ControlCodes, tmpBool, AppState.PathSettings, CDec(PitchP))
                                Application.DoEvents()
                                AppState.UseStandardAir = PayloadReader.ReadInt32(23472) <> 0
                                AppState.CompareFan.Berechnung = PayloadReader.ReadInt32(23476)
                                With AppState.CompareFan
                                    strFehler = ""
                                    ' strFehler is rebuilt on every pass. When Meldung's upper
                                    ' bound in a payload dimension exceeds a payload limit, Text1
                                    ' and Text2 of each message are joined with no separator;
                                    ' otherwise strFehler gets a fixed resource text.
                                    If UBound(AppState.CompareFan.Meldung, PayloadReader.ReadInt32(23480)) > PayloadReader.ReadInt32(23484) Then
                                        For I = PayloadReader.ReadInt32(23492) To UBound(AppState.CompareFan.Meldung, PayloadReader.ReadInt32(23488)) Step PayloadReader.ReadInt32(23496)
                                            strFehler = strFehler & .Meldung(I).Text1 & .Meldung(I).Text2
                                        Next
                                    Else
                                        strFehler = TextResources.GetResource(13794)
                                    End If
                                End With
                                ' When Abbruch does not match the payload flag, the Else branch
                                ' sets Wiederholen and the AppState flags from payload values
                                ' without computing.
                                If Abbruch = (PayloadReader.ReadInt32(23500) <> 0) Then
                                    Wiederholen = PayloadReader.ReadInt32(23504) <> 0
                                    If Wiederholen Then
                                        ' BAUREIHE is converted with CStr without a DBNull check,
                                        ' so that column must hold a value. The fixed chain that
                                        ' follows is: optimise, apply material defaults, control
                                        ' with a zero Decimal, prepare, optimise again, all on
                                        ' AppState.CompareFan.
                                        AppState.CompareFan.Vorgabe.BAUREIHE = CStr(Datensatz(TextResources.GetResource(13799)))
                                        ' Writes a flag into the same column that decided whether
                                        ' this row is computed.
                                        Datensatz(TextResources.GetResource(13326)) = (PayloadReader.ReadInt32(23508) <> 0)
                                        Tabelle.VentilatorLaufradNummerWählen_LT_optimieren(AppState.CompareFan, PayloadReader.ReadInt32(23512) <> 0, AppState.PriceMatrix, AppState.WeightMatrix)
                                        ConsoleMaterials.ApplyMaterialDefaults(AppState.CompareFan)
                                        Application.DoEvents()
                                        Tabelle.VentilatorLaufradNummerKontrolle_Lueftung(AppState.CompareFan, AppState.FilteredMaterials, AppState.Prices, AppState.ControlCodes, tmpBool, AppState.PathSettings, 0D)
                                        Application.DoEvents()
                                        Tabelle.VentilatorLaufradNummerWählen_LT_aufbereiten(AppState.CompareFan)
                                        Application.DoEvents()
                                        Tabelle.VentilatorLaufradNummerWählen_LT_optimieren(AppState.CompareFan, PayloadReader.ReadInt32(23516) <> 0, AppState.PriceMatrix, AppState.WeightMatrix)
                                        Application.DoEvents()
                                        AppState.IsInitialized = PayloadReader.ReadInt32(23520) <> 0
                                        AppState.ShowDetails = PayloadReader.ReadInt32(23524) <> 0
                                        AppState.IsValid = PayloadReader.ReadInt32(23528) <> 0
                                        With AppState.CompareFan
                                            ' When Konsole.Fehler holds entries beyond a payload
                                            ' bound, strFehler is replaced by a header naming PnNr
                                            ' followed by each entry, each prefixed with resource
                                            ' 3101. The loop starts at a payload index, so leading
                                            ' slots may be skipped. Otherwise the messages
                                            ' gathered after the selection call stay.
                                            If UBound(.Konsole.Fehler, PayloadReader.ReadInt32(23532)) > PayloadReader.ReadInt32(23536) Then
                                                strFehler = TextResources.GetResource(13816) & CStr(AppState.CompareFan.LufttechnischeDaten.PnNr) & TextResources.GetResource(13843)
                                                For I = PayloadReader.ReadInt32(23544) To UBound(.Konsole.Fehler, PayloadReader.ReadInt32(23540)) Step PayloadReader.ReadInt32(23548)
                                                    strFehler = strFehler & TextResources.GetResource(3101) & .Konsole.Fehler(I)
                                                Next
                                            End If
                                        End With
                                        ' Retry rule: strFehler contains resource 13884, with the
                                        ' comparison mode taken from the payload, CheckBox2 is
                                        ' checked, and a tmpBool entry has a given value. Then an
                                        ' entry is changed and the row is tried again with the
                                        ' same Vorgabe. VB's And does not short-circuit, so all
                                        ' three operands are evaluated.
                                        If InStr(strFehler, TextResources.GetResource(13884), CType(PayloadReader.ReadInt32(23552), CompareMethod)) > PayloadReader.ReadInt32(23556) And CheckBox2.Checked And tmpBool(PayloadReader.ReadInt32(23560)) = (PayloadReader.ReadInt32(23564) <> 0) Then
                                            tmpBool(PayloadReader.ReadInt32(23568)) = PayloadReader.ReadInt32(23572) <> 0
                                            Wiederholen = PayloadReader.ReadInt32(23576) <> 0
                                            AppState.UseStandardAir = PayloadReader.ReadInt32(23580) <> 0
                                            AppState.ShowDetails = PayloadReader.ReadInt32(23584) <> 0
                                            AppState.IsValid = PayloadReader.ReadInt32(23588) <> 0
                                        Else
                                            ' Otherwise the result becomes the active fan and is
                                            ' saved. Freigabe comes from CheckBox1 and the
                                            ' gathered text goes into a Konsole.Fehler slot. The
                                            ' record goes into Ds with a user label made of
                                            ' department, a resource separator and user name, and
                                            ' DAT_TABELLE_Aktualisieren then writes Ds for the
                                            ' fan's ID.
                                            AppState.ActiveFan = AppState.CompareFan
                                            If CheckBox1.Checked Then
                                                AppState.ActiveFan.Freigabe = PayloadReader.ReadInt32(23592)
                                            Else
                                                AppState.ActiveFan.Freigabe = PayloadReader.ReadInt32(23596)
                                            End If
                                            AppState.ActiveFan.Konsole.Fehler(PayloadReader.ReadInt32(23600)) = strFehler
                                            Tabelle.DAT_Ventilator_Speichern(Ds, AppState.ActiveFan, AppState.LookupTable, AppState.CurrentUserData.Abteilung & TextResources.GetResource(6208) & AppState.CurrentUserData.Benutzername)
                                            Application.DoEvents()
                                            Ergebnis = Tabelle.DAT_TABELLE_Aktualisieren(Ds, CStr(AppState.ActiveFan.Vorgabe.ID), PayloadReader.ReadInt32(23604) <> 0, AppState.PathSettings)
                                            Application.DoEvents()
                                            ' The first payload code keeps the gathered messages
                                            ' in strFehler, the second replaces them with resource
                                            ' 13955, and any other code with 14010. Case values
                                            ' are tested in order, so if both codes were equal the
                                            ' first would win. The text lands in column 14053 of
                                            ' the bound row, where the grid shows it.
                                            Select Case Ergebnis
                                                Case PayloadReader.ReadInt32(23608)
                                                Case PayloadReader.ReadInt32(23612)
                                                    strFehler = TextResources.GetResource(13955)
                                                Case Else
                                                    strFehler = TextResources.GetResource(14010)
                                            End Select
                                            Datensatz(TextResources.GetResource(14053)) = strFehler
                                        End If
                                    End If
                                Else
                                    ' Ends the row's repeat loop without computing.
                                    Wiederholen = PayloadReader.ReadInt32(23616) <> 0
                                    AppState.UseStandardAir = PayloadReader.ReadInt32(23620) <> 0
                                    AppState.ShowDetails = PayloadReader.ReadInt32(23624) <> 0
                                    AppState.IsValid = PayloadReader.ReadInt32(23628) <> 0
                                End If
                            End While
                        End If
                    End If
                    ' Reset after every row, including skipped ones; the next computed row sets
                    ' the wait cursor again.
                    Me.Cursor = Cursors.Default
                Next
                ' After the last row, or after a stop has skipped the rest, the AppState flags are
                ' set from payload values and both fan slots go back to ReferenceFan. The caption
                ' and Berechnung_Aktiv are restored, and the columns are re-sized to fit the
                ' status texts written during the run.
                AppState.IsInitialized = PayloadReader.ReadInt32(23640) <> 0
                AppState.UseStandardAir = PayloadReader.ReadInt32(23644) <> 0
                AppState.ShowDetails = PayloadReader.ReadInt32(23648) <> 0
                AppState.IsValid = PayloadReader.ReadInt32(23652) <> 0
                AppState.ActiveFan = AppState.ReferenceFan
                AppState.CompareFan = AppState.ReferenceFan
                Button1.Text = TextResources.GetResource(13002)
                Berechnung_Aktiv = PayloadReader.ReadInt32(23656) <> 0
                With DataGridView1
                    .Cursor = Cursors.Default
                    For I = PayloadReader.ReadInt32(23664) To .ColumnCount - PayloadReader.ReadInt32(23660) Step PayloadReader.ReadInt32(23668)
                        .AutoResizeColumn(I)
                    Next
                End With
                Finally
                    Berechnung_Laeuft = False
                End Try
            End If
            ' After a stop click this resets the cursor while the running loop goes on; that loop
            ' sets the wait cursor again at its next computed row.
            Me.Cursor = Cursors.Default
        End Sub

#End Region

    End Class
End Namespace
