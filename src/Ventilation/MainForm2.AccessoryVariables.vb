' Fills name/value rows for the arrays of _cadDataItems from the Z_Prop and Zub_List data of one
' CadListItems entry. It first counts the Z_Prop rows that pass a filter, then grows five parallel
' string arrays to fit, then appends one LBPVariable/CADVariable/CADWert triple per exported
' value. Loop bounds, steps, the indexes into _cadDataItems and the numbers it compares against
' come from PayloadReader, and every label and matched text comes from TextResources. The order
' matters: the counting runs before the resize because the new array length uses those counts, and
' the resize runs before any write because every write indexes at the shared cursor anz. When
' Zubehor_Fehler does not match, only three summary rows are written.
Namespace Ventilation
    Partial Friend Class MainForm2
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Takes no arguments and returns nothing. Its inputs are CadListItems, _cadDataItems and
        ''' the PayloadReader and TextResources values. Its outputs are the grown and filled arrays
        ''' on _cadDataItems, the new Zub_Nr, and any Z_Prop cells that Zone rewrites.
        ''' </summary>
        Private Sub BuildAccessoryTables()
            Dim anz As Integer = PayloadReader.ReadInt32(30680)

            ' Every member reached through a leading dot below (Z_Prop, Zub_List, Zub_Nr,
            ' Zubehor_Fehler) belongs to the one CadListItems entry chosen here. The writes to
            ' .Zub_Nr and the Zone calls on .Z_Prop change that entry.
            With CadListItems(PayloadReader.ReadInt32(30684))
                ' The Z_Prop rows are scanned only when Zubehor_Fehler equals this value.
                ' Otherwise the Else branch sizes the arrays for a Zub_Nr read from PayloadReader
                ' and writes three summary rows whose values are not counted from the data.
                If .Zubehor_Fehler = PayloadReader.ReadInt32(30688) Then
                    Dim zeile, anzahl1, pos, anzahl3, nummer, zeichen, modus As Integer
                    Dim wert, teil, ergebnis, praefix As String
                    ' lbpDateien maps a column number pos to the label part of a CADVariable name.
                    ' Any pos used as an index must lie inside its bounds. An index outside the
                    ' eleven slots filled here yields a Nothing label.
                    Dim lbpDateien(PayloadReader.ReadInt32(30692) - 1) As String
                    lbpDateien(PayloadReader.ReadInt32(30696)) = TextResources.GetResource(16144)
                    lbpDateien(PayloadReader.ReadInt32(30700)) = TextResources.GetResource(16155)
                    lbpDateien(PayloadReader.ReadInt32(30704)) = TextResources.GetResource(16172)
                    lbpDateien(PayloadReader.ReadInt32(30708)) = TextResources.GetResource(16185)
                    lbpDateien(PayloadReader.ReadInt32(30712)) = TextResources.GetResource(16194)
                    lbpDateien(PayloadReader.ReadInt32(30716)) = TextResources.GetResource(16211)
                    lbpDateien(PayloadReader.ReadInt32(30720)) = TextResources.GetResource(16224)
                    lbpDateien(PayloadReader.ReadInt32(30724)) = TextResources.GetResource(16233)
                    lbpDateien(PayloadReader.ReadInt32(30728)) = TextResources.GetResource(16246)
                    lbpDateien(PayloadReader.ReadInt32(30732)) = TextResources.GetResource(16265)
                    lbpDateien(PayloadReader.ReadInt32(30736)) = TextResources.GetResource(16284)

                    ' modus selects which of anzahl1 and anzahl3 the first pass adds to. pos
                    ' counts the rows of the second pass before it is reused as a column loop
                    ' variable further down.
                    modus = PayloadReader.ReadInt32(30740)
                    anzahl1 = PayloadReader.ReadInt32(30744)
                    anzahl3 = PayloadReader.ReadInt32(30748)
                    pos = PayloadReader.ReadInt32(30752)

                    ' First pass. A row zeile counts only when the result of comparing its
                    ' filter-column cell with TextResources(561) through SingletonHolder0102
                    ' differs from the PayloadReader value.
                    For zeile = PayloadReader.ReadInt32(30756) To PayloadReader.ReadInt32(30812) Step PayloadReader.ReadInt32(30808)
                        If SingletonHolder0102.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(30760), zeile), TextResources.GetResource(561), PayloadReader.ReadInt32(30764) <> 0) <> PayloadReader.ReadInt32(30768) Then
                            ' modus can switch only while it still equals the compared value, and
                            ' only on a row whose other column, made numeric by
                            ' InstanceHolder1292, meets the double test. So if the new value
                            ' differs from the compared one, the switch happens at most once: rows
                            ' before that row go to one counter and later rows to the other. For
                            ' example, with qualifying rows 1 to 5, unit increments and the switch
                            ' at row 3, the two counters grow by 2 and 3.
                            If (If(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(30772), zeile)) = PayloadReader.ReadDouble(30776), 1, 0) = PayloadReader.ReadInt32(30784)) And modus = PayloadReader.ReadInt32(30788) Then modus = PayloadReader.ReadInt32(30792)
                            If modus = PayloadReader.ReadInt32(30796) Then
                                anzahl1 = anzahl1 + PayloadReader.ReadInt32(30800)
                            Else
                                anzahl3 = anzahl3 + PayloadReader.ReadInt32(30804)
                            End If
                        End If
                    Next

                    ' Second pass. It applies the same filter-column comparison over its own row
                    ' range, counts into pos, and does not split by modus.
                    For zeile = PayloadReader.ReadInt32(30816) To PayloadReader.ReadInt32(30840) Step PayloadReader.ReadInt32(30836)
                        If SingletonHolder0102.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(30820), zeile), TextResources.GetResource(561), PayloadReader.ReadInt32(30824) <> 0) <> PayloadReader.ReadInt32(30828) Then pos = pos + PayloadReader.ReadInt32(30832)
                    Next

                    ' Zub_Nr is the total of the three counters. It is stored on the entry and
                    ' drives the array growth just below.
                    .Zub_Nr = anzahl1 + pos + anzahl3
                    ' anz comes from SentinelHolder141 on one CADWert array plus an offset. It is
                    ' the base from which all new rows of this method are placed.
                    anz = SentinelHolder141.Invoke(_cadDataItems(PayloadReader.ReadInt32(30844)).CADWert, PayloadReader.ReadInt32(30848)) + PayloadReader.ReadInt32(30852)

                    ' Each array is passed to InstanceHolder011 together with a new String array
                    ' whose upper bound is anz + Zub_Nr * k + c - 1, and the result is cast back
                    ' to String(). The length must cover the three summary rows plus every row the
                    ' later passes write, because each write indexes at the advancing anz and an
                    ' index past the end throws IndexOutOfRangeException. For example, anz = 10
                    ' and Zub_Nr = 4 give 10 + 4k + c slots.
                    _cadDataItems(PayloadReader.ReadInt32(30856)).LBPVariable = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(30856)).LBPVariable, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(30860) + PayloadReader.ReadInt32(30864) - 1) {}), String())
                    _cadDataItems(PayloadReader.ReadInt32(30868)).CADVariable = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(30868)).CADVariable, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(30872) + PayloadReader.ReadInt32(30876) - 1) {}), String())
                    _cadDataItems(PayloadReader.ReadInt32(30880)).CADWert = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(30880)).CADWert, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(30884) + PayloadReader.ReadInt32(30888) - 1) {}), String())
                    ' TabellenName and FeldName are grown by the same rule, so all five arrays
                    ' stay index-aligned even though this method writes only the first three.
                    _cadDataItems(PayloadReader.ReadInt32(30892)).TabellenName = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(30892)).TabellenName, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(30896) + PayloadReader.ReadInt32(30900) - 1) {}), String())
                    _cadDataItems(PayloadReader.ReadInt32(30904)).FeldName = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(30904)).FeldName, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(30908) + PayloadReader.ReadInt32(30912) - 1) {}), String())

                    ' These two PayloadReader adjustments set anz just before the first summary
                    ' slot. From here each new row first advances anz and then writes all three
                    ' arrays at that same index.
                    anz = anz - PayloadReader.ReadInt32(30916)
                    anz = anz + PayloadReader.ReadInt32(30920)
                    ' Every row written in this method gets the same LBPVariable text,
                    ' TextResources(15951). Here CADVariable takes a fixed label and CADWert takes
                    ' anzahl1 as text, via SingletonHolder133 and TextFormatter. The next two rows
                    ' do the same for pos and anzahl3.
                    _cadDataItems(PayloadReader.ReadInt32(30924)).LBPVariable(anz) = TextResources.GetResource(15951)
                    _cadDataItems(PayloadReader.ReadInt32(30928)).CADVariable(anz) = TextResources.GetResource(16301)
                    _cadDataItems(PayloadReader.ReadInt32(30932)).CADWert(anz) = TextFormatter.Invoke(SingletonHolder133.Invoke(anzahl1))
                    anz = anz + PayloadReader.ReadInt32(30936)
                    _cadDataItems(PayloadReader.ReadInt32(30940)).LBPVariable(anz) = TextResources.GetResource(15951)
                    _cadDataItems(PayloadReader.ReadInt32(30944)).CADVariable(anz) = TextResources.GetResource(16314)
                    _cadDataItems(PayloadReader.ReadInt32(30948)).CADWert(anz) = TextFormatter.Invoke(SingletonHolder133.Invoke(pos))
                    anz = anz + PayloadReader.ReadInt32(30952)
                    _cadDataItems(PayloadReader.ReadInt32(30956)).LBPVariable(anz) = TextResources.GetResource(15951)
                    _cadDataItems(PayloadReader.ReadInt32(30960)).CADVariable(anz) = TextResources.GetResource(16327)
                    _cadDataItems(PayloadReader.ReadInt32(30964)).CADWert(anz) = TextFormatter.Invoke(SingletonHolder133.Invoke(anzahl3))

                    ' Third pass. modus and nummer are reset so that the group split and the
                    ' running number restart, separately from the counts above.
                    modus = PayloadReader.ReadInt32(30968)
                    nummer = PayloadReader.ReadInt32(30972)

                    ' For each qualifying row, this pass writes two Zub_List rows, then one row
                    ' per mapped column that passes the check, then one row per column carrying
                    ' the TextResources(3098) text. All of them are named with that row's praefix.
                    For zeile = PayloadReader.ReadInt32(30976) To PayloadReader.ReadInt32(31360) Step PayloadReader.ReadInt32(31356)
                        If SingletonHolder0102.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(30980), zeile), TextResources.GetResource(561), PayloadReader.ReadInt32(30984) <> 0) <> PayloadReader.ReadInt32(30988) Then
                            ' Uses the same kind of switch test as the first pass. nummer is reset
                            ' when modus switches, so each group is numbered from its own start.
                            If (If(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(30992), zeile)) = PayloadReader.ReadDouble(30996), 1, 0) = PayloadReader.ReadInt32(31004)) And modus = PayloadReader.ReadInt32(31008) Then
                                modus = PayloadReader.ReadInt32(31012)
                                nummer = PayloadReader.ReadInt32(31016)
                            End If
                            ' praefix is one of two TextResources texts, chosen by modus, so rows
                            ' before and after the switch get different name prefixes.
                            If modus = PayloadReader.ReadInt32(31020) Then
                                praefix = TextResources.GetResource(16340)
                            Else
                                praefix = TextResources.GetResource(16345)
                            End If
                            ' nummer is raised before it is used. With a start of 0 and a step of
                            ' 1, a group numbers its rows 1, 2, 3.
                            nummer = nummer + PayloadReader.ReadInt32(31024)
                            praefix = SelfHolder110.FormatText(praefix, TextFormatter.Invoke(SingletonHolder133.Invoke(nummer)))

                            ' The lookup takes two steps. The row's Z_Prop cell is made numeric
                            ' (InstanceHolder1292, SingletonHolder1222, CInt) to give the second
                            ' Zub_List index. The Zub_List value found there is then converted to
                            ' a number, formatted by NumberFormatter and turned into text.
                            wert = TextFormatter.Invoke(NumberFormatter.Invoke(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Zub_List, PayloadReader.ReadInt32(31028), CInt(SingletonHolder1222.Invoke(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31032), zeile))))))))
                            ergebnis = ""
                            ' This character pass is repeated before every value written in this
                            ' method. Each piece that InstanceHolder0662 takes at position zeichen
                            ' becomes TextResources(14516) when it matches TextResources(10752),
                            ' becomes empty when it matches TextResources(16350), and is otherwise
                            ' kept. The pieces are joined in order into ergebnis. A change to the
                            ' substitution must be made in every copy.
                            For zeichen = PayloadReader.ReadInt32(31036) To SingletonHolder1232.Invoke(wert) Step PayloadReader.ReadInt32(31060)
                                teil = InstanceHolder0662.Invoke(wert, zeichen, PayloadReader.ReadInt32(31040))
                                If SingletonHolder0102.Invoke(teil, TextResources.GetResource(10752), PayloadReader.ReadInt32(31044) <> 0) = PayloadReader.ReadInt32(31048) Then teil = TextResources.GetResource(14516)
                                If SingletonHolder0102.Invoke(teil, TextResources.GetResource(16350), PayloadReader.ReadInt32(31052) <> 0) = PayloadReader.ReadInt32(31056) Then teil = ""
                                ergebnis = SelfHolder110.FormatText(ergebnis, teil)
                            Next
                            wert = ergebnis
                            ' Each row written advances anz once and fills LBPVariable,
                            ' CADVariable and CADWert at that index, keeping the three arrays
                            ' aligned.
                            anz = anz + PayloadReader.ReadInt32(31064)
                            _cadDataItems(PayloadReader.ReadInt32(31068)).LBPVariable(anz) = TextResources.GetResource(15951)
                            ' The name is praefix joined with a TextResources suffix. The second
                            ' Zub_List row below uses a different TextResources suffix.
                            _cadDataItems(PayloadReader.ReadInt32(31072)).CADVariable(anz) = SelfHolder110.FormatText(praefix, TextResources.GetResource(16353))
                            _cadDataItems(PayloadReader.ReadInt32(31076)).CADWert(anz) = wert

                            ' Same lookup as above, but through another Zub_List column and
                            ' another Z_Prop column.
                            wert = TextFormatter.Invoke(NumberFormatter.Invoke(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Zub_List, PayloadReader.ReadInt32(31080), CInt(SingletonHolder1222.Invoke(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31084), zeile))))))))
                            ergebnis = ""
                            For zeichen = PayloadReader.ReadInt32(31088) To SingletonHolder1232.Invoke(wert) Step PayloadReader.ReadInt32(31112)
                                teil = InstanceHolder0662.Invoke(wert, zeichen, PayloadReader.ReadInt32(31092))
                                If SingletonHolder0102.Invoke(teil, TextResources.GetResource(10752), PayloadReader.ReadInt32(31096) <> 0) = PayloadReader.ReadInt32(31100) Then teil = TextResources.GetResource(14516)
                                If SingletonHolder0102.Invoke(teil, TextResources.GetResource(16350), PayloadReader.ReadInt32(31104) <> 0) = PayloadReader.ReadInt32(31108) Then teil = ""
                                ergebnis = SelfHolder110.FormatText(ergebnis, teil)
                            Next
                            wert = ergebnis
                            anz = anz + PayloadReader.ReadInt32(31116)
                            _cadDataItems(PayloadReader.ReadInt32(31120)).LBPVariable(anz) = TextResources.GetResource(15951)
                            _cadDataItems(PayloadReader.ReadInt32(31124)).CADVariable(anz) = SelfHolder110.FormatText(praefix, TextResources.GetResource(16372))
                            _cadDataItems(PayloadReader.ReadInt32(31128)).CADWert(anz) = wert

                            ' Writes one row per column pos. Eight specific pos values read a
                            ' different Z_Prop column, and every other pos reads column pos
                            ' itself. The label part of the name is always lbpDateien(pos), keyed
                            ' by the loop position rather than by the column actually read.
                            ' Reusing pos as the loop variable is harmless only because its count
                            ' was already written to CADWert above.
                            For pos = PayloadReader.ReadInt32(31132) To PayloadReader.ReadInt32(31256) Step PayloadReader.ReadInt32(31252)
                                If pos = PayloadReader.ReadInt32(31136) Then
                                    teil = HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31140), zeile)
                                ElseIf pos = PayloadReader.ReadInt32(31144) Then
                                    teil = HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31148), zeile)
                                ElseIf pos = PayloadReader.ReadInt32(31152) Then
                                    teil = HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31156), zeile)
                                ElseIf pos = PayloadReader.ReadInt32(31160) Then
                                    teil = HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31164), zeile)
                                ElseIf pos = PayloadReader.ReadInt32(31168) Then
                                    teil = HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31172), zeile)
                                ElseIf pos = PayloadReader.ReadInt32(31176) Then
                                    teil = HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31180), zeile)
                                ElseIf pos = PayloadReader.ReadInt32(31184) Then
                                    teil = HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31188), zeile)
                                ElseIf pos = PayloadReader.ReadInt32(31192) Then
                                    teil = HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31196), zeile)
                                Else
                                    teil = HandleSlot065.Invoke(.Z_Prop, pos, zeile)
                                End If
                                ' The check is made on the cell's text compared with the empty
                                ' string. A cell failing it adds no row, so fewer rows than the
                                ' resize allowed for may be written.
                                If SingletonHolder0102.Invoke(TextFormatter.Invoke(teil), "", PayloadReader.ReadInt32(31200) <> 0) <> PayloadReader.ReadInt32(31204) Then
                                    wert = TextFormatter.Invoke(teil)
                                    ergebnis = ""
                                    For zeichen = PayloadReader.ReadInt32(31208) To SingletonHolder1232.Invoke(wert) Step PayloadReader.ReadInt32(31232)
                                        teil = InstanceHolder0662.Invoke(wert, zeichen, PayloadReader.ReadInt32(31212))
                                        If SingletonHolder0102.Invoke(teil, TextResources.GetResource(10752), PayloadReader.ReadInt32(31216) <> 0) = PayloadReader.ReadInt32(31220) Then teil = TextResources.GetResource(14516)
                                        If SingletonHolder0102.Invoke(teil, TextResources.GetResource(16350), PayloadReader.ReadInt32(31224) <> 0) = PayloadReader.ReadInt32(31228) Then teil = ""
                                        ergebnis = SelfHolder110.FormatText(ergebnis, teil)
                                    Next
                                    wert = ergebnis
                                    anz = anz + PayloadReader.ReadInt32(31236)
                                    _cadDataItems(PayloadReader.ReadInt32(31240)).LBPVariable(anz) = TextResources.GetResource(15951)
                                    ' HandleSlot012 builds the name from three parts: the row
                                    ' prefix, a TextResources text and the column label.
                                    _cadDataItems(PayloadReader.ReadInt32(31244)).CADVariable(anz) = HandleSlot012.Invoke(praefix, TextResources.GetResource(16387), lbpDateien(pos))
                                    _cadDataItems(PayloadReader.ReadInt32(31248)).CADWert(anz) = wert
                                End If
                            Next

                            ' Columns in this range are written only when the cell text passes the
                            ' empty check and when Jigsaw of that text with a PayloadReader length
                            ' differs from TextResources(16390). The name then comes from the cell
                            ' itself rather than from lbpDateien.
                            For pos = PayloadReader.ReadInt32(31260) To PayloadReader.ReadInt32(31352) Step PayloadReader.ReadInt32(31348)
                                If SingletonHolder0102.Invoke(TextFormatter.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile)), "", PayloadReader.ReadInt32(31264) <> 0) <> PayloadReader.ReadInt32(31268) And SingletonHolder0102.Invoke(Jigsaw.Invoke(TextFormatter.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile)), PayloadReader.ReadInt32(31272)), TextResources.GetResource(16390), PayloadReader.ReadInt32(31276) <> 0) <> PayloadReader.ReadInt32(31280) Then
                                    ' Zone writes the cell's text form back into Z_Prop before the
                                    ' search. The entry therefore changes in place, and the reads
                                    ' that follow see the converted text.
                                    Zone.Invoke(.Z_Prop, pos, zeile, TextFormatter.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile)))
                                    ' TextResources(3098) is searched for in the cell by
                                    ' TextPositionFinder, using a CompareMethod read from
                                    ' PayloadReader. A cell whose found position is not above the
                                    ' threshold adds no row.
                                    If TextPositionFinder.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), TextResources.GetResource(3098), CType(PayloadReader.ReadInt32(31284), CompareMethod)) > PayloadReader.ReadInt32(31288) Then
                                        ' Sentinel053 receives the cell and a count equal to its
                                        ' length minus the found position. For example, a
                                        ' 12-character cell with the text found at position 5
                                        ' gives a count of 7.
                                        wert = Sentinel053.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), SingletonHolder1232.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile)) - TextPositionFinder.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), TextResources.GetResource(3098), CType(PayloadReader.ReadInt32(31292), CompareMethod)))
                                        ergebnis = ""
                                        For zeichen = PayloadReader.ReadInt32(31296) To SingletonHolder1232.Invoke(wert) Step PayloadReader.ReadInt32(31320)
                                            teil = InstanceHolder0662.Invoke(wert, zeichen, PayloadReader.ReadInt32(31300))
                                            If SingletonHolder0102.Invoke(teil, TextResources.GetResource(10752), PayloadReader.ReadInt32(31304) <> 0) = PayloadReader.ReadInt32(31308) Then teil = TextResources.GetResource(14516)
                                            If SingletonHolder0102.Invoke(teil, TextResources.GetResource(16350), PayloadReader.ReadInt32(31312) <> 0) = PayloadReader.ReadInt32(31316) Then teil = ""
                                            ergebnis = SelfHolder110.FormatText(ergebnis, teil)
                                        Next
                                        wert = ergebnis
                                        anz = anz + PayloadReader.ReadInt32(31324)
                                        _cadDataItems(PayloadReader.ReadInt32(31328)).LBPVariable(anz) = TextResources.GetResource(15951)
                                        ' The label part comes from Jigsaw on the cell, with the
                                        ' found position minus an offset. Both the name and the
                                        ' value of this row therefore depend on where
                                        ' TextResources(3098) sits in the same cell.
                                        _cadDataItems(PayloadReader.ReadInt32(31332)).CADVariable(anz) = HandleSlot012.Invoke(praefix, TextResources.GetResource(16387), Jigsaw.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), TextPositionFinder.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), TextResources.GetResource(3098), CType(PayloadReader.ReadInt32(31336), CompareMethod)) - PayloadReader.ReadInt32(31340)))
                                        _cadDataItems(PayloadReader.ReadInt32(31344)).CADWert(anz) = wert
                                    End If
                                End If
                            Next
                        End If
                    Next

                    ' Fourth pass. Every qualifying row gets the single prefix
                    ' TextResources(16395) plus its own row number zeile, instead of the
                    ' modus-dependent prefix and running nummer.
                    praefix = TextResources.GetResource(16395)
                    ' This pass writes the same kinds of rows as the third pass, so the resize
                    ' length must cover its rows as well.
                    For zeile = PayloadReader.ReadInt32(31364) To PayloadReader.ReadInt32(31648) Step PayloadReader.ReadInt32(31644)
                        If SingletonHolder0102.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31368), zeile), TextResources.GetResource(561), PayloadReader.ReadInt32(31372) <> 0) <> PayloadReader.ReadInt32(31376) Then
                            wert = TextFormatter.Invoke(NumberFormatter.Invoke(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Zub_List, PayloadReader.ReadInt32(31380), CInt(SingletonHolder1222.Invoke(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31384), zeile))))))))
                            ergebnis = ""
                            For zeichen = PayloadReader.ReadInt32(31388) To SingletonHolder1232.Invoke(wert) Step PayloadReader.ReadInt32(31412)
                                teil = InstanceHolder0662.Invoke(wert, zeichen, PayloadReader.ReadInt32(31392))
                                If SingletonHolder0102.Invoke(teil, TextResources.GetResource(10752), PayloadReader.ReadInt32(31396) <> 0) = PayloadReader.ReadInt32(31400) Then teil = TextResources.GetResource(14516)
                                If SingletonHolder0102.Invoke(teil, TextResources.GetResource(16350), PayloadReader.ReadInt32(31404) <> 0) = PayloadReader.ReadInt32(31408) Then teil = ""
                                ergebnis = SelfHolder110.FormatText(ergebnis, teil)
                            Next
                            wert = ergebnis
                            anz = anz + PayloadReader.ReadInt32(31416)
                            _cadDataItems(PayloadReader.ReadInt32(31420)).LBPVariable(anz) = TextResources.GetResource(15951)
                            ' HandleSlot012 joins the prefix, zeile as text and the same suffix
                            ' that the third pass uses for its first Zub_List row.
                            _cadDataItems(PayloadReader.ReadInt32(31424)).CADVariable(anz) = HandleSlot012.Invoke(praefix, TextFormatter.Invoke(SingletonHolder133.Invoke(zeile)), TextResources.GetResource(16353))
                            _cadDataItems(PayloadReader.ReadInt32(31428)).CADWert(anz) = wert

                            wert = TextFormatter.Invoke(NumberFormatter.Invoke(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Zub_List, PayloadReader.ReadInt32(31432), CInt(SingletonHolder1222.Invoke(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Z_Prop, PayloadReader.ReadInt32(31436), zeile))))))))
                            ergebnis = ""
                            For zeichen = PayloadReader.ReadInt32(31440) To SingletonHolder1232.Invoke(wert) Step PayloadReader.ReadInt32(31464)
                                teil = InstanceHolder0662.Invoke(wert, zeichen, PayloadReader.ReadInt32(31444))
                                If SingletonHolder0102.Invoke(teil, TextResources.GetResource(10752), PayloadReader.ReadInt32(31448) <> 0) = PayloadReader.ReadInt32(31452) Then teil = TextResources.GetResource(14516)
                                If SingletonHolder0102.Invoke(teil, TextResources.GetResource(16350), PayloadReader.ReadInt32(31456) <> 0) = PayloadReader.ReadInt32(31460) Then teil = ""
                                ergebnis = SelfHolder110.FormatText(ergebnis, teil)
                            Next
                            wert = ergebnis
                            anz = anz + PayloadReader.ReadInt32(31468)
                            _cadDataItems(PayloadReader.ReadInt32(31472)).LBPVariable(anz) = TextResources.GetResource(15951)
                            _cadDataItems(PayloadReader.ReadInt32(31476)).CADVariable(anz) = HandleSlot012.Invoke(praefix, TextFormatter.Invoke(SingletonHolder133.Invoke(zeile)), TextResources.GetResource(16372))
                            _cadDataItems(PayloadReader.ReadInt32(31480)).CADWert(anz) = wert

                            ' Unlike the mapped-column loop of the third pass, every column pos is
                            ' read directly. HandleSlot133 builds a four-part name from the
                            ' prefix, zeile, a TextResources text and lbpDateien(pos).
                            For pos = PayloadReader.ReadInt32(31484) To PayloadReader.ReadInt32(31544) Step PayloadReader.ReadInt32(31540)
                                If SingletonHolder0102.Invoke(TextFormatter.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile)), "", PayloadReader.ReadInt32(31488) <> 0) <> PayloadReader.ReadInt32(31492) Then
                                    ' The cell is made numeric by InstanceHolder1292 and formatted
                                    ' by NumberFormatter before the character pass, whereas the
                                    ' third pass used the cell's text as it was.
                                    wert = TextFormatter.Invoke(NumberFormatter.Invoke(InstanceHolder1292.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile))))
                                    ergebnis = ""
                                    For zeichen = PayloadReader.ReadInt32(31496) To SingletonHolder1232.Invoke(wert) Step PayloadReader.ReadInt32(31520)
                                        teil = InstanceHolder0662.Invoke(wert, zeichen, PayloadReader.ReadInt32(31500))
                                        If SingletonHolder0102.Invoke(teil, TextResources.GetResource(10752), PayloadReader.ReadInt32(31504) <> 0) = PayloadReader.ReadInt32(31508) Then teil = TextResources.GetResource(14516)
                                        If SingletonHolder0102.Invoke(teil, TextResources.GetResource(16350), PayloadReader.ReadInt32(31512) <> 0) = PayloadReader.ReadInt32(31516) Then teil = ""
                                        ergebnis = SelfHolder110.FormatText(ergebnis, teil)
                                    Next
                                    wert = ergebnis
                                    anz = anz + PayloadReader.ReadInt32(31524)
                                    _cadDataItems(PayloadReader.ReadInt32(31528)).LBPVariable(anz) = TextResources.GetResource(15951)
                                    _cadDataItems(PayloadReader.ReadInt32(31532)).CADVariable(anz) = HandleSlot133.Invoke(praefix, TextFormatter.Invoke(SingletonHolder133.Invoke(zeile)), TextResources.GetResource(16387), lbpDateien(pos))
                                    _cadDataItems(PayloadReader.ReadInt32(31536)).CADWert(anz) = wert
                                End If
                            Next

                            ' Same handling of the found text as in the third pass, with zeile
                            ' added to the name through HandleSlot133. Zone again rewrites each
                            ' matching cell in place.
                            For pos = PayloadReader.ReadInt32(31548) To PayloadReader.ReadInt32(31640) Step PayloadReader.ReadInt32(31636)
                                If SingletonHolder0102.Invoke(TextFormatter.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile)), "", PayloadReader.ReadInt32(31552) <> 0) <> PayloadReader.ReadInt32(31556) And SingletonHolder0102.Invoke(Jigsaw.Invoke(TextFormatter.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile)), PayloadReader.ReadInt32(31560)), TextResources.GetResource(16390), PayloadReader.ReadInt32(31564) <> 0) <> PayloadReader.ReadInt32(31568) Then
                                    Zone.Invoke(.Z_Prop, pos, zeile, TextFormatter.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile)))
                                    If TextPositionFinder.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), TextResources.GetResource(3098), CType(PayloadReader.ReadInt32(31572), CompareMethod)) > PayloadReader.ReadInt32(31576) Then
                                        wert = Sentinel053.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), SingletonHolder1232.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile)) - TextPositionFinder.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), TextResources.GetResource(3098), CType(PayloadReader.ReadInt32(31580), CompareMethod)))
                                        ergebnis = ""
                                        For zeichen = PayloadReader.ReadInt32(31584) To SingletonHolder1232.Invoke(wert) Step PayloadReader.ReadInt32(31608)
                                            teil = InstanceHolder0662.Invoke(wert, zeichen, PayloadReader.ReadInt32(31588))
                                            If SingletonHolder0102.Invoke(teil, TextResources.GetResource(10752), PayloadReader.ReadInt32(31592) <> 0) = PayloadReader.ReadInt32(31596) Then teil = TextResources.GetResource(14516)
                                            If SingletonHolder0102.Invoke(teil, TextResources.GetResource(16350), PayloadReader.ReadInt32(31600) <> 0) = PayloadReader.ReadInt32(31604) Then teil = ""
                                            ergebnis = SelfHolder110.FormatText(ergebnis, teil)
                                        Next
                                        wert = ergebnis
                                        anz = anz + PayloadReader.ReadInt32(31612)
                                        _cadDataItems(PayloadReader.ReadInt32(31616)).LBPVariable(anz) = TextResources.GetResource(15951)
                                        _cadDataItems(PayloadReader.ReadInt32(31620)).CADVariable(anz) = HandleSlot133.Invoke(praefix, TextFormatter.Invoke(SingletonHolder133.Invoke(zeile)), TextResources.GetResource(16387), Jigsaw.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), TextPositionFinder.Invoke(HandleSlot065.Invoke(.Z_Prop, pos, zeile), TextResources.GetResource(3098), CType(PayloadReader.ReadInt32(31624), CompareMethod)) - PayloadReader.ReadInt32(31628)))
                                        _cadDataItems(PayloadReader.ReadInt32(31632)).CADWert(anz) = wert
                                    End If
                                End If
                            Next
                        End If
                    Next
                Else
                    ' anz is derived as in the other branch, but Zub_Nr is set from PayloadReader
                    ' rather than counted from Z_Prop.
                    anz = SentinelHolder141.Invoke(_cadDataItems(PayloadReader.ReadInt32(31652)).CADWert, PayloadReader.ReadInt32(31656)) + PayloadReader.ReadInt32(31660)
                    .Zub_Nr = PayloadReader.ReadInt32(31664)

                    ' The five arrays grow by the same rule as in the other branch, so they stay
                    ' index-aligned. Only the three summary rows are written into them.
                    _cadDataItems(PayloadReader.ReadInt32(31668)).LBPVariable = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(31668)).LBPVariable, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(31672) + PayloadReader.ReadInt32(31676) - 1) {}), String())
                    _cadDataItems(PayloadReader.ReadInt32(31680)).CADVariable = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(31680)).CADVariable, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(31684) + PayloadReader.ReadInt32(31688) - 1) {}), String())
                    _cadDataItems(PayloadReader.ReadInt32(31692)).CADWert = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(31692)).CADWert, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(31696) + PayloadReader.ReadInt32(31700) - 1) {}), String())
                    _cadDataItems(PayloadReader.ReadInt32(31704)).TabellenName = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(31704)).TabellenName, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(31708) + PayloadReader.ReadInt32(31712) - 1) {}), String())
                    _cadDataItems(PayloadReader.ReadInt32(31716)).FeldName = DirectCast(InstanceHolder011.Invoke(_cadDataItems(PayloadReader.ReadInt32(31716)).FeldName, New String(anz + .Zub_Nr * PayloadReader.ReadInt32(31720) + PayloadReader.ReadInt32(31724) - 1) {}), String())

                    anz = anz - PayloadReader.ReadInt32(31728)
                    anz = anz + PayloadReader.ReadInt32(31732)
                    _cadDataItems(PayloadReader.ReadInt32(31736)).LBPVariable(anz) = TextResources.GetResource(15951)
                    _cadDataItems(PayloadReader.ReadInt32(31740)).CADVariable(anz) = TextResources.GetResource(16301)
                    ' The summary values here are PayloadReader numbers turned into text, not
                    ' counts taken from Z_Prop.
                    _cadDataItems(PayloadReader.ReadInt32(31744)).CADWert(anz) = TextFormatter.Invoke(SingletonHolder133.Invoke(PayloadReader.ReadInt32(31748)))
                    anz = anz + PayloadReader.ReadInt32(31752)
                    _cadDataItems(PayloadReader.ReadInt32(31756)).LBPVariable(anz) = TextResources.GetResource(15951)
                    _cadDataItems(PayloadReader.ReadInt32(31760)).CADVariable(anz) = TextResources.GetResource(16314)
                    _cadDataItems(PayloadReader.ReadInt32(31764)).CADWert(anz) = TextFormatter.Invoke(SingletonHolder133.Invoke(PayloadReader.ReadInt32(31768)))
                    anz = anz + PayloadReader.ReadInt32(31772)
                    _cadDataItems(PayloadReader.ReadInt32(31776)).LBPVariable(anz) = TextResources.GetResource(15951)
                    _cadDataItems(PayloadReader.ReadInt32(31780)).CADVariable(anz) = TextResources.GetResource(16327)
                    _cadDataItems(PayloadReader.ReadInt32(31784)).CADWert(anz) = TextFormatter.Invoke(SingletonHolder133.Invoke(PayloadReader.ReadInt32(31788)))
                End If
            End With
        End Sub
    End Class
End Namespace
