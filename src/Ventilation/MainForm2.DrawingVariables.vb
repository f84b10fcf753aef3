Namespace Ventilation
    Partial Class MainForm2
        Inherits System.Windows.Forms.Form

#Region "Variablen"
        ''' <summary>
        ''' Takes no arguments and returns nothing. All input comes from AppState, from helper
        ''' functions called with Me, and from payload values that supply indices, counts and steps.
        ''' Its only output is the changed _cadDataItems entries.
        ''' </summary>
        Private Sub PopulateCadData()
            Dim I As Integer, zeichen As String, Typ$, typ1$
            'Erst alle Daten von Bestellposition zu ACAD-Variablen
            With _cadDataItems(PayloadReader.ReadInt32(30044))
                .Baureihe = AppState.ActiveFan.Vorgabe.BAUREIHE
                .Typ = AppState.ActiveFan.Vorgabe.TYP
                .Bauform = ModulVar.RetBauformACAD(ModulVar.RetBauform(Me))

                ' Bauart is read from the payload according to Bauform. Three resources share one
                ' value, and resource 1185 is further split on RHaube. If Bauform matches none of
                ' these, Bauart keeps whatever the entry already held.
                If .Bauform = TextResources.GetResource(3234) Or .Bauform = TextResources.GetResource(3262) Or .Bauform = TextResources.GetResource(3255) Then
                    .Bauart = PayloadReader.ReadInt32(30072)
                ElseIf .Bauform = TextResources.GetResource(3241) Then
                    .Bauart = PayloadReader.ReadInt32(30084)
                ElseIf .Bauform = TextResources.GetResource(3269) Then
                    .Bauart = PayloadReader.ReadInt32(30096)
                ElseIf .Bauform = TextResources.GetResource(1185) Then
                    If RHaube(Me) Then
                        .Bauart = PayloadReader.ReadInt32(30108)
                    Else
                        .Bauart = PayloadReader.ReadInt32(30112)
                    End If
                ElseIf .Bauform = TextResources.GetResource(15972) Then
                    .Bauart = PayloadReader.ReadInt32(30124)
                ElseIf .Bauform = TextResources.GetResource(15979) Then
                    .Bauart = PayloadReader.ReadInt32(30136)
                End If
                .Stell = RetStell(Me)
                .Dreh = ModulVar.Y_stehV(ModulVar.Y_StehTxt(RetDreh(Me)))
                ' The twin form's values (CadDataForm.FillCadData) where this piece has lost them.
                .masstab = TextResources.GetResource(561)
                .BLATT = TextResources.GetResource(648)
                .Benutzer = ModulVar.Y_stehV(AppState.CurrentUserData.Telefon)
                .druck = TextFormatter.Apply(SingletonHolder133.Apply(PayloadReader.ReadInt32(26196)))
                .DXF = TextResources.GetResource(561)
                ' InEx and eMail use the two resources the opposite way round: a true RRend gives
                ' 561, while a true sendemail gives 607. Copying one pattern onto the other would
                ' swap their meaning.
                If RRend(Me) Then .InEx = TextResources.GetResource(561) Else .InEx = TextResources.GetResource(607)
                If AppState.PathSettings.eMail.sendemail Then .eMail = TextResources.GetResource(607) Else .eMail = TextResources.GetResource(561)
                .Sprache = TextFormatter.Apply(SingletonHolder133.Apply(PayloadReader.ReadInt32(26200)))
                ' Projekt and jahr are both built from the year of the same date source and differ
                ' only in the payload argument given to Sentinel053. Monat and tage follow the
                ' same shape, using month and day.
                .Projekt = Sentinel053.Apply(SingletonHolder133.Apply(YearOfDateReader.Apply(Sentinel155.Apply())), PayloadReader.ReadInt32(26204))
                .jahr = Sentinel053.Apply(SingletonHolder133.Apply(YearOfDateReader.Apply(Sentinel155.Apply())), PayloadReader.ReadInt32(26208))
                ' Only a result whose length equals the payload count is reformatted together with
                ' resource 561; any other length passes through unchanged. The same check follows
                ' for month and day.
                If Len(.jahr) = PayloadReader.ReadInt32(30140) Then .jahr = SelfHolder110.FormatText(TextResources.GetResource(561), .jahr)
                .monat = Sentinel053.Apply(SingletonHolder133.Apply(MonthReader.Apply(Sentinel155.Apply())), PayloadReader.ReadInt32(26212))
                If Len(.monat) = PayloadReader.ReadInt32(30144) Then .monat = SelfHolder110.FormatText(TextResources.GetResource(561), .monat)
                .tage = Sentinel053.Apply(SingletonHolder133.Apply(DayReader.Apply(Sentinel155.Apply())), PayloadReader.ReadInt32(26216))
                If Len(.tage) = PayloadReader.ReadInt32(30148) Then .tage = SelfHolder110.FormatText(TextResources.GetResource(561), .tage)
                ' The Boolean from RAuflaufereinstellung is turned into 1 or 0 so it can be
                ' compared with a payload integer. The matching branch takes AN and both aufn
                ' fields from the FBrennAN helpers. The other branch takes AN from FAufnListe1 and
                ' fills aufn and aufn1 with resource 561.
                If If(RAuflaufereinstellung(Me), 1, 0) = PayloadReader.ReadInt32(30152) Then
                    .AN = FBrennAN(Me)
                    .aufn = FBrennAN(Me)
                    .aufn1 = FBrennAN1(Me)
                Else
                    .AN = FAufnListe1(Me)
                    .aufn = TextResources.GetResource(561)
                    .aufn1 = TextResources.GetResource(561)
                End If
                ' Each of these three fields is replaced by resource 561 when it is empty, so
                ' their rows below never receive an empty value.
                If .aufn = "" Then .aufn = TextResources.GetResource(561)
                If .aufn1 = "" Then .aufn1 = TextResources.GetResource(561)
                If .AN = "" Then .AN = TextResources.GetResource(561)
                ' .index is handed to ReadFileContents here, before its row copies it further
                ' down.
                Call ReadFileContents(.index)
                ' WTauscher(Me) passed through Y_StehV decides erindex, with resource 561 as the
                ' fallback for an empty result.
                If ModulVar.Y_StehV(WTauscher(Me)) = "" Then
                    .erindex = TextResources.GetResource(561)
                Else
                    .erindex = ModulVar.Y_StehV(WTauscher(Me))
                End If
                .DReihe = ""
                .Vol = ""

                zeichen = TextResources.GetResource(15211)
                For I = PayloadReader.ReadInt32(30188) To Len(AppState.ActiveFan.Vorgabe.TYP) Step PayloadReader.ReadInt32(30204)
                    If InStr(zeichen, Mid$(AppState.ActiveFan.Vorgabe.TYP, I, PayloadReader.ReadInt32(30192)), CType(PayloadReader.ReadInt32(30196), CompareMethod)) > PayloadReader.ReadInt32(30200) Then Exit For
                Next
                ' typ1 is cut from position Len(TYP) - I + offset, so the further into TYP the
                ' scan stopped, the earlier the cut begins. For example, a scan stopping at I = 2
                ' on a 7-character type starts the tail at 5 + offset.
                typ1 = Mid$(AppState.ActiveFan.Vorgabe.TYP, Len(AppState.ActiveFan.Vorgabe.TYP) - I + PayloadReader.ReadInt32(30208))
                .Typ1 = typ1
                .Stasf = ""
                .Stasfd = ""
                If Schwing(Me) Then .Schwing = ModulVar.Y_stehV(TextResources.GetResource(607)) Else .Schwing = ModulVar.Y_stehV(TextResources.GetResource(561))
                If Graham(Me) Then .GRahm = ModulVar.Y_stehV(TextResources.GetResource(607)) Else .GRahm = ModulVar.Y_stehV(TextResources.GetResource(561))
                If Kanalbogen(Me) Then .Kanalbogen = ModulVar.Y_stehV(TextResources.GetResource(607)) Else .Kanalbogen = ModulVar.Y_stehV(TextResources.GetResource(561))
                ' In a one-line If, every colon-separated statement after Then runs only when
                ' IsoTxt is true, and every one after Else runs only when it is false. Iso and
                ' Isoh are therefore always set together, and only the true case takes Isoh from
                ' AdrText.
                If IsoTxt(Me) Then .Iso = PayloadReader.ReadInt32(30212) : .Isoh = AppState.AdrText(RetIsoTxt(Me)) Else .Iso = PayloadReader.ReadInt32(30216) : .Isoh = PayloadReader.ReadInt32(30220)
                .Kunde = ""
                .KOMMENTAR = TextResources.GetResource(561)
                ' Each of the three comment lines goes through Y_StehV twice, once to test for
                ' empty and once to store, with resource 561 as the fallback. KOMMENTAR itself
                ' always gets 561.
                If ModulVar.Y_StehV(FKomTXT(Me)) = "" Then .KOMMENTAR1 = TextResources.GetResource(561) Else .KOMMENTAR1 = ModulVar.Y_StehV(FKomTXT(Me))
                If ModulVar.Y_StehV(FKomTXT1(Me)) = "" Then .KOMMENTAR2 = TextResources.GetResource(561) Else .KOMMENTAR2 = ModulVar.Y_StehV(FKomTXT1(Me))
                If ModulVar.Y_StehV(FKomTXT2(Me)) = "" Then .KOMMENTAR3 = TextResources.GetResource(561) Else .KOMMENTAR3 = ModulVar.Y_StehV(FKomTXT2(Me))

                I = PayloadReader.ReadInt32(30248)
                With _cadDataItems(PayloadReader.ReadInt32(30252))
                    ReDim .LBPVariable(I + PayloadReader.ReadInt32(30256) - 1)
                    ReDim .CADVariable(I + PayloadReader.ReadInt32(30260) - 1)
                    ReDim .CADWert(I + PayloadReader.ReadInt32(30264) - 1)
                    ReDim .TabellenName(I + PayloadReader.ReadInt32(30268) - 1)
                    ReDim .FeldName(I + PayloadReader.ReadInt32(30272) - 1)
                End With
                I = PayloadReader.ReadInt32(30276)
                With _cadDataItems(PayloadReader.ReadInt32(30280))
                    ' Each row writes LBPVariable, CADVariable and CADWert at the same I. An empty
                    ' CADVariable leaves only the value in that slot.
                    I += PayloadReader.ReadInt32(30284) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = TextResources.GetResource(561)
                    I += PayloadReader.ReadInt32(30288) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30292)).eMail 'eMail
                    I += PayloadReader.ReadInt32(30296) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15290) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30300)).Dreh 'Drehrichtung
                    I += PayloadReader.ReadInt32(30304) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15279) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30308)).Stell 'Stellung
                    ' Bauart, like Schwing, Kanalbogen and the other wrapped fields below, passes
                    ' through Y_StehV before it is stored, while plain text fields are copied as
                    ' they are.
                    I += PayloadReader.ReadInt32(30312) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = Y_StehV(_cadDataItems(PayloadReader.ReadInt32(30316)).Bauart)
                    I += PayloadReader.ReadInt32(30320) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30324)).DReihe
                    I += PayloadReader.ReadInt32(30328) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30332)).Vol
                    I += PayloadReader.ReadInt32(30336) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30340)).Stasf
                    I += PayloadReader.ReadInt32(30344) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30348)).Stasfd
                    I += PayloadReader.ReadInt32(30352) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = TextResources.GetResource(648)
                    I += PayloadReader.ReadInt32(30356) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = TextResources.GetResource(561)
                    ' The AN, aufn and aufn1 rows carry the values chosen by the
                    ' RAuflaufereinstellung branch above.
                    I += PayloadReader.ReadInt32(30360) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15430) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30364)).AN
                    I += PayloadReader.ReadInt32(30368) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15472) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30372)).aufn
                    I += PayloadReader.ReadInt32(30376) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15435) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30380)).aufn1
                    I += PayloadReader.ReadInt32(30384) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30388)).jahr
                    I += PayloadReader.ReadInt32(30392) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30396)).monat
                    I += PayloadReader.ReadInt32(30400) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30404)).tage
                    I += PayloadReader.ReadInt32(30408) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15446) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30412)).index
                    I += PayloadReader.ReadInt32(30416) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15457) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30420)).erindex
                    I += PayloadReader.ReadInt32(30424) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15986) : .CADWert(I) = Y_StehV(_cadDataItems(PayloadReader.ReadInt32(30428)).Schwing)
                    I += PayloadReader.ReadInt32(30432) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(16001) : .CADWert(I) = Y_StehV(_cadDataItems(PayloadReader.ReadInt32(30436)).Kanalbogen)
                    ' MoPla is not assigned in this method, so its row takes whatever the entry
                    ' already holds.
                    I += PayloadReader.ReadInt32(30440) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = Y_StehV(_cadDataItems(PayloadReader.ReadInt32(30444)).MoPla)
                    ' The variable name for the type row follows the same Bauform list as Bauart
                    ' above, and resources 3255 and 3262 both map to 16033. If no Bauform matches,
                    ' Typ is never assigned in this call.
                    If _cadDataItems(PayloadReader.ReadInt32(30448)).Bauform = TextResources.GetResource(3234) Then
                        Typ = TextResources.GetResource(16022)
                    ElseIf _cadDataItems(PayloadReader.ReadInt32(30460)).Bauform = TextResources.GetResource(3255) Then
                        Typ = TextResources.GetResource(16033)
                    ElseIf _cadDataItems(PayloadReader.ReadInt32(30472)).Bauform = TextResources.GetResource(3262) Then
                        Typ = TextResources.GetResource(16033)
                    ElseIf _cadDataItems(PayloadReader.ReadInt32(30484)).Bauform = TextResources.GetResource(3241) Then
                        Typ = TextResources.GetResource(16044)
                    ElseIf _cadDataItems(PayloadReader.ReadInt32(30496)).Bauform = TextResources.GetResource(3269) Then
                        Typ = TextResources.GetResource(16055)
                    ElseIf _cadDataItems(PayloadReader.ReadInt32(30508)).Bauform = TextResources.GetResource(1185) Then
                        Typ = TextResources.GetResource(16066)
                    ElseIf _cadDataItems(PayloadReader.ReadInt32(30520)).Bauform = TextResources.GetResource(15972) Then
                        Typ = TextResources.GetResource(16077)
                    ElseIf _cadDataItems(PayloadReader.ReadInt32(30532)).Bauform = TextResources.GetResource(15979) Then
                        Typ = TextResources.GetResource(16088)
                    End If

                    ' Pairs the Bauform-specific variable name with the type tail typ1 computed by
                    ' the scan above.
                    I += PayloadReader.ReadInt32(30544) : .LBPVariable(I) = "" : .CADVariable(I) = Typ : .CADWert(I) = typ1
                    I += PayloadReader.ReadInt32(30548) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(16099) : .CADWert(I) = Y_StehV(_cadDataItems(PayloadReader.ReadInt32(30552)).GRahm)
                    I += PayloadReader.ReadInt32(30556) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(16110) : .CADWert(I) = Y_StehV(_cadDataItems(PayloadReader.ReadInt32(30560)).Iso)
                    I += PayloadReader.ReadInt32(30564) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(16117) : .CADWert(I) = Y_StehV(_cadDataItems(PayloadReader.ReadInt32(30568)).Isoh)
                    I += PayloadReader.ReadInt32(30572) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15490) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30576)).InEx
                    I += PayloadReader.ReadInt32(30580) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = TextResources.GetResource(694)
                    I += PayloadReader.ReadInt32(30584) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(16126)

                    ' The value is resource 561 when Bauart equals the payload value and 607
                    ' otherwise.
                    If _cadDataItems(PayloadReader.ReadInt32(30588)).Bauart = PayloadReader.ReadInt32(30592) Then
                        .CADWert(I) = TextResources.GetResource(561)
                    Else
                        .CADWert(I) = TextResources.GetResource(607)
                    End If

                    I += PayloadReader.ReadInt32(30596) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30600)).druck
                    I += PayloadReader.ReadInt32(30604) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15340) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30608)).Benutzer
                    ' Firma is read straight from the current user data rather than from a field
                    ' of the entry.
                    I += PayloadReader.ReadInt32(30612) : .LBPVariable(I) = "" : .CADVariable(I) = TextResources.GetResource(15510) : .CADWert(I) = Y_StehV(AppState.CurrentUserData.Firma)
                    I += PayloadReader.ReadInt32(30616) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30620)).DXF
                    ' stat and dyn are not set in this method, so these rows copy whatever the
                    ' entry already holds.
                    I += PayloadReader.ReadInt32(30624) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30628)).stat
                    I += PayloadReader.ReadInt32(30632) : .LBPVariable(I) = "" : .CADVariable(I) = "" : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30636)).dyn

                    ' The last five rows are the only ones with a non-empty LBPVariable, all set
                    ' to resource 14526. They carry the type and the four comment fields.
                    I += PayloadReader.ReadInt32(30640) : .LBPVariable(I) = TextResources.GetResource(14526) : .CADVariable(I) = TextResources.GetResource(16137) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30644)).Typ
                    I += PayloadReader.ReadInt32(30648) : .LBPVariable(I) = TextResources.GetResource(14526) : .CADVariable(I) = TextResources.GetResource(15521) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30652)).KOMMENTAR
                    I += PayloadReader.ReadInt32(30656) : .LBPVariable(I) = TextResources.GetResource(14526) : .CADVariable(I) = TextResources.GetResource(15540) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30660)).KOMMENTAR1
                    I += PayloadReader.ReadInt32(30664) : .LBPVariable(I) = TextResources.GetResource(14526) : .CADVariable(I) = TextResources.GetResource(15561) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30668)).KOMMENTAR2
                    I += PayloadReader.ReadInt32(30672) : .LBPVariable(I) = TextResources.GetResource(14526) : .CADVariable(I) = TextResources.GetResource(15582) : .CADWert(I) = _cadDataItems(PayloadReader.ReadInt32(30676)).KOMMENTAR3
                End With
            End With
        End Sub
#End Region
    End Class
End Namespace
