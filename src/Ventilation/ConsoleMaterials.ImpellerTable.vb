' Builds a table of impeller and shaft parts in the grid returned by
' SentinelHolder051.Invoke(My.Forms.ItemListForm). It takes material, dimension and per-part
' values from CompareFan.Laufrad and CompareFan.Welle. BuildReport first trims the grid's existing
' rows. It then reuses one string array A: each pass of the main loop fills the slots for the part
' matching counter i, rescales two slots for later counters, formats and blanks numeric slots, and
' adds A as a new row. Afterwards it styles the cells, optionally copies scaled impeller
' dimensions into text boxes, and calls ExportStressTable last. Every index, bound, step and
' factor is read from PayloadReader at a fixed offset.
Namespace Ventilation
Partial Module ConsoleMaterials

    Public Sub BuildReport()

        ' The upper bound is the stored count minus one, so A holds exactly that many slots, one
        ' per value handed to Rows.Add for each row.
        Dim A(PayloadReader.ReadInt32(69560) - 1) As String

        With SentinelHolder051.Invoke(My.Forms.ItemListForm)

            ' Rows are removed one at a time until the count is no longer above the stored
            ' threshold, so rows from an earlier call do not pile up in front of the new ones.
            Do While .Rows.Count > PayloadReader.ReadInt32(69568)
                .Rows.Remove(.Rows(PayloadReader.ReadInt32(69564)))
            Loop
        End With

        Dim i As Int32
        Dim j As Int32

        ' i is the part counter; it picks which branch fills A and is stepped at the bottom of the
        ' loop.
        i = PayloadReader.ReadInt32(69572)
        ' A Do…Loop While runs the body at least once, so one row is added even if the stored
        ' start already exceeds the stored end.
        Do
            ' The branches take their three trailing values from this Gewicht object. Dimension
            ' values come from CompareFan.Laufrad.Masse, which is named in full because it lies
            ' outside the With.
            With CompareFan.Laufrad.Gewicht

                ' Each branch writes the same slot pattern: a caption from Settings.capt, a
                ' material or type text, up to two dimension values, then the o_, m_ and I_ values
                ' of its part. Dimensions a part lacks are written as empty strings. This first
                ' branch instead builds its caption from two captions joined by a resource text
                ' and leaves three slots empty.
                If i = PayloadReader.ReadInt32(69576) Then
                    A(PayloadReader.ReadInt32(69580)) = Settings.capt(PayloadReader.ReadInt32(69584)) & TextResources.GetResource(3527) & Settings.capt(PayloadReader.ReadInt32(69588))
                    A(PayloadReader.ReadInt32(69592)) = ""
                    A(PayloadReader.ReadInt32(69596)) = ""
                    A(PayloadReader.ReadInt32(69600)) = ""
                    A(PayloadReader.ReadInt32(69604)) = CStr(.o_Lr)
                    A(PayloadReader.ReadInt32(69608)) = CStr(.m_Lr)
                    A(PayloadReader.ReadInt32(69612)) = CStr(.I_Lr)

                ElseIf i = PayloadReader.ReadInt32(69616) Then
                    A(PayloadReader.ReadInt32(69620)) = Settings.capt(PayloadReader.ReadInt32(69624))
                    A(PayloadReader.ReadInt32(69628)) = .Mat_N
                    A(PayloadReader.ReadInt32(69632)) = CStr(CompareFan.Laufrad.Masse.Nabe_Typ)
                    A(PayloadReader.ReadInt32(69636)) = CompareFan.Laufrad.Masse.Nabe_Baugroesse
                    A(PayloadReader.ReadInt32(69640)) = CStr(.o_N)
                    A(PayloadReader.ReadInt32(69644)) = CStr(.m_N)
                    A(PayloadReader.ReadInt32(69648)) = CStr(.I_N)

                ElseIf i = PayloadReader.ReadInt32(69652) Then
                    A(PayloadReader.ReadInt32(69656)) = Settings.capt(PayloadReader.ReadInt32(69660))
                    A(PayloadReader.ReadInt32(69664)) = .Mat_T
                    A(PayloadReader.ReadInt32(69668)) = ""
                    A(PayloadReader.ReadInt32(69672)) = CStr(CompareFan.Laufrad.Masse.s_T)
                    A(PayloadReader.ReadInt32(69676)) = CStr(.o_T)
                    A(PayloadReader.ReadInt32(69680)) = CStr(.m_T)
                    A(PayloadReader.ReadInt32(69684)) = CStr(.I_T)

                ElseIf i = PayloadReader.ReadInt32(69688) Then
                    A(PayloadReader.ReadInt32(69692)) = Settings.capt(PayloadReader.ReadInt32(69696))
                    A(PayloadReader.ReadInt32(69700)) = .Mat_Tv
                    A(PayloadReader.ReadInt32(69704)) = CStr(CompareFan.Laufrad.Masse.TS_D2TV)
                    A(PayloadReader.ReadInt32(69708)) = CStr(CompareFan.Laufrad.Masse.s_TV)
                    A(PayloadReader.ReadInt32(69712)) = CStr(.o_Tv)
                    A(PayloadReader.ReadInt32(69716)) = CStr(.m_Tv)
                    A(PayloadReader.ReadInt32(69720)) = CStr(.I_Tv)

                ElseIf i = PayloadReader.ReadInt32(69724) Then
                    A(PayloadReader.ReadInt32(69728)) = Settings.capt(PayloadReader.ReadInt32(69732))
                    A(PayloadReader.ReadInt32(69736)) = .Mat_K
                    A(PayloadReader.ReadInt32(69740)) = CStr(CompareFan.Laufrad.Masse.lK)
                    A(PayloadReader.ReadInt32(69744)) = CStr(CompareFan.Laufrad.Masse.s_K)
                    A(PayloadReader.ReadInt32(69748)) = CStr(.o_K)
                    A(PayloadReader.ReadInt32(69752)) = CStr(.m_K)
                    A(PayloadReader.ReadInt32(69756)) = CStr(.I_K)

                ElseIf i = PayloadReader.ReadInt32(69760) Then
                    A(PayloadReader.ReadInt32(69764)) = Settings.capt(PayloadReader.ReadInt32(69768))
                    A(PayloadReader.ReadInt32(69772)) = .Mat_D
                    A(PayloadReader.ReadInt32(69776)) = ""
                    A(PayloadReader.ReadInt32(69780)) = CStr(CompareFan.Laufrad.Masse.s_D)
                    A(PayloadReader.ReadInt32(69784)) = CStr(.o_D)
                    A(PayloadReader.ReadInt32(69788)) = CStr(.m_D)
                    A(PayloadReader.ReadInt32(69792)) = CStr(.I_D)

                ElseIf i = PayloadReader.ReadInt32(69796) Then
                    A(PayloadReader.ReadInt32(69800)) = Settings.capt(PayloadReader.ReadInt32(69804))
                    A(PayloadReader.ReadInt32(69808)) = .Mat_DR
                    A(PayloadReader.ReadInt32(69812)) = CStr(CompareFan.Laufrad.Masse.bDr)
                    A(PayloadReader.ReadInt32(69816)) = CStr(CompareFan.Laufrad.Masse.s_Dr)
                    A(PayloadReader.ReadInt32(69820)) = CStr(.o_DR)
                    A(PayloadReader.ReadInt32(69824)) = CStr(.m_DR)
                    A(PayloadReader.ReadInt32(69828)) = CStr(.I_DR)

                ElseIf i = PayloadReader.ReadInt32(69832) Then
                    A(PayloadReader.ReadInt32(69836)) = Settings.capt(PayloadReader.ReadInt32(69840))
                    A(PayloadReader.ReadInt32(69844)) = .Mat_Dü
                    A(PayloadReader.ReadInt32(69848)) = ""
                    A(PayloadReader.ReadInt32(69852)) = CStr(CompareFan.Laufrad.Masse.s_Dü)
                    A(PayloadReader.ReadInt32(69856)) = CStr(.o_Dü)
                    A(PayloadReader.ReadInt32(69860)) = CStr(.m_Dü)
                    A(PayloadReader.ReadInt32(69864)) = CStr(.I_Dü)

                ElseIf i = PayloadReader.ReadInt32(69868) Then
                    A(PayloadReader.ReadInt32(69872)) = Settings.capt(PayloadReader.ReadInt32(69876))
                    A(PayloadReader.ReadInt32(69880)) = .Mat_S
                    A(PayloadReader.ReadInt32(69884)) = ""
                    A(PayloadReader.ReadInt32(69888)) = CStr(CompareFan.Laufrad.Masse.s_sch)
                    A(PayloadReader.ReadInt32(69892)) = CStr(.o_S)
                    A(PayloadReader.ReadInt32(69896)) = CStr(.m_S)
                    A(PayloadReader.ReadInt32(69900)) = CStr(.I_S)

                ElseIf i = PayloadReader.ReadInt32(69904) Then
                    A(PayloadReader.ReadInt32(69908)) = Settings.capt(PayloadReader.ReadInt32(69912))
                    A(PayloadReader.ReadInt32(69916)) = .Mat_SRi
                    A(PayloadReader.ReadInt32(69920)) = CStr(CompareFan.Laufrad.Masse.Sr1h)
                    A(PayloadReader.ReadInt32(69924)) = CStr(CompareFan.Laufrad.Masse.Sr1s)
                    A(PayloadReader.ReadInt32(69928)) = CStr(.o_SRi)
                    A(PayloadReader.ReadInt32(69932)) = CStr(.m_SRi)
                    A(PayloadReader.ReadInt32(69936)) = CStr(.I_SRi)

                ElseIf i = PayloadReader.ReadInt32(69940) Then
                    A(PayloadReader.ReadInt32(69944)) = Settings.capt(PayloadReader.ReadInt32(69948))
                    A(PayloadReader.ReadInt32(69952)) = .Mat_SRa
                    A(PayloadReader.ReadInt32(69956)) = CStr(CompareFan.Laufrad.Masse.Sr2h)
                    A(PayloadReader.ReadInt32(69960)) = CStr(CompareFan.Laufrad.Masse.Sr2s)
                    A(PayloadReader.ReadInt32(69964)) = CStr(.o_SRa)
                    A(PayloadReader.ReadInt32(69968)) = CStr(.m_SRa)
                    A(PayloadReader.ReadInt32(69972)) = CStr(.I_SRa)

                ElseIf i = PayloadReader.ReadInt32(69976) Then
                    A(PayloadReader.ReadInt32(69980)) = Settings.capt(PayloadReader.ReadInt32(69984))
                    A(PayloadReader.ReadInt32(69988)) = .Mat_V
                    A(PayloadReader.ReadInt32(69992)) = ""
                    A(PayloadReader.ReadInt32(69996)) = CStr(CompareFan.Laufrad.Masse.s_schV)
                    A(PayloadReader.ReadInt32(70000)) = CStr(.o_V)
                    A(PayloadReader.ReadInt32(70004)) = CStr(.m_V)
                    A(PayloadReader.ReadInt32(70008)) = CStr(.I_V)

                ElseIf i = PayloadReader.ReadInt32(70012) Then
                    'Welle
                    A(PayloadReader.ReadInt32(70016)) = Settings.capt(PayloadReader.ReadInt32(70020))
                    A(PayloadReader.ReadInt32(70024)) = CompareFan.Welle.Mat
                    A(PayloadReader.ReadInt32(70028)) = CStr(CompareFan.Welle.L)
                    A(PayloadReader.ReadInt32(70032)) = CStr(CompareFan.Welle.D)
                    A(PayloadReader.ReadInt32(70036)) = ""
                    A(PayloadReader.ReadInt32(70040)) = CStr(CompareFan.Welle.m)
                    A(PayloadReader.ReadInt32(70044)) = CStr(CompareFan.Welle.I)

                End If


                ' Only counters above the stored threshold get these two slots recomputed: each
                ' target slot is set to the number parsed from a source slot times a stored Single
                ' factor. This runs before the formatting loops, so ParseNumber still sees the raw
                ' CStr text.
                If i > PayloadReader.ReadInt32(70048) Then
                    A(PayloadReader.ReadInt32(70052)) = CStr(ParseNumber(A(PayloadReader.ReadInt32(70056))) * PayloadReader.ReadSingle(70060))
                    A(PayloadReader.ReadInt32(70064)) = CStr(ParseNumber(A(PayloadReader.ReadInt32(70068))) * PayloadReader.ReadSingle(70072))
                End If


                ' Two ranges of slots are normalised by parsing each value and reformatting it
                ' with a format string from TextResources. Every slot in a range goes through
                ' ParseNumber, so the ranges are expected to cover numeric slots.
                For j = PayloadReader.ReadInt32(70076) To PayloadReader.ReadInt32(70084) Step PayloadReader.ReadInt32(70080)
                    A(j) = Format(ParseNumber(A(j)), TextResources.GetResource(3994))
                Next
                For j = PayloadReader.ReadInt32(70088) To PayloadReader.ReadInt32(70096) Step PayloadReader.ReadInt32(70092)
                    A(j) = Format(ParseNumber(A(j)), TextResources.GetResource(24447))
                Next

                ' After formatting, any slot whose parsed value equals the stored Single is
                ' cleared so the cell shows blank. One specific combination of counter and slot is
                ' exempt and keeps its value. The comparison uses the already formatted text, so a
                ' value that formats to the compared number is cleared as well.
                For j = PayloadReader.ReadInt32(70100) To PayloadReader.ReadInt32(70120) Step PayloadReader.ReadInt32(70116)
                    If i = PayloadReader.ReadInt32(70104) And j = PayloadReader.ReadInt32(70108) Then
                    Else
                        If ParseNumber(A(j)) = PayloadReader.ReadSingle(70112) Then A(j) = ""
                    End If
                Next

            End With
            ' A is reused for every row without being cleared, so if a counter value matches no
            ' branch, the slots it does not assign keep the previous row's contents.
            SentinelHolder051.Invoke(My.Forms.ItemListForm).Rows.Add(A)
            ' The counter advances by the stored step, and the loop continues while i is at most
            ' the stored end.
            i = i + PayloadReader.ReadInt32(70124)
        Loop While i <= PayloadReader.ReadInt32(70128)

        ' One row, chosen by a stored index, gets a new Font per cell built from the grid's own
        ' font with a stored FontStyle. Only the cells from the stored start up to Count minus the
        ' stored offset are changed.
        For i = PayloadReader.ReadInt32(70140) To SentinelHolder051.Invoke(My.Forms.ItemListForm).Rows(PayloadReader.ReadInt32(70132)).Cells.Count - PayloadReader.ReadInt32(70136) Step PayloadReader.ReadInt32(70152)
            With SentinelHolder051.Invoke(My.Forms.ItemListForm).Rows(PayloadReader.ReadInt32(70144)).Cells(i).Style
                .Font = New Font(SentinelHolder051.Invoke(My.Forms.ItemListForm).Font, CType(PayloadReader.ReadInt32(70148), FontStyle))
            End With
        Next


        With SentinelHolder051.Invoke(My.Forms.ItemListForm)
            ' The same stored alignment is set on every cell inside the stored column and row
            ' ranges. This runs after all rows are added, so it reaches the new rows too.
            For i = PayloadReader.ReadInt32(70160) To .ColumnCount - PayloadReader.ReadInt32(70156) Step PayloadReader.ReadInt32(70180)
                For j = PayloadReader.ReadInt32(70168) To .RowCount - PayloadReader.ReadInt32(70164) Step PayloadReader.ReadInt32(70176)
                    .Rows(j).Cells(i).Style.Alignment = CType(PayloadReader.ReadInt32(70172), DataGridViewContentAlignment)
                Next
            Next

            ' The wrap mode is set per row through DefaultCellStyle, so it applies to every cell
            ' of those rows.
            For i = PayloadReader.ReadInt32(70188) To .RowCount - PayloadReader.ReadInt32(70184) Step PayloadReader.ReadInt32(70196)
                .Rows(i).DefaultCellStyle.WrapMode = CType(PayloadReader.ReadInt32(70192), DataGridViewTriState)
            Next
        End With


        'Runden der Durchmesser
        With ItemListForm
            ' Only when CheckBox18 is checked are the four impeller dimensions multiplied by
            ' stored integer factors and written to the form's text boxes. Otherwise the boxes
            ' keep their current text.
            If .CheckBox18.Checked Then
                .TxtLrd1s.Text = CStr(CDbl(CompareFan.Laufrad.Masse.D1s * PayloadReader.ReadInt32(70200)))
                .TxtLrd2s.Text = CStr(CDbl(CompareFan.Laufrad.Masse.D2s * PayloadReader.ReadInt32(70204)))
                .TextBoxB1.Text = CStr(CDbl(CompareFan.Laufrad.Masse.b1 * PayloadReader.ReadInt32(70208)))
                .TextBoxB2.Text = CStr(CDbl(CompareFan.Laufrad.Masse.b2 * PayloadReader.ReadInt32(70212)))
            End If
        End With

        ' ExportStressTable runs only after the grid and text boxes have been updated.
        ExportStressTable()

    End Sub

End Module
End Namespace
