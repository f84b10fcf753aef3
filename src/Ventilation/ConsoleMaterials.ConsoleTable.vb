' Rebuilds a weight table in the grid returned by SentinelHolder051.Invoke(My.Forms.ItemListForm),
' using the data under CompareFan.Konsole. FillWeightReport first cuts the grid back to its
' leading rows. It then builds one string array per row index from SZ_EX_Config01 + 1 to
' SZ_EX_Config22, filling it from .Gewicht and .Masse, runs a shared formatting pass on it and
' appends it as a row. Three styling passes follow: one sets italic text, one sets highlighting
' and alignment, and one turns on word wrap. Option Compare Text makes the string comparisons in
' this file, such as the <> "" checks, text comparisons.
Option Compare Text
Imports RVent2.MConstantes

Namespace Ventilation
Partial Module ConsoleMaterials
    ''' <summary>
    ''' Every grid access goes through a fresh SentinelHolder051.Invoke call, so each With block
    ''' works on whatever grid that call returns at that point.
    ''' </summary>
    Public Sub FillWeightReport()
        ' i and b are each used as a row index in some loops and as a column index in others.
        Dim i, b As Integer
        ' SZ_01EX is the upper bound, so the array has SZ_01EX + 1 slots. It is reused for every
        ' row, so each Case must assign every column it relies on, or the previous row's text
        ' carries over.
        Dim txte(SZ_01EX) As String
        With SentinelHolder051.Invoke(My.Forms.ItemListForm)
            ' Removing the row at index SZ_EX_Config01 repeatedly keeps rows 0 to SZ_EX_Config01 -
            ' 1 and deletes everything after them, so repeated calls do not pile up rows. A grid
            ' that already has that many rows or fewer is left unchanged.
            Do While .Rows.Count > SZ_EX_Config01
                .Rows.Remove(.Rows(SZ_EX_Config01))
            Loop
        End With

        ' Eintrag ex
        For i = SZ_EX_Config01 + 1 To SZ_EX_Config22
            ' .Gewicht and .Masse inside the Select both refer to CompareFan.Konsole.
            With CompareFan.Konsole
                ' Each Case fills the same six slots, SZ_EX_ConfigLbl, Gew, Qu, Anz, OSch and MW.
                ' The label comes from Settings.capt, and text values pass through TranslateText
                ' or TextResources.
                Select Case i
                    Case SZ_EX_Config02
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Konti)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_Kon)

                        ' This row has no entry for the Qu and Anz columns, so they are set to
                        ' empty strings rather than left over from the previous row.
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_Kon)
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_Kon)
                    Case SZ_EX_Config03
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Kona)
                        ' The 03 and 04 rows show the fixed resource 3343 in the Gew column
                        ' instead of a translated material, and they leave MW empty.
                        txte(SZ_EX_ConfigGew) = TextResources.GetResource(3343)
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_Kona)
                        txte(SZ_EX_ConfigMW) = ""
                    Case SZ_EX_Config04
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Koni)
                        txte(SZ_EX_ConfigGew) = TextResources.GetResource(3343)
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_Koni)
                        txte(SZ_EX_ConfigMW) = ""
                    Case SZ_EX_Config05
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_KRahmen)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_GRahmen)
                        txte(SZ_EX_ConfigQu) = TranslateText(.Gewicht.Typ_GRahmen)
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_GRahmen)
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_GRahmen)
                    Case SZ_EX_Config06
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_ZKRahmen)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_ZGRahmen)
                        txte(SZ_EX_ConfigQu) = TranslateText(.Gewicht.Typ_ZGRahmen)
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_ZGRahmen)
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_ZGRahmen)
                    Case SZ_EX_Config07
                        ' The label is composed of three parts: capt(SK_Kon), resource 6188 and
                        ' capt(SK_FL). The same pattern is used for the other two-part labels
                        ' below.
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Kon) & TextResources.GetResource(6188) & Settings.capt(SK_FL)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_KonFL)
                        txte(SZ_EX_ConfigQu) = TranslateText(.Gewicht.Typ_KonFL)
                        ' sK is scaled by 1000 before formatting. For example, 0.003 becomes 3 in
                        ' the Anz column.
                        txte(SZ_EX_ConfigAnz) = f3(.Masse.sK * 1000)
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_KonFL)
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_KonFL)
                    Case SZ_EX_Config08
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Verst) & TextResources.GetResource(6188) & Settings.capt(SK_FL)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_VerstFL)
                        txte(SZ_EX_ConfigQu) = TranslateText(.Gewicht.Typ_VerstFL)
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_VerstFL)
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_VerstFL)
                    Case SZ_EX_Config09
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_MotorRa)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_MotorRa)
                        txte(SZ_EX_ConfigQu) = TranslateText(.Gewicht.Typ_MotorRa)
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_MotorRa)
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_MotorRa)
                    Case SZ_EX_Config10

                        ' The values come from .Masse.MotorUnterlage rather than .Gewicht. Anz
                        ' shows U3 × 1000, OSch shows O and MW shows Gew.
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Unterlage) & TextResources.GetResource(6188) & Settings.capt(SK_Motor)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Masse.MotorUnterlage.Typ)
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = f3(.Masse.MotorUnterlage.U3 * 1000)
                        txte(SZ_EX_ConfigOSch) = f3(.Masse.MotorUnterlage.O)
                        txte(SZ_EX_ConfigMW) = f3(.Masse.MotorUnterlage.Gew)
                    Case SZ_EX_Config11
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_LagerKon) & TextResources.GetResource(6188) & Settings.capt(SK_FL)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_LagerKonFL)
                        txte(SZ_EX_ConfigQu) = TranslateText(.Gewicht.Typ_LagerKonFL)
                        txte(SZ_EX_ConfigAnz) = ""
                        ' Only MW is filled for this row. OSch stays empty, so the later highlight
                        ' check depends on MW alone.
                        txte(SZ_EX_ConfigOSch) = ""
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_LagerKonFL)
                    Case SZ_EX_Config12
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Unterlage) & TextResources.GetResource(6188) & Settings.capt(SK_FL)
                        ' Uses the same .Masse.LagerUnterlage fields as the SZ_EX_Config21 row,
                        ' but without that row's Anz check.
                        txte(SZ_EX_ConfigGew) = TranslateText(.Masse.LagerUnterlage.Typ)
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = f3(.Masse.LagerUnterlage.U3 * 1000)
                        txte(SZ_EX_ConfigOSch) = f3(.Masse.LagerUnterlage.O)
                        txte(SZ_EX_ConfigMW) = f3(.Masse.LagerUnterlage.Gew)
                    Case SZ_EX_Config13
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Festlager)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Masse.Festlager.Lager)
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = ""
                        txte(SZ_EX_ConfigMW) = f3(.Masse.Festlager.Gew)
                    Case SZ_EX_Config14
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_KScheibe)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Typ_KScheibe)
                        ' Qu is built by joining resource 42822, the trimmed f3 of DKs × 1000,
                        ' resource 11031 and the trimmed f3 of bKs × 1000. Trim removes any
                        ' leading or trailing spaces from f3's output so none end up inside the
                        ' combined text.
                        txte(SZ_EX_ConfigQu) = TextResources.GetResource(42822) & Trim(f3(.Masse.DKs * 1000)) & TextResources.GetResource(11031) & Trim(f3(.Masse.bKs * 1000))
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_KScheibe)
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_KScheibe)
                    Case SZ_EX_Config15
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Faltenbalg)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Masse.Kupplung.Typ)
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = ""
                        txte(SZ_EX_ConfigMW) = f3(.Masse.Kupplung.Gew)
                    Case SZ_EX_Config16
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Riemenantrieb)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Masse.Riemenantrieb.Typ)
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = ""
                        txte(SZ_EX_ConfigMW) = f3(.Masse.Riemenantrieb.Gew)
                    Case SZ_EX_Config17
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Spannschiene)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Masse.Spannschiene.Typ)
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = ""
                        txte(SZ_EX_ConfigMW) = f3(.Masse.Spannschiene.Gew)
                    Case SZ_EX_Config18
                        ' The LL rows from here on mirror the FL rows above with the LL fields of
                        ' .Gewicht. This row reuses the same sK × 1000 value as the FL row.
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Kon) & TextResources.GetResource(6188) & Settings.capt(SK_LL)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_KonLL)
                        txte(SZ_EX_ConfigQu) = TranslateText(.Gewicht.Typ_KonLL)
                        txte(SZ_EX_ConfigAnz) = f3(.Masse.sK * 1000)
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_KonLL)
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_KonLL)
                    Case SZ_EX_Config19
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Verst) & TextResources.GetResource(6188) & Settings.capt(SK_LL)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_VerstLL)
                        txte(SZ_EX_ConfigQu) = TranslateText(.Gewicht.Typ_VerstLL)
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = f3(.Gewicht.o_VerstLL)
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_VerstLL)
                    Case SZ_EX_Config20
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_LagerKon) & TextResources.GetResource(6188) & Settings.capt(SK_LL)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Gewicht.Mat_LagerKonLL)
                        txte(SZ_EX_ConfigQu) = TranslateText(.Gewicht.Typ_LagerKonLL)
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = ""
                        txte(SZ_EX_ConfigMW) = f3(.Gewicht.m_LagerKonLL)
                    Case SZ_EX_Config21
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Unterlage) & TextResources.GetResource(6188) & Settings.capt(SK_LL)

                        ' The support data is shown only when LagerUnterlage.Anz equals G_NO.
                        ' Otherwise the row keeps its label and every value column is cleared.
                        If .Masse.LagerUnterlage.Anz = G_NO Then
                            txte(SZ_EX_ConfigGew) = TranslateText(.Masse.LagerUnterlage.Typ)
                            txte(SZ_EX_ConfigQu) = ""
                            txte(SZ_EX_ConfigAnz) = f3(.Masse.LagerUnterlage.U3 * 1000)
                            txte(SZ_EX_ConfigOSch) = f3(.Masse.LagerUnterlage.O)
                            txte(SZ_EX_ConfigMW) = f3(.Masse.LagerUnterlage.Gew)
                        Else
                            txte(SZ_EX_ConfigGew) = ""
                            txte(SZ_EX_ConfigQu) = ""
                            txte(SZ_EX_ConfigAnz) = ""
                            txte(SZ_EX_ConfigOSch) = ""
                            txte(SZ_EX_ConfigMW) = ""
                        End If
                    Case SZ_EX_Config22
                        ' Last row of the loop. After it, the grid holds the kept leading rows
                        ' plus one row per index that was processed.
                        txte(SZ_EX_ConfigLbl) = Settings.capt(SK_Loslager)
                        txte(SZ_EX_ConfigGew) = TranslateText(.Masse.Loslager.Lager)
                        txte(SZ_EX_ConfigQu) = ""
                        txte(SZ_EX_ConfigAnz) = ""
                        txte(SZ_EX_ConfigOSch) = ""
                        txte(SZ_EX_ConfigMW) = f3(.Masse.Loslager.Gew)

                End Select

                ' Übernehmen der txte nach config
                For b = SZ_EX_Config04_D3 To SZ_EX_Config04_D6
                    ' Slots SZ_EX_Config04_D3 to D6 are parsed back with ParseNumber and
                    ' re-formatted with the format string from resource 3994, so each of them
                    ' leaves this pass as formatted text.
                    txte(b) = Format(ParseNumber(txte(b)), TextResources.GetResource(3994))
                Next
                ' Slot D7 is always overwritten with aq of the parsed D2 value, replacing whatever
                ' the Case assigned there.
                txte(SZ_EX_Config04_D7) = aq(ParseNumber(txte(SZ_EX_Config04_D2)))
                For b = SZ_EX_Config04_D8 To SZ_EX_Config04_D9
                    ' A zero in D8 or D9 is shown as an empty cell instead of a 0.
                    If ParseNumber(txte(b)) = 0 Then txte(b) = ""
                Next
                ' This wrapping must come after the formatting loop. If it came first, ParseNumber
                ' would be reading the wrapped text instead of the bare number. Only the
                ' SZ_EX_Config14 row gets resources 42827 and 27242 around its D3 value.
                If i = SZ_EX_Config14 Then txte(SZ_EX_Config04_D3) = TextResources.GetResource(42827) & txte(SZ_EX_Config04_D3).Trim() & TextResources.GetResource(27242)
                ' The array's current strings become the new row's cell values. The array itself
                ' is then refilled for the next index.
                SentinelHolder051.Invoke(My.Forms.ItemListForm).Rows.Add(txte)
            End With
        Next i

        With SentinelHolder051.Invoke(My.Forms.ItemListForm)
            ' Every cell in the row at index SZ_EX_ConfigColHeaders - 3 gets an italic version of
            ' the grid's own font.
            For i = 0 To .Rows(SZ_EX_ConfigColHeaders - 3).Cells.Count - 1
                .Rows(SZ_EX_ConfigColHeaders - 3).Cells(i).Style.Font = New Font(.Font, FontStyle.Italic)
            Next
        End With


        'OPTIONALE EXMOT-Inhalte anpassen
        'this dataGrid
        With SentinelHolder051.Invoke(My.Forms.ItemListForm)
            ' Only rows from SZ_EX_Config02 + 1 up to RowCount - SZ_EX_Config01 are styled, so the
            ' first rows and the last rows of that offset are skipped.
            For b = SZ_EX_Config02 + 1 To .RowCount - SZ_EX_Config01
                ' Value is an Object. Comparing it with "" treats an empty cell (Nothing) as
                ' empty, so a row is highlighted only if OSch or MW actually holds text.
                If .Rows(b).Cells(SZ_EX_ConfigOSch).Value <> "" Or .Rows(b).Cells(SZ_EX_ConfigMW).Value <> "" Then
                    For i = SZ_EX_ConfigColHeaders To .ColumnCount - SZ_EX_ConfigEx_E2
                        ' The highlight covers columns SZ_EX_ConfigColHeaders through ColumnCount
                        ' - SZ_EX_ConfigEx_E2.
                        .Rows(b).Cells(i).Style.BackColor = Color.LightYellow
                    Next
                End If

                ' Right alignment is applied to every row in the range, whether or not it is
                ' highlighted, from column SZ_EX_ConfigOSch to ColumnCount - SZ_EX_ConfigEx_E1.
                For i = SZ_EX_ConfigOSch To .ColumnCount - SZ_EX_ConfigEx_E1
                    .Rows(b).Cells(i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                Next

            Next
        End With

        'this dataGrid
        With SentinelHolder051.Invoke(My.Forms.ItemListForm)
            ' Word wrap is turned on for every row from index SZ_EX_ConfigColHeaders to the last
            ' row, which includes the rows appended above.
            For i = SZ_EX_ConfigColHeaders To .RowCount - 1
                .Rows(i).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Next

        End With

    End Sub
End Module
End Namespace
