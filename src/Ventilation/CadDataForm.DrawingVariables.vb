' Copies drawing data for the active fan into the form's _cadRecords entries as CAD variables.
' FillCadData first sets named fields on one record from the fan's Vorgabe, form controls, the
' current user's data, the date parts of Sentinel155.Apply() and text resources. It then allocates
' six parallel string arrays on a record and fills LBPVariable, CADVariable and CADWert slot by
' slot, mostly by copying the fields just set. Option Strict Off lets late-bound tests such as the
' "= True" comparisons compile without explicit conversions.
Option Strict Off
Option Explicit On
Namespace Ventilation
Partial Friend Class CadDataForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' PayloadReader.ReadInt32 supplies every record position, array offset, slot number and loop
	''' bound, so those values fix the table's shape. index is first the loop counter for the type
	''' search, then the base array length, then the current slot.
	''' </summary>
	Private Sub FillCadData()
		
		Dim index As Integer
		Dim Suchbegriff, Typ1 As String
		
		
		'Zeichnungsvariablen
		With _cadRecords(PayloadReader.ReadInt32(26188))
			.Baureihe = AppState.ActiveFan.Vorgabe.BAUREIHE
			.Typ = AppState.ActiveFan.Vorgabe.TYP
			.Bauform = ControlTextReader.GetValue(InstanceHolder077.GetValue(Me))
			.Stell = ControlTextReader.GetValue(Sentinel021.GetValue(Me))
			.Dreh = TextFormatter.Apply(SingletonHolder133.Apply(Sentinel023.GetValue(SingletonHolder1002.GetValue(Me))))
			' Akstell takes the Vine control's text when SelfHolder064 reports True for that
			' control; otherwise it falls back to a formatted payload value.
			If SelfHolder064.GetValue(Vine.GetValue(Me)) = True Then
				.Akstell = ControlTextReader.GetValue(Vine.GetValue(Me))
			Else
				.Akstell = SingletonHolder133.Apply(PayloadReader.ReadInt32(26192))
			End If
			.masstab = TextResources.GetResource(561)
			.BLATT = TextResources.GetResource(648)
			.Benutzer = TextFormatter.Apply(AppState.CurrentUserData.Telefon)
			.druck = TextFormatter.Apply(SingletonHolder133.Apply(PayloadReader.ReadInt32(26196)))
			.DXF = TextResources.GetResource(561)
			' InEx and eMail each pick resource 561 or 607 by a flag: InEx uses the form's
			' HandleSlot072 setting, and eMail uses the stored sendemail setting, where False
			' selects 561.
			If SentinelHolder030.GetValue(HandleSlot072.GetValue(Me)) = True Then
				.InEx = TextResources.GetResource(561)
			Else
				.InEx = TextResources.GetResource(607)
			End If
			If AppState.PathSettings.eMail.sendemail = False Then
				.eMail = TextResources.GetResource(561)
			Else
				.eMail = TextResources.GetResource(607)
			End If
			.Sprache = TextFormatter.Apply(SingletonHolder133.Apply(PayloadReader.ReadInt32(26200)))
			' Projekt and jahr both come from the year of Sentinel155.Apply() and differ only in
			' the payload argument; monat and tage use the month and the day. Sentinel155.Apply()
			' is evaluated anew for each of the four fields.
			.Projekt = Sentinel053.Apply(SingletonHolder133.Apply(YearOfDateReader.Apply(Sentinel155.Apply())), PayloadReader.ReadInt32(26204))
			.jahr = Sentinel053.Apply(SingletonHolder133.Apply(YearOfDateReader.Apply(Sentinel155.Apply())), PayloadReader.ReadInt32(26208))
			.monat = Sentinel053.Apply(SingletonHolder133.Apply(MonthReader.Apply(Sentinel155.Apply())), PayloadReader.ReadInt32(26212))
			.tage = Sentinel053.Apply(SingletonHolder133.Apply(DayReader.Apply(Sentinel155.Apply())), PayloadReader.ReadInt32(26216))
			' If(...,1,0) turns the Boolean from InstanceHolder0712 into 0 or 1 so it can be
			' compared with the payload integer. On a match, AN and aufn1 come from two other
			' controls; otherwise AN comes from InstanceHolder78 itself and aufn1 gets resource
			' 561.
			If If(InstanceHolder0712.GetValue(InstanceHolder78.GetValue(Me)), 1, 0) = PayloadReader.ReadInt32(26220) Then
				.AN = ControlHost.GetValue(Sentinel075.GetValue(Me))
				.aufn1 = ControlHost.GetValue(HandleSlot019.GetValue(Me))
			Else
				.AN = ControlHost.GetValue(InstanceHolder78.GetValue(Me))
				.aufn1 = TextResources.GetResource(561)
			End If
			' These checks run after the branch above, so whichever source filled aufn1 or AN, a
			' value that gives the tested SingletonHolder0102 result against "-" is replaced by
			' resource 561. The same test and fallback recur for erindex and the three KOMMENTAR
			' fields.
			If SingletonHolder0102.Apply(.aufn1, "-", PayloadReader.ReadInt32(26224) <> 0) = PayloadReader.ReadInt32(26228) Then
				.aufn1 = TextResources.GetResource(561)
			End If
			If SingletonHolder0102.Apply(.AN, "-", PayloadReader.ReadInt32(26232) <> 0) = PayloadReader.ReadInt32(26236) Then
				.AN = TextResources.GetResource(561)
			End If
			.index = TextResources.GetResource(561)
			' Quarry2's text is read and formatted twice, once for the test and again as the
			' stored value.
			If SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.GetValue(Quarry2.GetValue(Me))), "-", PayloadReader.ReadInt32(26240) <> 0) = PayloadReader.ReadInt32(26244) Then
				.erindex = TextResources.GetResource(561)
			Else
				.erindex = TextFormatter.Apply(ControlHost.GetValue(Quarry2.GetValue(Me)))
			End If
			'find typ in tabelle
			Suchbegriff = TextResources.GetResource(15211)
			' Walks positions of the fan TYP from a payload start up to SingletonHolder1232's
			' value for TYP. It stops at the first position whose TextPositionFinder result for
			' Suchbegriff exceeds the payload threshold. If no position qualifies, the For loop
			' leaves index one step past the upper bound, and that value flows into Typ1.
			For index = PayloadReader.ReadInt32(26248) To SingletonHolder1232.Apply(AppState.ActiveFan.Vorgabe.TYP) Step PayloadReader.ReadInt32(26264)
				If TextPositionFinder.Apply(Suchbegriff, InstanceHolder0662.Apply(AppState.ActiveFan.Vorgabe.TYP, index, PayloadReader.ReadInt32(26252)), CType(PayloadReader.ReadInt32(26256), CompareMethod)) > PayloadReader.ReadInt32(26260) Then Exit For
			Next 
			' Typ1 depends on where the search stopped. With an upper bound of 10, a stop at index
			' 7 and an offset of 1, the second argument is 10 - 7 + 1 = 4. With step 1 and no
			' match, index ends at 11 and the argument becomes 0.
			Typ1 = Sentinel053.Apply(AppState.ActiveFan.Vorgabe.TYP, SingletonHolder1232.Apply(AppState.ActiveFan.Vorgabe.TYP) - index + PayloadReader.ReadInt32(26268))
			' aufn needs Bauform, set at the start of the block, and Typ1 from the search above.
			.aufn = SelfHolder110.FormatText(.Bauform, Typ1)
			.Typ1 = Typ1
			.Kunde = TextResources.GetResource(15232)
			.KOMMENTAR = TextResources.GetResource(561)
			If SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.GetValue(Sentinel0874.GetValue(Me))), "-", PayloadReader.ReadInt32(26272) <> 0) = PayloadReader.ReadInt32(26276) Then
				.KOMMENTAR1 = TextResources.GetResource(561)
			Else
				.KOMMENTAR1 = TextFormatter.Apply(ControlHost.GetValue(Sentinel0874.GetValue(Me)))
			End If
			If SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.GetValue(InstanceHolder144.GetValue(Me))), "-", PayloadReader.ReadInt32(26280) <> 0) = PayloadReader.ReadInt32(26284) Then
				.KOMMENTAR2 = TextResources.GetResource(561)
			Else
				.KOMMENTAR2 = TextFormatter.Apply(ControlHost.GetValue(InstanceHolder144.GetValue(Me)))
			End If
			If SingletonHolder0102.Apply(TextFormatter.Apply(ControlHost.GetValue(InstanceHolder001.GetValue(Me))), "-", PayloadReader.ReadInt32(26288) <> 0) = PayloadReader.ReadInt32(26292) Then
				.KOMMENTAR3 = TextResources.GetResource(561)
			Else
				.KOMMENTAR3 = TextFormatter.Apply(ControlHost.GetValue(InstanceHolder001.GetValue(Me)))
			End If
			
		End With 
		
		' index is reused here as the base array length; the search result is not needed once Typ1
		' is stored.
		index = PayloadReader.ReadInt32(26296)
		With _cadRecords(PayloadReader.ReadInt32(26300))
			' New String(n - 1) {} creates n elements indexed 0 to n-1, so each array holds index
			' plus its payload offset. Every slot number written below must be below that count,
			' or an IndexOutOfRangeException is raised. This method only allocates LBPTabelle,
			' TabellenName and FeldName and never fills them.
			.LBPTabelle = New String(index + PayloadReader.ReadInt32(26304) - 1) {}
			.LBPVariable = New String(index + PayloadReader.ReadInt32(26308) - 1) {}
			.CADVariable = New String(index + PayloadReader.ReadInt32(26312) - 1) {}
			.CADWert = New String(index + PayloadReader.ReadInt32(26316) - 1) {}
			.TabellenName = New String(index + PayloadReader.ReadInt32(26320) - 1) {}
			.FeldName = New String(index + PayloadReader.ReadInt32(26324) - 1) {}
		End With
		
		' Each group fills one slot: CADVariable gets a name from TextResources and CADWert gets
		' the matching value, usually a field set above. A repeated slot number from the payload
		' would silently overwrite the earlier entry.
		With _cadRecords(PayloadReader.ReadInt32(26328))
			index = PayloadReader.ReadInt32(26332)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15243)
			.CADWert(index) = TextResources.GetResource(15254)
			
			index = PayloadReader.ReadInt32(26336)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15279)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26340)).Stell
			
			index = PayloadReader.ReadInt32(26344)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15290)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26348)).Dreh
			
			index = PayloadReader.ReadInt32(26352)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15299)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26356)).Akstell
			
			' This slot and the next take resources 561 and 648 directly instead of copying
			' masstab and BLATT, which were set from the same resources.
			index = PayloadReader.ReadInt32(26360)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15314)
			.CADWert(index) = TextResources.GetResource(561)
			
			index = PayloadReader.ReadInt32(26364)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15329)
			.CADWert(index) = TextResources.GetResource(648)
			
			index = PayloadReader.ReadInt32(26368)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15340)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26372)).Benutzer
			
			index = PayloadReader.ReadInt32(26376)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15357)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26380)).druck
			
			index = PayloadReader.ReadInt32(26384)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15368)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26388)).DXF
			
			index = PayloadReader.ReadInt32(26392)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15375)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26396)).eMail
			
			index = PayloadReader.ReadInt32(26400)
			' This slot's value comes straight from resource 694 and has no matching record field.
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(9433)
			.CADWert(index) = TextResources.GetResource(694)
			
			index = PayloadReader.ReadInt32(26404)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15386)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26408)).Projekt
			
			index = PayloadReader.ReadInt32(26412)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15401)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26416)).jahr
			
			index = PayloadReader.ReadInt32(26420)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15410)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26424)).monat
			
			index = PayloadReader.ReadInt32(26428)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15421)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26432)).tage
			
			index = PayloadReader.ReadInt32(26436)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15430)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26440)).AN
			
			index = PayloadReader.ReadInt32(26444)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15435)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26448)).aufn1
			
			index = PayloadReader.ReadInt32(26452)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15446)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26456)).index
			
			index = PayloadReader.ReadInt32(26460)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15457)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26464)).erindex
			
			index = PayloadReader.ReadInt32(26468)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15472)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26472)).aufn
			
			index = PayloadReader.ReadInt32(26476)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15481)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26480)).Typ1
			
			index = PayloadReader.ReadInt32(26484)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15490)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26488)).InEx
			
			index = PayloadReader.ReadInt32(26492)
			' Only the Kunde slot and the four KOMMENTAR slots set LBPVariable, each to resource
			' 14526; every other slot leaves it as an empty string.
			.LBPVariable(index) = TextResources.GetResource(14526)
			.CADVariable(index) = TextResources.GetResource(15499)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26496)).Kunde
			
			index = PayloadReader.ReadInt32(26500)
			.LBPVariable(index) = ""
			.CADVariable(index) = TextResources.GetResource(15510)
			' The company value is built from the current user's Firma through SingletonHolder133
			' rather than copied from a record field.
			.CADWert(index) = SingletonHolder133.Apply(AppState.CurrentUserData.Firma)
			
			index = PayloadReader.ReadInt32(26504)
			.LBPVariable(index) = TextResources.GetResource(14526)
			.CADVariable(index) = TextResources.GetResource(15521)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26508)).KOMMENTAR
			
			index = PayloadReader.ReadInt32(26512)
			.LBPVariable(index) = TextResources.GetResource(14526)
			.CADVariable(index) = TextResources.GetResource(15540)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26516)).KOMMENTAR1
			
			index = PayloadReader.ReadInt32(26520)
			.LBPVariable(index) = TextResources.GetResource(14526)
			.CADVariable(index) = TextResources.GetResource(15561)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26524)).KOMMENTAR2
			
			index = PayloadReader.ReadInt32(26528)
			.LBPVariable(index) = TextResources.GetResource(14526)
			.CADVariable(index) = TextResources.GetResource(15582)
			.CADWert(index) = _cadRecords(PayloadReader.ReadInt32(26532)).KOMMENTAR3
			
		End With
		
	End Sub
End Class
End Namespace
