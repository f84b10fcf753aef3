' Fills the grid on ItemListForm with one row per housing part, plus the intake box and summary
' rows, taking captions, materials, thicknesses, surfaces and masses from AppState.CompareFan.
' BuildMaterialGrid first removes old rows. It then builds each row in one shared string array
' Zei_Capt, formats its numeric cells, blanks zero values and appends it to the grid. Because the
' array is reused, a slot that the current index does not write keeps the previous row's value.
' Loop bounds, slot indices, factors and styles all come from PayloadReader at fixed offsets, so
' the grid layout follows those stored values.
Option Strict Off
Option Explicit On

Imports RVent2
Imports System.Math
Imports PdfSharp


Namespace Ventilation
Partial Module ConsoleMaterials

    ''' <summary>
    ''' Meant to be called whenever the grid must be rebuilt; it clears old rows itself before
    ''' adding new ones.
    ''' </summary>
    Public Sub BuildMaterialGrid()
        'In dieser Sub werden die Materialzeilen in das Datagridview geschrieben und formatiert.


        Dim i, k As Integer
        ' The array holds one value per grid column; VB array bounds are upper indices, which is
        ' why one is subtracted from the stored column count.
        Dim Zei_Capt(PayloadReader.ReadInt32(70472) - 1) As String

        ' This local is used only for clearing rows; later code calls SentinelHolder051.Invoke
        ' again each time it needs the grid.
        Dim dgv_capt = SentinelHolder051.Invoke(My.Forms.ItemListForm)

        ' Removes the row at a stored index until the count falls to a stored limit, so repeated
        ' calls do not pile up rows; if the grid already has that many rows or fewer, nothing is
        ' removed.
        Do While dgv_capt.Rows.Count > PayloadReader.ReadInt32(70480)
            dgv_capt.Rows.Remove(dgv_capt.Rows(PayloadReader.ReadInt32(70476)))
        Loop
        ' The reference is dropped here because all later access goes through Invoke.
        dgv_capt = Nothing

        ' Each value of i selects at most one branch of the ElseIf chain below; an index matching
        ' no branch reuses the array contents left from the previous row.
        For i = PayloadReader.ReadInt32(70484) To PayloadReader.ReadInt32(70956) Step PayloadReader.ReadInt32(70952)

            With AppState.CompareFan.Gehäuse.Gewicht
                If i = PayloadReader.ReadInt32(70488) Then
                    ' Material Gehäuse
                    Zei_Capt(PayloadReader.ReadInt32(70492)) = AppState.Settings.capt(PayloadReader.ReadInt32(70496))
                    Zei_Capt(PayloadReader.ReadInt32(70500)) = .Mat_Geh
                    Zei_Capt(PayloadReader.ReadInt32(70504)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70508)) = ""
                    ' This housing row reports surface and mass including the intake box, so its
                    ' figures are totals of both.
                    Zei_Capt(PayloadReader.ReadInt32(70512)) = CStr(.o_Geh + AppState.CompareFan.Ansaugkasten.Masse.O)
                    Zei_Capt(PayloadReader.ReadInt32(70516)) = CStr(.m_Geh + AppState.CompareFan.Ansaugkasten.Masse.m)
                ElseIf i = PayloadReader.ReadInt32(70520) Then
                    'Material Gehäuse Aussengehäuse
                    Zei_Capt(PayloadReader.ReadInt32(70524)) = AppState.Settings.capt(PayloadReader.ReadInt32(70528))
                    Zei_Capt(PayloadReader.ReadInt32(70532)) = .Mat_Geha
                    Zei_Capt(PayloadReader.ReadInt32(70536)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70540)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70544)) = CStr(.o_Geha)
                    Zei_Capt(PayloadReader.ReadInt32(70548)) = CStr(.m_Geha)
                ElseIf i = PayloadReader.ReadInt32(70552) Then
                    'Material Gehäuse Innengehäuse
                    Zei_Capt(PayloadReader.ReadInt32(70556)) = AppState.Settings.capt(PayloadReader.ReadInt32(70560))
                    Zei_Capt(PayloadReader.ReadInt32(70564)) = .Mat_Gehi
                    Zei_Capt(PayloadReader.ReadInt32(70568)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70572)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70576)) = CStr(.o_Gehi)
                    Zei_Capt(PayloadReader.ReadInt32(70580)) = CStr(.m_Gehi)
                ElseIf i = PayloadReader.ReadInt32(70584) Then
                    'Material Gehäuse Innengehäuse schallgedämmt
                    Zei_Capt(PayloadReader.ReadInt32(70588)) = AppState.Settings.capt(PayloadReader.ReadInt32(70592))
                    Zei_Capt(PayloadReader.ReadInt32(70596)) = .Mat_Gehiso
                    Zei_Capt(PayloadReader.ReadInt32(70600)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70604)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70608)) = CStr(.o_Gehiso)
                    Zei_Capt(PayloadReader.ReadInt32(70612)) = CStr(.m_Gehiso)
                ElseIf i = PayloadReader.ReadInt32(70616) Then
                    'Gegenvorhang
                    Zei_Capt(PayloadReader.ReadInt32(70620)) = AppState.Settings.capt(PayloadReader.ReadInt32(70624))
                    Zei_Capt(PayloadReader.ReadInt32(70628)) = .Mat_GV
                    Zei_Capt(PayloadReader.ReadInt32(70632)) = ""
                    ' Only parts with a thickness value in Gehäuse.Masse fill this column; the
                    ' other branches set it to an empty string, which the formatting loop turns
                    ' into a formatted number and the zero pass can blank again.
                    Zei_Capt(PayloadReader.ReadInt32(70636)) = CStr(AppState.CompareFan.Gehäuse.Masse.sGV)
                    Zei_Capt(PayloadReader.ReadInt32(70640)) = CStr(.o_GV)
                    Zei_Capt(PayloadReader.ReadInt32(70644)) = CStr(.m_GV)
                ElseIf i = PayloadReader.ReadInt32(70648) Then
                    'Gegenrahmen
                    Zei_Capt(PayloadReader.ReadInt32(70652)) = AppState.Settings.capt(PayloadReader.ReadInt32(70656))
                    Zei_Capt(PayloadReader.ReadInt32(70660)) = .Mat_GR
                    Zei_Capt(PayloadReader.ReadInt32(70664)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70668)) = CStr(AppState.CompareFan.Gehäuse.Masse.sGR)
                    Zei_Capt(PayloadReader.ReadInt32(70672)) = CStr(.o_GR)
                    Zei_Capt(PayloadReader.ReadInt32(70676)) = CStr(.m_GR)
                ElseIf i = PayloadReader.ReadInt32(70680) Then
                    'Gegenseiten
                    Zei_Capt(PayloadReader.ReadInt32(70684)) = AppState.Settings.capt(PayloadReader.ReadInt32(70688))
                    Zei_Capt(PayloadReader.ReadInt32(70692)) = .Mat_GS
                    Zei_Capt(PayloadReader.ReadInt32(70696)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70700)) = CStr(AppState.CompareFan.Gehäuse.Masse.sSp)
                    Zei_Capt(PayloadReader.ReadInt32(70704)) = CStr(.o_GS)
                    Zei_Capt(PayloadReader.ReadInt32(70708)) = CStr(.m_GS)
                ElseIf i = PayloadReader.ReadInt32(70712) Then
                    'Gegendeckel
                    Zei_Capt(PayloadReader.ReadInt32(70716)) = AppState.Settings.capt(PayloadReader.ReadInt32(70720))
                    Zei_Capt(PayloadReader.ReadInt32(70724)) = .Mat_GD
                    Zei_Capt(PayloadReader.ReadInt32(70728)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70732)) = CStr(AppState.CompareFan.Gehäuse.Masse.sGD)
                    Zei_Capt(PayloadReader.ReadInt32(70736)) = CStr(.o_GD)
                    Zei_Capt(PayloadReader.ReadInt32(70740)) = CStr(.m_GD)
                ElseIf i = PayloadReader.ReadInt32(70744) Then
                    'Gegenboden
                    Zei_Capt(PayloadReader.ReadInt32(70748)) = AppState.Settings.capt(PayloadReader.ReadInt32(70752))
                    Zei_Capt(PayloadReader.ReadInt32(70756)) = .Mat_AZ
                    Zei_Capt(PayloadReader.ReadInt32(70760)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70764)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70768)) = CStr(.o_AZ)
                    Zei_Capt(PayloadReader.ReadInt32(70772)) = CStr(.m_AZ)
                ElseIf i = PayloadReader.ReadInt32(70776) Then
                    'Gegenvorstreifen
                    Zei_Capt(PayloadReader.ReadInt32(70780)) = AppState.Settings.capt(PayloadReader.ReadInt32(70784))
                    Zei_Capt(PayloadReader.ReadInt32(70788)) = .Mat_Gvst
                    Zei_Capt(PayloadReader.ReadInt32(70792)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70796)) = CStr(AppState.CompareFan.Gehäuse.Masse.bGvst)
                    Zei_Capt(PayloadReader.ReadInt32(70800)) = CStr(.o_Gvst)
                    Zei_Capt(PayloadReader.ReadInt32(70804)) = CStr(.m_Gvst)
                ElseIf i = PayloadReader.ReadInt32(70808) Then
                    'Gegentragfelge
                    Zei_Capt(PayloadReader.ReadInt32(70812)) = AppState.Settings.capt(PayloadReader.ReadInt32(70816))
                    Zei_Capt(PayloadReader.ReadInt32(70820)) = .Mat_GTfl
                    Zei_Capt(PayloadReader.ReadInt32(70824)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70828)) = CStr(AppState.CompareFan.Gehäuse.Masse.bGTfl)
                    ' Unlike every other cell, this one is built as text from two formatted
                    ' surface values joined by a resource string.
                    Zei_Capt(PayloadReader.ReadInt32(70832)) = Format(AppState.ToDouble(.o_GTfl), TextResources.GetResource(3994)) & TextResources.GetResource(3101) & Format(AppState.ToDouble(.o_GTfl_red), TextResources.GetResource(3994))
                    Zei_Capt(PayloadReader.ReadInt32(70836)) = CStr(.m_GTfl)
                End If
            End With

            'Ansaugkasten
            If i = PayloadReader.ReadInt32(70840) Then
                ' The intake box is tested in its own If, outside the housing ElseIf chain, and
                ' reads its material data from Ansaugkasten.Masse.
                With AppState.CompareFan.Ansaugkasten.Masse
                    Zei_Capt(PayloadReader.ReadInt32(70844)) = AppState.Settings.capt(PayloadReader.ReadInt32(70848))
                    Zei_Capt(PayloadReader.ReadInt32(70852)) = .Mat
                    Zei_Capt(PayloadReader.ReadInt32(70856)) = ""
                    Zei_Capt(PayloadReader.ReadInt32(70860)) = CStr(.s)
                    Zei_Capt(PayloadReader.ReadInt32(70864)) = CStr(.O)
                    Zei_Capt(PayloadReader.ReadInt32(70868)) = CStr(.m)
                End With
            End If

            'Zusammenfassung
            If i > PayloadReader.ReadInt32(70872) Then
                ' For any index above the stored threshold, two slots are recomputed from other
                ' slots multiplied by stored factors. Since the array still holds the previous
                ' row, these rows derive from the last filled row. With a factor f, a source cell
                ' of "12.5" becomes the text of 12.5 × f.
                Zei_Capt(PayloadReader.ReadInt32(70876)) = CStr(AppState.ToDouble(Zei_Capt(PayloadReader.ReadInt32(70880))) * PayloadReader.ReadSingle(70884))
                Zei_Capt(PayloadReader.ReadInt32(70888)) = CStr(AppState.ToDouble(Zei_Capt(PayloadReader.ReadInt32(70892))) * PayloadReader.ReadSingle(70896))
            End If

            ' Füllt die Zellen
            For k = PayloadReader.ReadInt32(70900) To PayloadReader.ReadInt32(70916) Step PayloadReader.ReadInt32(70912)
                If (i = PayloadReader.ReadInt32(70904)) And (k = PayloadReader.ReadInt32(70908)) Then
                Else
                    Zei_Capt(k) = Format(AppState.ToDouble(Zei_Capt(k)), TextResources.GetResource(3994))
                End If
            Next k

            ' Nullwerte leeren
            For k = PayloadReader.ReadInt32(70920) To PayloadReader.ReadInt32(70948) Step PayloadReader.ReadInt32(70944)
                If (i = PayloadReader.ReadInt32(70924)) And (k = PayloadReader.ReadInt32(70928)) Then
                    If Val(Zei_Capt(k)) = PayloadReader.ReadDouble(70932) Then Zei_Capt(k) = ""
                Else
                    If AppState.ToDouble(Zei_Capt(k)) = PayloadReader.ReadSingle(70940) Then Zei_Capt(k) = ""
                End If
            Next k

            ' Appends the current array contents as a new row; the next iteration then overwrites
            ' the same array.
            SentinelHolder051.Invoke(My.Forms.ItemListForm).Rows.Add(Zei_Capt)
        Next i

        ' Applies a stored font style to the cells of one stored row by building a new Font from
        ' the grid's font. That row must exist, so the outer loop must have added enough rows
        ' first.
        For i = PayloadReader.ReadInt32(70968) To SentinelHolder051.Invoke(My.Forms.ItemListForm).Rows(PayloadReader.ReadInt32(70960)).Cells.Count - PayloadReader.ReadInt32(70964) Step PayloadReader.ReadInt32(70980)
            With SentinelHolder051.Invoke(My.Forms.ItemListForm).Rows(PayloadReader.ReadInt32(70972)).Cells(i).Style
                .Font = New Font(SentinelHolder051.Invoke(My.Forms.ItemListForm).Font, CType(PayloadReader.ReadInt32(70976), FontStyle))
            End With
        Next i

        With SentinelHolder051.Invoke(My.Forms.ItemListForm)
            ' Applies the same stored alignment to every cell inside the stored column and row
            ' bounds, so rows added earlier and the new ones look alike.
            For i = PayloadReader.ReadInt32(70988) To .ColumnCount - PayloadReader.ReadInt32(70984) Step PayloadReader.ReadInt32(71008)
                For k = PayloadReader.ReadInt32(70996) To .RowCount - PayloadReader.ReadInt32(70992) Step PayloadReader.ReadInt32(71004)
                    .Rows(k).Cells(i).Style.Alignment = CType(PayloadReader.ReadInt32(71000), DataGridViewContentAlignment)
                Next k
            Next i

            ' Sets a stored wrap mode as each row's default cell style, which also covers cells
            ' given no explicit wrap setting.
            For i = PayloadReader.ReadInt32(71016) To .RowCount - PayloadReader.ReadInt32(71012) Step PayloadReader.ReadInt32(71024)
                .Rows(i).DefaultCellStyle.WrapMode = CType(PayloadReader.ReadInt32(71020), DataGridViewTriState)
            Next i
        End With

    End Sub

End Module
End Namespace
