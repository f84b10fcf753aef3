' Builds the report's footer and header texts into AppState.ActiveFan.Kopfdaten, plans the list of
' report pages in AppState.PrintOptions, and then either exports the pages through ExportPdf or
' sends them to a printer. PrintReport reads the document flags and the seven .BP(0) to .BP(6)
' selection flags in AppState.PrintOptions. Each planned page becomes one entry in the parallel
' arrays SeiteDoc, SeiteBPmin and SeiteBPmax, numbered from 1 up to letzteSeite. The page blocks
' are appended in a fixed order, so a block's position in the method decides its place in the
' list. During a preview the header array is swapped for a temporary one and put back after
' output.
Imports System.Drawing.Printing
Imports RVent1.BO

Namespace Ventilation
    Partial Friend Class PrintOptionsForm
        Inherits Form

        ''' <summary>
        ''' Expects AppState.ActiveFan.BP to have entries 0 to 6, because the planning loops index
        ''' them directly, and entry 1 is read even when it is not selected; fileName is only passed
        ''' to ExportPdf and is not used on the printer path.
        ''' </summary>
        Private Sub PrintReport(ByVal fileName As String)

            Dim objPrinterSettings As PrinterSettings

            ' A new PrinterSettings starts on the system default printer and keeps that name if no
            ' installed printer matches the combo box text further down.
            objPrinterSettings = New PrinterSettings

            'Kopfzeile Variablen setzen
            Dim FussZeile As String

            ' The footer starts with LBA, and each later AddStrCR call folds one more item into it
            ' in the order of these lines. The flag-driven items use fixed texts and appear only
            ' when their Boolean is set.
            FussZeile = AppState.ActiveFan.Vorgabe.Ausführung.LBA
            FussZeile = vbc.AddStrCR(FussZeile, TextResources.GetResource(6188), AppState.ActiveFan.Vorgabe.Ausführung.SFVar)
            FussZeile = vbc.AddStrCR(FussZeile, TextResources.GetResource(6188), AppState.ActiveFan.Vorgabe.Ausführung.EVar)
            FussZeile = vbc.AddStrCR(FussZeile, TextResources.GetResource(6188), AppState.ActiveFan.Vorgabe.Ausführung.LVRE)
            If AppState.ActiveFan.Vorgabe.Ausführung.LVRE1x Then FussZeile = vbc.AddStrCR(FussZeile, "LVRE 35440.2")
            If AppState.ActiveFan.Vorgabe.Ausführung.LVRE2x Then FussZeile = vbc.AddStrCR(FussZeile, "LVRE 35440.1")
            If AppState.ActiveFan.Vorgabe.Ausführung.LVRE3x Then FussZeile = vbc.AddStrCR(FussZeile, "LVRE 35440.6")
            FussZeile = vbc.AddStrCR(FussZeile, TextResources.GetResource(6188), AppState.ActiveFan.Vorgabe.Ausführung.AKZ1)
            FussZeile = vbc.AddStrCR(FussZeile, TextResources.GetResource(6188), AppState.ActiveFan.Vorgabe.Ausführung.AKZ2)
            FussZeile = vbc.AddStrCR(FussZeile, TextResources.GetResource(6188), AppState.ActiveFan.Vorgabe.Ausführung.AKZ3)
            If AppState.ActiveFan.Vorgabe.Ausführung.LVSR1 Then FussZeile = vbc.AddStrCR(FussZeile, "LVSR 35035.1")
            If AppState.ActiveFan.Vorgabe.Ausführung.LVSR2 Then FussZeile = vbc.AddStrCR(FussZeile, "LVSR 35035.12")
            If AppState.ActiveFan.Vorgabe.Ausführung.VL <> "" Then
                ' Appended directly instead of through AddStrCR: the resource text, the VL value,
                ' a tilde and s_schV times 10, so an s_schV of 2.5 adds "~25".
                FussZeile = FussZeile & TextResources.GetResource(6188) & AppState.ActiveFan.Vorgabe.Ausführung.VL & "~" & CStr(AppState.ActiveFan.Laufrad.Masse.s_schV * 10)
            End If
            If AppState.ActiveFan.Vorgabe.Ausführung.ATEX = True Then FussZeile = vbc.AddStrCR(FussZeile, "Antriebsvarianten ATEX 35420.101")
            If AppState.ActiveFan.Vorgabe.Ausführung.FEPA = True Then FussZeile = vbc.AddStrCR(FussZeile, "Antriebsvarianten FEPA 88 35420.201")
            If AppState.PrintOptions.DocKenn_nM Then FussZeile = vbc.AddStrCR(FussZeile, "Dokumentation nur M-Material")

            With AppState.ActiveFan.Kopfdaten
                .FussZeile = FussZeile
                .Bauform = AppState.ActiveFan.Vorgabe.BAUFORM
                .Typ = AppState.ActiveFan.Vorgabe.TYP
                .Baureihe = AppState.ActiveFan.Vorgabe.BAUREIHE
                ' ReDim without Preserve drops the previous header array and creates six empty
                ' entries, indexes 0 to 5.
                ReDim .Kopftext(5)
                .Kopftext(0) = GetMaPForm(Me)
                .Kopftext(1) = GetMaPForm_KD(Me)
                .Kopftext(2) = GetMaPForm_QS(Me)
                .Kopftext(3) = GetMaPForm_KO(Me)
                .Kopftext(4) = GetMaPForm_AB(Me)
                ' If Kopftext(1) begins with a company's PräfixAuftrag, it is cut down to that
                ' prefix alone. For example, a prefix "AB" turns "AB1234" into "AB". The loop does
                ' not stop at a match, so a later matching company overrides an earlier one.
                For i As Integer = 0 To UBound(AppState.Companies)
                    If Strings.Left(.Kopftext(1), Len(AppState.Companies(i).PräfixAuftrag)) = AppState.Companies(i).PräfixAuftrag Then
                        .Kopftext(1) = AppState.Companies(i).PräfixAuftrag
                    End If
                Next

                ' These lines overwrite entries 2 to 4 set just above, so only entries 0 and 1
                ' keep values from the first group of calls. Entry 5 is filled only here.
                .Kopftext(2) = GetMaPFormPrüf_Zusatz(Me)
                .Kopftext(3) = GetMaPFormEinst(Me)
                .Kopftext(4) = GetMaPFormSchw(Me)
                .Kopftext(5) = GetMaPFormInfo(Me)
            End With


            With AppState.PrintOptions

                ' Dummy1 becomes True when any selected index has a unit abbreviation that differs
                ' from index 0 at the same position. It then forces the one-page-per-index layout
                ' of the technical data below.
                .Dummy1 = False
                For y As Integer = 0 To 6
                    If .BP(y) Then
                        For i As Integer = 0 To UBound(AppState.ActiveFan.BP(y).Vorgabe.EinheitSel)
                            ' Positions are taken from the upper bound of index y's EinheitSel and
                            ' looked up in index 0's array, so index 0 must have at least as many
                            ' entries.
                            If AppState.ActiveFan.BP(y).Vorgabe.EinheitSel(i).Kürzel <> AppState.ActiveFan.BP(0).Vorgabe.EinheitSel(i).Kürzel Then .Dummy1 = True
                        Next
                    End If
                Next

                ' Resets the page plan. Entry 0 of the three arrays stays unused, and every block
                ' below grows all three arrays together, so they always share letzteSeite as their
                ' upper bound.
                ReDim .SeiteDoc(0)
                ReDim .SeiteBPmin(0)
                ReDim .SeiteBPmax(0)
                .letzteSeite = 0

                If .DocTDat Then
                    ' Gives one TDat page per selected index, each covering just that index.
                    If .DocTDat_ESeite Or .Dummy1 Then
                        For i As Integer = 0 To 6
                            If .BP(i) Then
                                .letzteSeite = .letzteSeite + 1
                                ReDim Preserve .SeiteDoc(.letzteSeite)
                                ReDim Preserve .SeiteBPmin(.letzteSeite)
                                ReDim Preserve .SeiteBPmax(.letzteSeite)
                                .SeiteDoc(.letzteSeite) = IO.Seite_TDat
                                .SeiteBPmin(.letzteSeite) = i
                                .SeiteBPmax(.letzteSeite) = i
                            End If
                        Next

                    ElseIf .DocNP_ESeite Then
                        ' A leading page for point 0 alone is added only when point 0 is selected,
                        ' before the paired pages.
                        If .BP(0) Then
                            .letzteSeite = .letzteSeite + 1
                            ReDim Preserve .SeiteDoc(.letzteSeite)
                            ReDim Preserve .SeiteBPmin(.letzteSeite)
                            ReDim Preserve .SeiteBPmax(.letzteSeite)
                            .SeiteDoc(.letzteSeite) = IO.Seite_NPDat
                            .SeiteBPmin(.letzteSeite) = 0
                            .SeiteBPmax(.letzteSeite) = 0
                        End If
                        ' The 1st, 3rd and 5th selected points among 1 to 6 each open a new page,
                        ' and the others extend that page's SeiteBPmax. For example, points 2, 3
                        ' and 5 give pages 2 to 3 and 5 to 5. A 6th selected point extends the
                        ' page opened by the 5th.
                        Dim n As Integer = 0
                        For i As Integer = 1 To 6
                            If .BP(i) Then
                                n = n + 1
                                If n = 1 Or n = 3 Or n = 5 Then
                                    .letzteSeite = .letzteSeite + 1
                                    ReDim Preserve .SeiteDoc(.letzteSeite)
                                    ReDim Preserve .SeiteBPmin(.letzteSeite)
                                    ReDim Preserve .SeiteBPmax(.letzteSeite)
                                    .SeiteDoc(.letzteSeite) = IO.Seite_NPDat
                                    .SeiteBPmin(.letzteSeite) = i
                                    .SeiteBPmax(.letzteSeite) = i
                                Else
                                    .SeiteBPmax(.letzteSeite) = i
                                End If
                            End If
                        Next
                    Else
                        ' Groups selected indexes from 0 to 6 two to a page, and the page opened
                        ' by the 5th selected index also takes a 7th. With all seven selected this
                        ' gives pages 0 to 1, 2 to 3 and 4 to 6.
                        Dim n As Integer = 0
                        For i As Integer = 0 To 6
                            If .BP(i) Then
                                n = n + 1
                                If n = 1 Or n = 3 Or n = 5 Then
                                    .letzteSeite = .letzteSeite + 1
                                    ReDim Preserve .SeiteDoc(.letzteSeite)
                                    ReDim Preserve .SeiteBPmin(.letzteSeite)
                                    ReDim Preserve .SeiteBPmax(.letzteSeite)
                                    .SeiteDoc(.letzteSeite) = IO.Seite_NPDat
                                    .SeiteBPmin(.letzteSeite) = i
                                    .SeiteBPmax(.letzteSeite) = i
                                Else
                                    .SeiteBPmax(.letzteSeite) = i
                                End If
                            End If
                        Next
                    End If
                End If

                ' A single Kenn page with range 0 to 0 is added whenever the flag is set, whatever
                ' the index selection.
                If .DocKenn_Dklappe Then
                    .letzteSeite = .letzteSeite + 1
                    ReDim Preserve .SeiteDoc(.letzteSeite)
                    ReDim Preserve .SeiteBPmin(.letzteSeite)
                    ReDim Preserve .SeiteBPmax(.letzteSeite)
                    .SeiteDoc(.letzteSeite) = IO.Seite_Kenn
                    .SeiteBPmin(.letzteSeite) = 0
                    .SeiteBPmax(.letzteSeite) = 0
                End If

                ' The CAD page is added only on this flag, always with range 0 to 0.
                If .DocCadDat_ESeite Then
                    .letzteSeite = .letzteSeite + 1
                    ReDim Preserve .SeiteDoc(.letzteSeite)
                    ReDim Preserve .SeiteBPmin(.letzteSeite)
                    ReDim Preserve .SeiteBPmax(.letzteSeite)
                    .SeiteDoc(.letzteSeite) = IO.Seite_CADDat
                    .SeiteBPmin(.letzteSeite) = 0
                    .SeiteBPmax(.letzteSeite) = 0
                End If

                If .DocKenn Then
                    ' One Kenn page per selected index.
                    If .DocKenn_ESeite Then
                        For i As Integer = 0 To 6
                            If .BP(i) Then
                                .letzteSeite = .letzteSeite + 1
                                ReDim Preserve .SeiteDoc(.letzteSeite)
                                ReDim Preserve .SeiteBPmin(.letzteSeite)
                                ReDim Preserve .SeiteBPmax(.letzteSeite)
                                .SeiteDoc(.letzteSeite) = IO.Seite_Kenn
                                .SeiteBPmin(.letzteSeite) = i
                                .SeiteBPmax(.letzteSeite) = i
                            End If
                        Next
                    ' Taken also when the Rho(0) values of indexes 0 and 1 are more than 90 apart.
                    ' Index 0 gets its own page if selected, and then Exit For limits the rest to
                    ' the first selected index among 1 to 6.
                    ElseIf .DocNP_ESeite Or Math.Abs(AppState.ActiveFan.BP(0).Daten.Rho(0) - AppState.ActiveFan.BP(1).Daten.Rho(0)) > 90 Then
                        If .BP(0) Then
                            .letzteSeite = .letzteSeite + 1
                            ReDim Preserve .SeiteDoc(.letzteSeite)
                            ReDim Preserve .SeiteBPmin(.letzteSeite)
                            ReDim Preserve .SeiteBPmax(.letzteSeite)
                            .SeiteDoc(.letzteSeite) = IO.Seite_Kenn
                            .SeiteBPmin(.letzteSeite) = 0
                            .SeiteBPmax(.letzteSeite) = 0
                        End If
                        For i As Integer = 1 To 6
                            If .BP(i) Then
                                .letzteSeite = .letzteSeite + 1
                                ReDim Preserve .SeiteDoc(.letzteSeite)
                                ReDim Preserve .SeiteBPmin(.letzteSeite)
                                ReDim Preserve .SeiteBPmax(.letzteSeite)
                                .SeiteDoc(.letzteSeite) = IO.Seite_Kenn
                                .SeiteBPmin(.letzteSeite) = i
                                .SeiteBPmax(.letzteSeite) = i
                                Exit For
                            End If
                        Next
                    Else
                        ' Only the first selected index gets a Kenn page; Exit For ends the loop
                        ' after it.
                        For i As Integer = 0 To 6
                            If .BP(i) Then
                                .letzteSeite = .letzteSeite + 1
                                ReDim Preserve .SeiteDoc(.letzteSeite)
                                ReDim Preserve .SeiteBPmin(.letzteSeite)
                                ReDim Preserve .SeiteBPmax(.letzteSeite)
                                .SeiteDoc(.letzteSeite) = IO.Seite_Kenn
                                .SeiteBPmin(.letzteSeite) = i
                                .SeiteBPmax(.letzteSeite) = i
                                Exit For
                            End If
                        Next
                    End If
                End If

                ' One SDat page per selected index, placed after all Kenn pages.
                If .DocSDat Then
                    For i As Integer = 0 To 6
                        If .BP(i) Then
                            .letzteSeite = .letzteSeite + 1
                            ReDim Preserve .SeiteDoc(.letzteSeite)
                            ReDim Preserve .SeiteBPmin(.letzteSeite)
                            ReDim Preserve .SeiteBPmax(.letzteSeite)
                            .SeiteDoc(.letzteSeite) = IO.Seite_SDat
                            .SeiteBPmin(.letzteSeite) = i
                            .SeiteBPmax(.letzteSeite) = i
                        End If
                    Next
                End If

                If .DocMomDat Then
                    ' Added when index 0 or the index held in ActiveFan.BP1 is selected, with
                    ' range 0 to 0 in either case.
                    If .BP(0) Or .BP(AppState.ActiveFan.BP1) Then
                        .letzteSeite = .letzteSeite + 1
                        ReDim Preserve .SeiteDoc(.letzteSeite)
                        ReDim Preserve .SeiteBPmin(.letzteSeite)
                        ReDim Preserve .SeiteBPmax(.letzteSeite)
                        .SeiteDoc(.letzteSeite) = IO.Seite_MomDat
                        .SeiteBPmin(.letzteSeite) = 0
                        .SeiteBPmax(.letzteSeite) = 0
                    End If
                End If

                If .DocAusDat Then
                    ' Uses the same selection rule as the MomDat page above.
                    If .BP(0) Or .BP(AppState.ActiveFan.BP1) Then
                        .letzteSeite = .letzteSeite + 1
                        ReDim Preserve .SeiteDoc(.letzteSeite)
                        ReDim Preserve .SeiteBPmin(.letzteSeite)
                        ReDim Preserve .SeiteBPmax(.letzteSeite)
                        .SeiteDoc(.letzteSeite) = IO.Seite_AusDat
                        .SeiteBPmin(.letzteSeite) = 0
                        .SeiteBPmax(.letzteSeite) = 0
                    End If
                End If

                ' The price page does not depend on the index selection and always comes last.
                If .DocPreisDat Then
                    .letzteSeite = .letzteSeite + 1
                    ReDim Preserve .SeiteDoc(.letzteSeite)
                    ReDim Preserve .SeiteBPmin(.letzteSeite)
                    ReDim Preserve .SeiteBPmax(.letzteSeite)
                    .SeiteDoc(.letzteSeite) = IO.Seite_PreisDat
                    .SeiteBPmin(.letzteSeite) = 0
                    .SeiteBPmax(.letzteSeite) = 0
                End If

            End With

            ' When no page was planned, nothing is exported or printed and the header is left as
            ' built above.
            If AppState.PrintOptions.letzteSeite > 0 Then
                ' Keeps a reference to the original array. The ReDim below creates a new array
                ' rather than changing this one, so the original can be restored afterwards.
                Dim KopfTextAlt As String() = AppState.ActiveFan.Kopfdaten.Kopftext
                'Vorschau mit Auftragsnummer ohne Nummer
                If AppState.PrintOptions.Vorschau And AppState.LoadSucceeded Then
                    ' In a preview after a successful load, the header shows only the resource
                    ' text in entry 0 and the former entry 0 in entry 5. Entries 1 to 4 stay
                    ' empty.
                    ReDim AppState.ActiveFan.Kopfdaten.Kopftext(5)
                    AppState.ActiveFan.Kopfdaten.Kopftext(0) = TextResources.GetResource(6878)
                    AppState.ActiveFan.Kopfdaten.Kopftext(5) = KopfTextAlt(0)
                End If

                ' Seite is 1 when export starts and is set back to 0 on the printer path.
                AppState.PrintOptions.Seite = 1
                If AppState.PrintOptions.Vorschau Then
                    ExportPdf(fileName)
                ElseIf AppState.PrintOptions.pdf = True Then
                    ExportPdf(fileName)
                Else
                    AppState.PrintOptions.Seite = 0
                    Dim printerName As String
                    ' The printer is chosen by an exact match with SecondComboBox.Text. Without a
                    ' match, the default printer from the new PrinterSettings stays selected.
                    For Each printerName In PrinterSettings.InstalledPrinters
                        If printerName = SecondComboBox.Text Then
                            objPrinterSettings.PrinterName = printerName
                            Exit For
                        End If
                    Next
                    ' IsValid is false when the chosen name does not refer to a usable printer,
                    ' and that case falls through to the branches below.
                    If objPrinterSettings.IsValid Then
                        Try
                            ' The handler is attached only for this one Print call and detached in
                            ' Finally, so repeated reports never attach OnPrintPage twice. Any
                            ' exception is shown as a message instead of being passed on.
                            AddHandler MainPrintDocument.PrintPage, AddressOf OnPrintPage
                            MainPrintDocument.PrinterSettings.PrinterName = objPrinterSettings.PrinterName
                            MainPrintDocument.Print()
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, TextResources.GetResource(10618))
                        Finally
                            RemoveHandler MainPrintDocument.PrintPage, AddressOf OnPrintPage
                        End Try
                    ElseIf PrinterSettings.InstalledPrinters.Count = 0 Then
                        ' No printer at all (Mono without CUPS): the printer stand-in takes the pages.
                        PrinterStandIn.PrintPages()
                    Else
                        ' A message is shown when printers are installed but the chosen one is not
                        ' valid. No pages are output in this case.
                        Dim result As DialogResult = MessageBox.Show(TextResources.GetResource(10641), TextResources.GetResource(10618))
                    End If
                End If

                ' Puts back the header array saved before output, so a preview's temporary header
                ' does not stay in Kopfdaten.
                AppState.ActiveFan.Kopfdaten.Kopftext = KopfTextAlt
            End If
        End Sub
    End Class
End Namespace
