' Assembles print options for a report and renders the report into a bitmap for a picture box.
' PrintReport first fills an obj_DruckOptionen value from AppState.PrintOptions and from values
' read through PayloadReader. It then builds a page table in which SeiteDoc, SeiteBPmin and
' SeiteBPmax share one index, the page number, while letzteSeite tracks the highest page used.
' Which pages are added depends on whether the active fan's BP1 point is selected with dPt above a
' threshold, and on the DocKenn flags. The finished options go to Briar.Apply together with a
' Graphics on a new bitmap, which is then passed with the picture box to InstanceHolder0402.Apply.
Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing; its only output is the bitmap rendered and handed on at the end, built from
    ''' state read out of AppState and PayloadReader.
    ''' </summary>
    Private Sub PrintReport()
        Dim OptDruck As RVent2.obj_DruckOptionen
        Dim i As Integer

        ' DocNP_ESeite and DocKenn_ESeite are taken from AppState here because the page layout
        ' below branches on them; both are replaced with payload values once the page table is
        ' built.
        OptDruck.DocNP_ESeite = AppState.PrintOptions.DocNP_ESeite
        OptDruck.DocTDat = PayloadReader.ReadInt32(&H4828) <> 0
        OptDruck.DocKenn_Dklappe = PayloadReader.ReadInt32(&H482C) <> 0
        OptDruck.DocCadDat_ESeite = PayloadReader.ReadInt32(&H4830) <> 0
        OptDruck.DocTDat_ESeite = PayloadReader.ReadInt32(&H4834) <> 0
        OptDruck.DocKenn = PayloadReader.ReadInt32(&H4838) <> 0
        OptDruck.DocKenn_ESeite = AppState.PrintOptions.DocKenn_ESeite
        ' BP gets an upper bound of a payload count minus one, so the seven indices assigned below
        ' must lie within that bound or an IndexOutOfRangeException is thrown.
        ReDim OptDruck.BP(PayloadReader.ReadInt32(&H483C) - 1)
        ' Each of these seven entries is filled from a value obtained from this form and passed
        ' through SentinelHolder030.Apply; entries not assigned here keep their default value.
        OptDruck.BP(PayloadReader.ReadInt32(&H4840)) = SentinelHolder030.Apply(HandleSlot105.Apply(Me))
        OptDruck.BP(PayloadReader.ReadInt32(&H4844)) = SentinelHolder030.Apply(MapleLantern.Apply(Me))
        OptDruck.BP(PayloadReader.ReadInt32(&H4848)) = SentinelHolder030.Apply(Sentinel0343.Apply(Me))
        OptDruck.BP(PayloadReader.ReadInt32(&H484C)) = SentinelHolder030.Apply(SingletonHolder0332.Apply(Me))
        OptDruck.BP(PayloadReader.ReadInt32(&H4850)) = SentinelHolder030.Apply(Thyme.Apply(Me))
        OptDruck.BP(PayloadReader.ReadInt32(&H4854)) = SentinelHolder030.Apply(Sentinel0794.Apply(Me))
        OptDruck.BP(PayloadReader.ReadInt32(&H4858)) = SentinelHolder030.Apply(FormPartSeven.Apply(Me))
        OptDruck.letzteSeite = PayloadReader.ReadInt32(&H485C)
        ' Each page array gets an upper bound of letzteSeite plus a payload value minus one, so
        ' every later write at index letzteSeite needs that value to be at least one.
        ReDim OptDruck.SeiteDoc(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H4860) - 1)
        ReDim OptDruck.SeiteBPmin(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H4864) - 1)
        ReDim OptDruck.SeiteBPmax(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H4868) - 1)

        'jede Seite in einem Dokument beginnen
        If (AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Sel And
            AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Daten.dPt > PayloadReader.ReadSingle(&H486C)) Then
            ' Reached only when the active fan's BP1 point is selected and its dPt exceeds a
            ' payload threshold; pages are then added only if DocKenn is set.
            If (OptDruck.DocKenn) Then
                If (OptDruck.DocKenn_ESeite) Then ' Neue Seite für jeden BP mit Kennfeldern
                    ' Loop bounds and step come from the payload. For example, if letzteSeite
                    ' starts at 0, the increment read is 1 and points 2 and 4 are selected, page 1
                    ' covers point 2, page 2 covers point 4, and letzteSeite ends at 2.
                    For i = PayloadReader.ReadInt32(&H4870) To PayloadReader.ReadInt32(&H488C) Step PayloadReader.ReadInt32(&H4888) 'für alle BP mit Kennfeldern
                        If (OptDruck.BP(i)) Then
                            OptDruck.letzteSeite += PayloadReader.ReadInt32(&H4874)
                            ' ReDim Preserve keeps pages already recorded while growing all three
                            ' arrays together, so they stay aligned by page index.
                            ReDim Preserve OptDruck.SeiteDoc(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H4878) - 1),
                                OptDruck.SeiteBPmin(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H487C) - 1),
                                OptDruck.SeiteBPmax(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H4880) - 1)
                            OptDruck.SeiteDoc(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H4884)
                            ' Setting both bounds to the same i limits the page to that single
                            ' operating point.
                            OptDruck.SeiteBPmin(OptDruck.letzteSeite) = i
                            OptDruck.SeiteBPmax(OptDruck.letzteSeite) = i
                            ' Every selected operating point in this range gets its own page.
                        End If
                    Next
                ElseIf (OptDruck.DocNP_ESeite Or
                    Sentinel0924.Invoke(
                        AppState.ActiveFan.BP(PayloadReader.ReadInt32(&H4890)).Daten.Rho(PayloadReader.ReadInt32(&H4894)) -
                        AppState.ActiveFan.BP(PayloadReader.ReadInt32(&H4898)).Daten.Rho(PayloadReader.ReadInt32(&H489C))) > PayloadReader.ReadDouble(&H48A0)) Then 'neue Seite für jeden BP oder BP's mit verschiedenem Spreizverhältnis (Kennfelder bei Aufgabe)
                    ' Reached when DocKenn_ESeite is off and either DocNP_ESeite is set or the
                    ' Sentinel0924 result for the difference of two Rho entries of the active fan
                    ' exceeds a payload threshold.
                    If (OptDruck.BP(PayloadReader.ReadInt32(&H48A8))) Then 'erste Auslegung gibt erste Seite
                        ' Unlike the per-point loop, the page added here takes its point bounds
                        ' from the payload rather than from a loop index.
                        OptDruck.letzteSeite += PayloadReader.ReadInt32(&H48AC)
                        ReDim Preserve OptDruck.SeiteDoc(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H48B0) - 1),
                            OptDruck.SeiteBPmin(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H48B4) - 1),
                            OptDruck.SeiteBPmax(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H48B8) - 1)
                        OptDruck.SeiteDoc(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H48BC)
                        OptDruck.SeiteBPmin(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H48C0)
                        OptDruck.SeiteBPmax(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H48C4)
                    End If
                    ' After the optional first page, this loop looks for the first selected point
                    ' in range and adds a page for it, with bounds read from the payload rather
                    ' than taken from i.
                    For i = PayloadReader.ReadInt32(&H48C8) To PayloadReader.ReadInt32(&H48EC) Step PayloadReader.ReadInt32(&H48E8) 'für alle BP mit erforderlichen Kennfeldern
                        If (OptDruck.BP(i)) Then
                            OptDruck.letzteSeite += PayloadReader.ReadInt32(&H48CC)
                            ReDim Preserve OptDruck.SeiteDoc(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H48D0) - 1),
                                OptDruck.SeiteBPmin(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H48D4) - 1),
                                OptDruck.SeiteBPmax(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H48D8) - 1)
                            OptDruck.SeiteDoc(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H48DC)
                            OptDruck.SeiteBPmin(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H48E0)
                            OptDruck.SeiteBPmax(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H48E4)
                            ' One page at most comes from this loop.
                            Exit For
                        End If
                    Next
                Else
                    ' With neither per-point nor Rho-based splitting, this loop also stops at the
                    ' first selected point; if none in range is selected, no page is added and
                    ' letzteSeite keeps its starting value.
                    For i = PayloadReader.ReadInt32(&H48F0) To PayloadReader.ReadInt32(&H4914) Step PayloadReader.ReadInt32(&H4910) ' BP's mit erforderlichen Kennfeldern
                        If (OptDruck.BP(i)) Then
                            OptDruck.letzteSeite += PayloadReader.ReadInt32(&H48F4)
                            ReDim Preserve OptDruck.SeiteDoc(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H48F8) - 1),
                                OptDruck.SeiteBPmin(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H48FC) - 1),
                                OptDruck.SeiteBPmax(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H4900) - 1)
                            OptDruck.SeiteDoc(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H4904)
                            OptDruck.SeiteBPmin(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H4908)
                            OptDruck.SeiteBPmax(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H490C)
                            Exit For
                        End If
                    Next
                End If
            End If
        Else
            OptDruck.BP(PayloadReader.ReadInt32(&H4918)) = PayloadReader.ReadInt32(&H491C) <> 0 'Aktuellen BP immer einschließen
            ' Here BP1 is not selected or its dPt is at or below the threshold, so exactly one
            ' page is added whatever the DocKenn flags say.
            OptDruck.letzteSeite += PayloadReader.ReadInt32(&H4920)
            ReDim Preserve OptDruck.SeiteDoc(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H4924) - 1),
                OptDruck.SeiteBPmin(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H4928) - 1),
                OptDruck.SeiteBPmax(OptDruck.letzteSeite + PayloadReader.ReadInt32(&H492C) - 1)
            OptDruck.SeiteDoc(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H4930)
            OptDruck.SeiteBPmin(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H4934)
            OptDruck.SeiteBPmax(OptDruck.letzteSeite) = PayloadReader.ReadInt32(&H4938)
        End If
        ' Seite starts at the last page built, which is the starting letzteSeite when no branch
        ' above added a page.
        OptDruck.Seite = OptDruck.letzteSeite
        ' The two flags that steered the layout are replaced only now; moving these assignments
        ' above the layout would change which pages are created.
        OptDruck.DocNP_ESeite = PayloadReader.ReadInt32(&H493C) <> 0
        OptDruck.DocKenn_ESeite = PayloadReader.ReadInt32(&H4940) <> 0
        ' None of these flags is read by the layout code above, and each is copied straight from
        ' AppState.PrintOptions.
        OptDruck.DocKenn_Ptot = AppState.PrintOptions.DocKenn_Ptot
        OptDruck.DocKenn_PStat = AppState.PrintOptions.DocKenn_PStat
        OptDruck.DocKenn_PStat2 = AppState.PrintOptions.DocKenn_PStat2
        OptDruck.DocKenn_Pd1 = AppState.PrintOptions.DocKenn_Pd1
        OptDruck.DocKenn_Pd2 = AppState.PrintOptions.DocKenn_Pd2
        OptDruck.DocKenn_Dpd = AppState.PrintOptions.DocKenn_Dpd
        OptDruck.DocKenn_Pw = AppState.PrintOptions.DocKenn_Pw
        OptDruck.DocKenn_Etatot = AppState.PrintOptions.DocKenn_Etatot
        OptDruck.DocKenn_EtatWv = AppState.PrintOptions.DocKenn_EtatWv
        OptDruck.DocKenn_BP = AppState.PrintOptions.DocKenn_BP
        OptDruck.DocKenn_AK = AppState.PrintOptions.DocKenn_AK
        OptDruck.DocKenn_Drall = AppState.PrintOptions.DocKenn_Drall
        OptDruck.DocKenn_DrallPw = AppState.PrintOptions.DocKenn_DrallPw
        OptDruck.DocKenn_nReihe = AppState.PrintOptions.DocKenn_nReihe
        OptDruck.DocKenn_EtatotLR = AppState.PrintOptions.DocKenn_EtatotLR
        OptDruck.DocKenn_pv1 = AppState.PrintOptions.DocKenn_pv1
        OptDruck.DocKenn_Dif = AppState.PrintOptions.DocKenn_Dif
        OptDruck.DocKenn_nM = AppState.PrintOptions.DocKenn_nM
        ' These section flags and their separate-page counterparts come from the payload, except
        ' DocCadDat, which follows AppState.
        OptDruck.DocSDat = PayloadReader.ReadInt32(&H4944) <> 0
        OptDruck.DocSDat_ESeite = PayloadReader.ReadInt32(&H4948) <> 0
        OptDruck.DocMomDat = PayloadReader.ReadInt32(&H494C) <> 0
        OptDruck.DocMomDat_ESeite = PayloadReader.ReadInt32(&H4950) <> 0
        OptDruck.DocAusDat = PayloadReader.ReadInt32(&H4954) <> 0
        OptDruck.DocAusDat_ESeite = PayloadReader.ReadInt32(&H4958) <> 0
        OptDruck.DocPreisDat = PayloadReader.ReadInt32(&H495C) <> 0
        OptDruck.DocPreisDat_ESeite = PayloadReader.ReadInt32(&H4960) <> 0
        OptDruck.DocCadDat = AppState.PrintOptions.DocCadDat
        ' DocCadDat_ESeite was already set near the start; this second payload read replaces that
        ' value.
        OptDruck.DocCadDat_ESeite = PayloadReader.ReadInt32(&H4964) <> 0
        OptDruck.Logo = AppState.PrintOptions.Logo
        ' Two values taken from this picture box, together with a pixel format read from the
        ' payload, are passed to CedarSignal.Invoke to obtain the bitmap that the report is drawn
        ' onto.
        Dim PicBox As System.Windows.Forms.PictureBox = Rill.Apply(Me)
        Dim Bitm As System.Drawing.Bitmap = CedarSignal.Invoke(SingletonHolder0992.Apply(PicBox),
            HandleSlot092.Apply(PicBox), CType(PayloadReader.ReadInt32(&H4968), System.Drawing.Imaging.PixelFormat))
        ' Graf draws onto Bitm, and Kayak.Apply is called on it before any report drawing happens.
        Dim Graf As System.Drawing.Graphics = Sentinel0713.Invoke(Bitm)
        Kayak.Apply(Graf, Sentinel0782.Invoke())
        ' Briar.Apply receives the finished options with their page table and the Graphics, along
        ' with the same two picture box values passed twice, two payload singles and a payload
        ' flag.
        Briar.Apply(AppState.OutputService, AppState.ActiveFan, AppState.PriceList, Graf, OptDruck,
            AppState.Settings.Dictionary, PayloadReader.ReadInt32(&H496C) <> 0, AppState.PathSettings,
            SingletonHolder0992.Apply(PicBox), HandleSlot092.Apply(PicBox),
            PayloadReader.ReadSingle(&H4970), PayloadReader.ReadSingle(&H4974),
            SingletonHolder0992.Apply(PicBox), HandleSlot092.Apply(PicBox), HandleSlot020.Invoke())
        ' Disposing Graf after rendering releases its drawing resources, while Bitm itself stays
        ' alive to be handed to InstanceHolder0402.Apply with the picture box.
        Graf.Dispose()
        InstanceHolder0402.Apply(PicBox, Bitm)

    End Sub

End Class
End Namespace
