' Stand-in for the maker's RVent2 library, written from its callers: the data records that the program uses.
Namespace RVent2

' The records are value types: callers copy a fan, work on the copy and store it back
' (AppState.ActiveFan = fan), and the settings file writes and reads them with FilePut/FileGet.
' A member that fills one of them takes it ByRef.
Public Structure obj_Ventilator
    Public Vorgabe As obj_VorgabeListe
    Public LufttechnischeDaten As obj_LufttechnischeDaten
    Public Kennlinie As obj_Kennlinie
    Public BP() As obj_Betriebspunkt
    Public BP1 As Integer
    Public nBP As Integer
    Public Berechnung As Integer
    Public Freigabe As Integer
    Public Version As String
    Public dphi As Single
    Public dpsi As Single
    Public Meldung() As obj_Meldung
    Public Kopfdaten As obj_Kopfdaten
    Public Motor As obj_Motor
    Public Laufrad As obj_Laufrad
    Public Gehäuse As obj_Gehäuse
    Public Ansaugkasten As obj_Ansaugkasten
    Public Konsole As obj_Konsole
    Public Welle As obj_Welle
    Public Diffusor As obj_Diffusor
End Structure

Public Structure obj_VorgabeListe
    Public ID As String
    Public BAUREIHE As String
    Public BAUFORM As String
    Public TYP As String
    Public Antriebsart As String
    Public Rechenart As Integer
    Public Frequenz As Integer
    Public Polpaarzahl As Integer
    Public SZ As Integer
    Public Knr_dp As Integer
    Public Knr_Pw As Integer
    Public V1 As Decimal
    Public dPt As Decimal
    Public Nb As Decimal
    Public NV As Decimal
    Public VOL As Decimal
    Public DR As Decimal
    Public T1 As Decimal
    Public TBmax As Decimal
    Public D2VAR As Boolean
    Public D2smin As Decimal
    Public D2smax As Decimal
    Public Gewicht As Decimal
    ' The fan's price (the output dialog's weight and price step).
    Public Preis As Decimal
    Public MT As Decimal
    Public NM As Decimal
    Public PM As Decimal
    Public LS As Decimal
    Public AO As Decimal
    Public DOB As Decimal
    Public DOH As Decimal
    Public MBGmin As Integer
    Public MBGmax As Integer
    Public MBauform As String
    Public ATEX As Integer
    Public Blocklager As Integer
    Public ChkFEPA As Boolean
    Public ChkKenPgleich As Boolean
    Public ChkPoptTdat2 As Boolean
    Public ChkPoptTdat3 As Boolean
    Public Vol_Index As String
    Public KEINANZAHLABLAEUFE As String
    Public Ausführung As obj_Ausführung
End Structure

Public Structure obj_Ausführung
    Public LBA As String
    Public EVar As String
    Public LVRE As String
    Public SFVar As String
    Public VL As String
    Public AKZ1 As String
    Public AKZ2 As String
    Public AKZ3 As String
    Public MaterialGruppe As String
    Public Transport As Boolean
    Public LVRE1x As Boolean
    Public LVRE2x As Boolean
    Public LVRE3x As Boolean
    Public LVSR1 As Boolean
    Public LVSR2 As Boolean
    Public Ansaugkasten As Boolean
    Public Welle As Boolean
    Public Doppelseitig As Boolean
    Public Modell As Boolean
    Public Normdüse As Boolean
    Public SZgerade As Boolean
    Public SZVorgabe As Boolean
    Public Temp1 As Boolean
    Public Temp2 As Boolean
    Public Diffusor As Boolean
    Public ATEX As Integer
    Public FEPA As Integer
    Public Blocklager As Integer
    Public Dreh As Integer
    Public Stell As Integer
    Public StellMotor As Integer
    Public AK_Nr As Integer
    Public Geh_Nr As Integer
    Public Dif_Nr As Integer
    Public Zsch As Integer
    Public n_log As Integer
    Public beta1 As Decimal
    Public beta2 As Decimal
    Public Zeta_AK As Decimal
    Public Zeta_Dif As Decimal
End Structure

Public Structure obj_LufttechnischeDaten
    Public vis As Single
    Public V_1 As Decimal
    Public Nb As Decimal
    Public PM As Decimal
    Public PnNr As Integer
    Public Pnist As Single
    Public Pnsoll As Decimal
    Public MAusführung As String
    Public M_NM As Decimal
    Public M_As As Decimal
    Public M_Ad As Decimal
    Public M_Lnp As Decimal
    Public M_LMnp As Decimal
    Public M_Lzu As Decimal
    Public M_LMzu As Decimal
    Public M_BMnps As Decimal
    Public M_BMzus As Decimal
    Public M_BMnpd As Decimal
    Public M_BMzud As Decimal
    Public M_i As Decimal
    Public M_Inm As Decimal
    Public M_tAnps As Decimal
    Public M_tAzus As Decimal
    Public M_tAnpd As Decimal
    Public M_tAzud As Decimal
    Public M_tAth As Decimal
    Public M_cA As Decimal
    Public M_PA As Decimal
End Structure

Public Structure obj_Kennlinie
    Public Knr_dp As Integer
    Public Knr_Pw As Integer
    Public nWINKELBP As Integer
    Public Phi() As Single
    Public Psi() As Single
    Public Lambda() As Single
End Structure

Public Structure obj_Meldung
    Public Nr As Integer
    Public Text1 As String
    Public Text2 As String
End Structure

Public Structure obj_Kopfdaten
    Public Baureihe As String
    Public Bauform As String
    Public Typ As String
    Public FussZeile As String
    Public Kopftext() As String
    Public BPtext() As String
End Structure

Public Structure obj_Motor
    Public Artikelnr As String
    Public Motorenausfuehrung As String
    Public Fabrikat As String
    Public Bauform As String
    Public Isolationsklasse As String
    Public Schutzart As String
    Public Effizienzklasse As String
    Public Schaltung As String
    Public Standard As String
    Public Polzahl As Integer
    Public Frequenz As Integer
    Public Leistung As Single
    Public Nenndrehzahl As Single
    Public Gewicht As Single
    Public H As Single
    Public D As Single
    Public FQ As Single
End Structure

Public Structure obj_Laufrad
    Public Gewicht As obj_LaufradGewicht
    Public Masse As obj_LaufradMasse
    Public Festigkeit As obj_Festigkeit
End Structure

Public Structure obj_LaufradGewicht
    Public Mat_N As String
    Public Mat_T As String
    Public Mat_Tv As String
    Public Mat_K As String
    Public Mat_DR As String
    Public Mat_D As String
    Public Mat_Dü As String
    Public Mat_S As String
    Public Mat_SRi As String
    Public Mat_SRa As String
    Public Mat_V As String
    Public o_Lr As Decimal
    Public o_N As Decimal
    Public o_T As Decimal
    Public o_Tv As Decimal
    Public o_K As Decimal
    Public o_D As Decimal
    Public o_DR As Decimal
    Public o_Dü As Decimal
    Public o_S As Decimal
    Public o_SRi As Decimal
    Public o_SRa As Decimal
    Public o_V As Decimal
    Public m_Lr As Decimal
    Public m_N As Decimal
    Public m_T As Decimal
    Public m_Tv As Decimal
    Public m_K As Decimal
    Public m_D As Decimal
    Public m_DR As Decimal
    Public m_Dü As Decimal
    Public m_S As Decimal
    Public m_SRi As Decimal
    Public m_SRa As Decimal
    Public m_V As Decimal
    Public I_Lr As Decimal
    Public I_N As Decimal
    Public I_T As Decimal
    Public I_Tv As Decimal
    Public I_K As Decimal
    Public I_D As Decimal
    Public I_DR As Decimal
    Public I_Dü As Decimal
    Public I_S As Decimal
    Public I_SRi As Decimal
    Public I_SRa As Decimal
    Public I_V As Decimal
End Structure

Public Structure obj_LaufradMasse
    Public Nabe_Typ As Integer
    Public Nabe_Baugroesse As String
    Public D1s As Decimal
    Public D2s As Decimal
    Public D2min As Decimal
    Public D2max As Decimal
    Public D3 As Decimal
    Public b1 As Decimal
    Public b2 As Decimal
    Public SpZ As Decimal
    Public dK As Decimal
    Public lK As Decimal
    Public s_K As Decimal
    Public s_T As Decimal
    Public TS_D2TV As Decimal
    Public s_TV As Decimal
    Public s_D As Decimal
    Public bDr As Decimal
    Public s_Dr As Decimal
    Public s_Dü As Decimal
    Public s_sch As Decimal
    Public Sr1h As Decimal
    Public Sr1s As Decimal
    Public Sr2h As Decimal
    Public Sr2s As Decimal
    Public s_schV As Decimal
    Public w_Fdyn63 As Decimal
End Structure

Public Structure obj_Festigkeit
    Public sigmaS(,) As Decimal
    Public sigmaS_EF(,) As Decimal
    Public nyS(,) As Decimal
    Public nyS_EF(,) As Decimal
End Structure

Public Structure obj_Gehäuse
    Public Gewicht As obj_GehäuseGewicht
    Public Masse As obj_GehäuseMasse
End Structure

Public Structure obj_GehäuseGewicht
    Public Mat_Geh As String
    Public Mat_Geha As String
    Public Mat_Gehi As String
    Public Mat_Gehiso As String
    Public Mat_GV As String
    Public Mat_GR As String
    Public Mat_GS As String
    Public Mat_GD As String
    Public Mat_AZ As String
    Public Mat_Gvst As String
    Public Mat_GTfl As String
    Public o_Geh As Decimal
    Public o_Geha As Decimal
    Public o_Gehi As Decimal
    Public o_Gehiso As Decimal
    Public o_GV As Decimal
    Public o_GR As Decimal
    Public o_GS As Decimal
    Public o_GD As Decimal
    Public o_AZ As Decimal
    Public o_Gvst As Decimal
    Public o_GTfl As Decimal
    Public o_GTfl_red As Decimal
    Public m_Geh As Decimal
    Public m_Geha As Decimal
    Public m_Gehi As Decimal
    Public m_Gehiso As Decimal
    Public m_GV As Decimal
    Public m_GR As Decimal
    Public m_GS As Decimal
    Public m_GD As Decimal
    Public m_AZ As Decimal
    Public m_Gvst As Decimal
    Public m_GTfl As Decimal
End Structure

Public Structure obj_GehäuseMasse
    Public sGV As Decimal
    Public sGR As Decimal
    Public sSp As Decimal
    Public sGD As Decimal
    Public bGvst As Decimal
    Public bGTfl As Decimal
    Public Dö_th As Decimal
    Public Dr1 As Decimal
    Public h1 As Decimal
    Public h2 As Decimal
    Public h3 As Decimal
End Structure

Public Structure obj_Ansaugkasten
    Public Masse As obj_AnsaugkastenMasse
End Structure

Public Structure obj_AnsaugkastenMasse
    Public Mat As String
    Public O As Decimal
    Public m As Decimal
    Public s As Decimal
End Structure

Public Structure obj_Konsole
    Public Gewicht As obj_KonsoleGewicht
    Public Masse As obj_KonsoleMasse
    Public Fehler() As String
End Structure

Public Structure obj_KonsoleGewicht
    Public Mat_Kon As String
    Public Mat_GRahmen As String
    Public Mat_ZGRahmen As String
    Public Mat_KonFL As String
    Public Mat_VerstFL As String
    Public Mat_MotorRa As String
    Public Mat_LagerKonFL As String
    Public Mat_KonLL As String
    Public Mat_VerstLL As String
    Public Mat_LagerKonLL As String
    Public Typ_GRahmen As String
    Public Typ_ZGRahmen As String
    Public Typ_KonFL As String
    Public Typ_VerstFL As String
    Public Typ_MotorRa As String
    Public Typ_LagerKonFL As String
    Public Typ_KScheibe As String
    Public Typ_KonLL As String
    Public Typ_VerstLL As String
    Public Typ_LagerKonLL As String
    Public o_Kon As Decimal
    Public o_Kona As Decimal
    Public o_Koni As Decimal
    Public o_GRahmen As Decimal
    Public o_ZGRahmen As Decimal
    Public o_KonFL As Decimal
    Public o_VerstFL As Decimal
    Public o_MotorRa As Decimal
    Public o_KScheibe As Decimal
    Public o_KonLL As Decimal
    Public o_VerstLL As Decimal
    Public m_Kon As Decimal
    Public m_GRahmen As Decimal
    Public m_ZGRahmen As Decimal
    Public m_KonFL As Decimal
    Public m_VerstFL As Decimal
    Public m_MotorRa As Decimal
    Public m_LagerKonFL As Decimal
    Public m_KScheibe As Decimal
    Public m_KonLL As Decimal
    Public m_VerstLL As Decimal
    Public m_LagerKonLL As Decimal
End Structure

Public Structure obj_KonsoleMasse
    Public sK As Decimal
    Public DKs As Decimal
    Public bKs As Decimal
    Public hAchse As Decimal
    Public MotorUnterlage As obj_Unterlage
    Public LagerUnterlage As obj_Unterlage
    Public Festlager As obj_Lager
    Public Loslager As obj_Lager
    Public Kupplung As obj_Antriebsteil
    Public Riemenantrieb As obj_Antriebsteil
    Public Spannschiene As obj_Antriebsteil
End Structure

Public Structure obj_Unterlage
    Public Typ As String
    Public U3 As Decimal
    Public O As Decimal
    Public Gew As Decimal
    Public Anz As Integer
End Structure

Public Structure obj_Lager
    Public Lager As String
    Public Gew As Decimal
End Structure

Public Structure obj_Antriebsteil
    Public Typ As String
    Public Gew As Decimal
End Structure

Public Structure obj_Welle
    Public Mat As String
    Public L As Decimal
    Public D As Decimal
    Public m As Decimal
    Public I As Decimal
End Structure

Public Structure obj_Betriebspunkt
    Public Vorgabe As obj_BPVorgabe
    Public Gas As obj_Gasliste
    Public Daten As obj_BPDaten
    Public Kennlinienwerte As obj_Kennlinienwerte
    Public Sel As Boolean
End Structure

Public Structure obj_BPDaten
    Public N As Single
    Public Pw As Single
    Public dPt As Single
    Public dpv1_Abs As Single
    Public dpv1_Zeta As Single
    Public DLKA As Single
    Public dL_BP As Single
    Public dL_Dr As Single
    Public dL_N As Single
    Public dL_Rho As Single
    Public Rho() As Single
    Public LWAI1() As Single
    Public LWAI2() As Single
    Public LPA() As Single
    Public LPA5() As Single
    Public LPA6() As Single
End Structure

Public Structure obj_Kennlinienwerte
    Public KennlinienwerteNReihe As obj_KennlinienwerteNReihe
    Public V() As Single
    Public dPt() As Single
    Public Pw() As Single
End Structure

Public Structure obj_KennlinienwerteNReihe
    Public nDrehz As Integer
    Public N() As Single
End Structure

Public Structure obj_BPVorgabe
    Public BAUREIHE As String
    Public BAUFORM As String
    Public TStaub As String
    Public Medium As Integer
    Public Freq As Integer
    Public Regelung As Integer
    Public lf_selected As Integer
    Public MStaub As Integer
    Public ptot As Boolean
    Public Freiansaug As Boolean
    Public Rho_sel As Boolean
    Public T_sel As Boolean
    Public P_sel As Boolean
    Public H_sel As Boolean
    Public Kreisprozess As Boolean
    Public PStaub As Boolean
    Public Diff_Selected As Boolean
    Public Vol As Single
    Public dP As Single
    Public dpv1 As Single
    Public dpv2 As Single
    Public Rho As Single
    Public T As Single
    Public P As Single
    Public h As Single
    Public R As Single
    Public Kappa As Single
    Public SS As Single
    Public Staub As Single
    Public lf_abs As Single
    Public lf_rel As Single
    Public lf_tau As Single
    Public dp_Zuschlag As Single
    Public Pw_Zuschlag As Single
    Public dpv1_Zeta As Single
    Public EinheitSel() As obj_Einheit
    Public Diffusor As obj_Diffusor
End Structure

Public Structure obj_Einheit
    Public Einheit As String
    Public Kürzel As String
    Public BPval As Single
    Public BPval2 As Single
    Public Faktor As Single
    Public Dezimal As Integer
End Structure

Public Structure obj_Diffusor
    Public Nr As Integer
    Public B1i As Single
    Public B2i As Single
    Public L As Single
    Public s As Single
    Public B1 As Single
    Public B2 As Single
End Structure

Public Structure obj_Gasliste
    Public Gas As String
    Public Bemerkung As String
    Public Molmasse As Single
    Public Gaskonstante As Single
    Public Anteil As Single
End Structure

Public Structure obj_Intervall
    Public Faktor As Single
End Structure

Public Structure obj_Einstellungen
    Public capt() As String
    Public TxtP() As String
    Public FrmInfo() As obj_FrmInfo
    Public Einheiten() As obj_Einheit
    Public SprachenIndex() As Integer
    Public SprachenKürzel() As String
    Public SprachenText() As String
    Public SprachenTextOrg() As String
    Public S_Lang As Integer
    Public P_Lang As String
    Public Dictionary(,) As String
End Structure

Public Structure obj_FrmInfo
    Public Name As String
    Public Top As Single
    Public Left As Single
    Public Width As Single
    Public Height As Single
    Public WState As Integer
    Public Val1 As Single
    Public Val2 As Single
End Structure

Public Structure obj_Daten
    Public AppPath As String
    Public UserPath As String
    Public DBPath As String
    Public TempPath As String
    Public TempPfad As String
    Public PdfPath As String
    Public PublicPath As String
    Public usrSPfad As String
    Public userstring As String
    Public ProjektServer As String
    Public ProjektPath As String
    Public ListData As String
    Public DicData As String
    Public RBUData As String
    Public DataProvider As String
    Public ProjektProvider As String
    Public CadMail As String
    Public eMail As obj_eMail
End Structure

Public Structure obj_eMail
    Public sendemail As Boolean
    Public smtp As Boolean
    Public Absender As String
    Public Empfänger As String
    Public Betreff As String
    Public Text As String
    Public AnhangPfad() As String
    Public Anhang() As String
End Structure

Public Structure obj_UserData
    Public StatusOk As Boolean
    Public Connected As Boolean
    Public Laufzeit As String
    Public Benutzername As String
    Public Kennwort As String
    Public Vertretung As String
    Public Abteilung As String
    Public Benutzergruppe As String
    Public Drucker As String
    Public Name As String
    Public Telefon As String
    Public Firma As Integer
    Public Baureihen() As String
    Public UserRechte() As Boolean
End Structure

' Positions in obj_UserData.UserRechte.
Public Enum UserProperty
    ' May see and add designs that are not released.
    VariantenZufuegen = 1
End Enum

Public Structure obj_DruckOptionen
    Public Vorschau As Boolean
    Public pdf As Boolean
    Public Logo As Boolean
    Public DocKenn As Boolean
    Public DocKenn_BP As Boolean
    Public DocKenn_Ptot As Boolean
    Public DocKenn_Pw As Boolean
    Public DocKenn_PStat As Boolean
    Public DocKenn_PStat2 As Boolean
    Public DocKenn_Pd1 As Boolean
    Public DocKenn_Pd2 As Boolean
    Public DocKenn_Dpd As Boolean
    Public DocKenn_Etatot As Boolean
    Public DocKenn_EtatotLR As Boolean
    Public DocKenn_EtatWv As Boolean
    Public DocKenn_AK As Boolean
    Public DocKenn_Dif As Boolean
    Public DocKenn_Drall As Boolean
    Public DocKenn_DrallPw As Boolean
    Public DocKenn_Dklappe As Boolean
    Public DocKenn_dpgleich As Boolean
    Public DocKenn_nM As Boolean
    Public DocKenn_nReihe As Boolean
    Public DocKenn_pv1 As Boolean
    Public DocKenn_ESeite As Boolean
    Public DocNP_ESeite As Boolean
    Public DocTDat As Boolean
    Public DocTDat_ESeite As Boolean
    Public DocSDat As Boolean
    Public DocSDat_ESeite As Boolean
    Public DocMomDat As Boolean
    Public DocMomDat_ESeite As Boolean
    Public DocAusDat As Boolean
    Public DocAusDat_ESeite As Boolean
    Public DocPreisDat As Boolean
    Public DocPreisDat_ESeite As Boolean
    Public DocCadDat As Boolean
    Public DocCadDat_ESeite As Boolean
    Public Dummy1 As Boolean
    Public Dummy2 As Boolean
    Public Dummy3 As Boolean
    Public Seite As Integer
    Public letzteSeite As Integer
    Public SeiteDoc() As Integer
    Public SeiteBPmin() As Integer
    Public SeiteBPmax() As Integer
    Public BP() As Boolean
End Structure

Public Structure obj_ScreenOptionen
    Public TabellenAlle As Boolean
    Public TabellenPos As Integer
    Public Btopt() As Integer
End Structure

Public Structure obj_VentListe
    Public NVent As Integer
    Public NGleich As Integer
    Public NY As Integer
    Public NX() As Integer
    Public ZX As Integer
    Public ZY As Integer
    Public XPunkt(,) As Single
    Public YPunkt() As Single
    Public TypNr(,,) As Integer
End Structure

Public Structure obj_AusführungsAuflistung
    Public Loaded As Boolean
    Public LBA() As String
    Public EVar() As String
    Public LVar() As String
    Public LVarArt() As String
    Public SFVar() As String
    Public MaterialGruppe() As String
    Public AK_Nr(,) As Integer
    Public Geh_Nr(,) As Integer
    Public Dif_Nr() As Integer
    Public Dif_Doppel() As Boolean
    Public Dif_alpha() As Single
End Structure

Public Structure obj_Baureihengruppierung
    Public Name As String
    Public MenüName As String
    Public Gruppe As Integer
    Public Parent As Integer
    Public Sortierung As Integer
    Public Selected As Boolean
End Structure

Public Structure obj_Kennwerte
    Public Kenntyp As Integer
    Public Phi() As Single
    Public Psi() As Single
End Structure

Public Structure obj_Werkstoff
    Public Gruppe As String
    Public WstNr As String
    Public Bez As String
    Public ReihenfolgeGeh As Integer
End Structure

Public Structure obj_Düse
    Public Mat As String
    Public s As Decimal
End Structure

Public Structure obj_AKZ3
    Public Bauform As String
    Public AKZ3 As String
End Structure

Public Structure Obj_Preisliste
    Public P_Venti(,) As String
End Structure

Public Structure obj_pic
    Public Width As Integer
    Public Height As Integer
    Public Pmin As Single
    Public Pmax As Single
    Public Vmin As Single
    Public Vmax As Single
    Public Text As String
End Structure

Public Structure obj_ProjektSettings
    Public ListeSB() As String
    Public ListeKunden() As String
    Public ProjektFilter As obj_ProjektFilter
End Structure

Public Structure obj_ProjektFilter
    Public SB As String
    Public Kunde As String
    Public KundenNr As String
    Public Projekt As String
    Public FilterSB As Boolean
    Public FilterAngebot As Boolean
    Public FilterKunde As Boolean
    Public FilterKundenNr As Boolean
    Public FilterProjekt As Boolean
End Structure

Public Structure obj_ProjektVentilator
    Public ProjektTyp As obj_ProjektTyp
    Public Vorgabe() As obj_BPVorgabe
    Public Sonstiges As obj_Sonstiges
    Public Screenoptionen As obj_ScreenOptionen
    Public Popt As obj_DruckOptionen
    Public Kopfdaten As obj_Kopfdaten
    Public Motor As obj_Motor
End Structure

Public Structure obj_ProjektTyp
    Public Baureihe As String
    Public Bauform As String
    Public Typ As String
    Public Frequenz As Single
End Structure

Public Structure obj_Sonstiges
    ' One text of separated values; ProjectListForm tests it with String.IsNullOrEmpty.
    Public StrDaten As String
    Public IntDaten() As Integer
    Public SngDaten() As Single
End Structure

Public Structure obj_Kunde
    Public Kunde As String
    Public KundenNr As String
End Structure

Public Structure obj_Firma
    Public FirmaNr As Integer
    Public FirmenName As String
    Public PräfixAngebot As String
    Public PräfixAuftrag As String
End Structure

Public Structure obj_Vertretung
    Public Benutzername As String
    Public Vertretung As String
End Structure

Public Structure Obj_CADListe
    Public Zubloaded As Integer
    Public Zubehor_Fehler As Integer
    Public Zub_Nr As Integer
    Public Zub_Selected As Integer
    Public N_Zub As Integer
    Public sseitig As Integer
    Public GrosseDN1 As Integer
    Public GrosseDN2 As Integer
    Public GrosseB As Integer
    Public GrosseH As Integer
    Public Z_Prop(,) As String
    Public Zub_List(,) As String
    Public Flansch_SS() As String
    Public Flansch_DS() As String
    Public GHAuschluss() As obj_GHAuschluss
End Structure

Public Structure obj_GHAuschluss
    Public Typ As String
    Public Drehrichtung As String
    Public AKst As Integer
    Public GHst As Integer
End Structure

Public Structure Obj_CADDaten
    Public Baureihe As String
    Public Typ As String
    Public Typ1 As String
    Public Bauform As String
    Public Bauart As Integer
    Public Stell As String
    Public Dreh As String
    Public Akstell As String
    Public masstab As String
    Public BLATT As String
    Public Benutzer As String
    Public druck As String
    Public DXF As String
    Public InEx As String
    Public eMail As String
    Public Sprache As String
    Public Projekt As String
    Public jahr As String
    Public monat As String
    Public tage As String
    Public AN As String
    Public aufn As String
    Public aufn1 As String
    Public index As String
    Public erindex As String
    Public Kunde As String
    Public KOMMENTAR As String
    Public KOMMENTAR1 As String
    Public KOMMENTAR2 As String
    Public KOMMENTAR3 As String
    Public DReihe As String
    Public Vol As String
    Public Stasf As String
    Public Stasfd As String
    Public Schwing As String
    Public GRahm As String
    Public Kanalbogen As String
    Public MoPla As String
    Public Iso As Integer
    Public Isoh As String
    Public stat As String
    Public dyn As String
    Public LBPTabelle() As String
    Public LBPVariable() As String
    Public CADVariable() As String
    Public CADWert() As String
    Public TabellenName() As String
    Public FeldName() As String
End Structure

' No member of these two is used, and a Structure may not be empty.
Public Class obj_MListe
End Class

Public Class obj_Pdf_Properties
End Class

End Namespace
