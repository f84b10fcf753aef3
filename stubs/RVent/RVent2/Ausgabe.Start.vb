' Stand-in for the maker's RVent2 library, written from its callers: the members of the output
' service that the program's start-up uses (AppState.InitializeSettings, LoadUserData and
' UpdateSeriesEntry). They read the shipped data files in the program's Data folder.
Imports System.IO

Namespace RVent2
Partial Public Class Ausgabe

    ' The unit table, read once by EinheitenLaden or on first use.
    Private _einheiten As DataTable
    ' The characteristic sets (catalogue table 43587), kept by KennwerteLaden for the fan query.
    Private _kennwerte As DataTable

#Region "Paths and databases"

    ''' <summary>
    ''' Fills the paths from the one row of Setup.xml (columns named as the obj_Daten fields).
    ''' Relative paths are resolved against the program folder; folders end with a separator.
    ''' The user folder is RVENT_USERPATH when set, else the setup value, else a folder RadialFans
    ''' in the user's local application data.
    ''' </summary>
    Public Sub PfadeLaden(ByRef paths As obj_Daten)
        Dim row As DataRow = DataFiles.Load("Setup.xml").Tables("Setup").Rows(0)
        Dim appPath As String = Ordner(AppDomain.CurrentDomain.BaseDirectory)
        paths.AppPath = appPath
        paths.DBPath = Ordner(Voll(Wert(row, "DBPath"), appPath))
        paths.ProjektServer = Ordner(Voll(Wert(row, "ProjektServer"), appPath))
        paths.ProjektPath = Ordner(Voll(Wert(row, "ProjektPath"), appPath))
        paths.ListData = Wert(row, "ListData")
        paths.DicData = Wert(row, "DicData")
        paths.RBUData = Wert(row, "RBUData")
        paths.DataProvider = Wert(row, "DataProvider")
        paths.ProjektProvider = Wert(row, "ProjektProvider")
        paths.CadMail = Wert(row, "CadMail")
        paths.eMail.Absender = Wert(row, "Absender")
        ' Mail goes by SMTP when Setup.xml names a server (the local stand-in), else to the mail program.
        paths.eMail.smtp = Wert(row, "SmtpServer") <> ""

        Dim userPath As String = Environment.GetEnvironmentVariable("RVENT_USERPATH")
        If String.IsNullOrEmpty(userPath) Then userPath = Voll(Wert(row, "UserPath"), appPath)
        If userPath = "" Then userPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "RadialFans")
        paths.UserPath = Ordner(userPath)

        paths.TempPath = Ordner(Voll(Wert(row, "TempPath"), appPath))
        If paths.TempPath = "" Then paths.TempPath = Ordner(Path.GetTempPath())
        paths.TempPfad = paths.TempPath
        paths.PdfPath = Ordner(Voll(Wert(row, "PdfPath"), appPath))
        If paths.PdfPath = "" Then paths.PdfPath = paths.UserPath
        paths.PublicPath = Ordner(Voll(Wert(row, "PublicPath"), appPath))
        If paths.PublicPath = "" Then paths.PublicPath = paths.UserPath
    End Sub

    ''' <summary>
    ''' Opens the fan database. The stand-in has no database server: its data are local files,
    ''' which the loaders read later, so it reports local mode (False).
    ''' </summary>
    Public Function VentilatorDBOeffnen(ByVal appPath As String, ByVal tag As String, ByVal user As obj_UserData, ByVal catalog As DataSet, ByVal materials As DataSet) As Boolean
        Return False
    End Function

    ''' <summary>Opens the project database: True when the project data file is there.</summary>
    Public Function ProjektDBOeffnen(ByVal appPath As String, ByVal tag As String, ByVal user As obj_UserData, ByVal limits As DataSet, ByVal limitsAlt As DataSet) As Boolean
        Return File.Exists(DataFiles.FullName("Projekte.xml"))
    End Function

    ''' <summary>
    ''' Opens the user database: True when the user data file is there. Its control data (the CAD
    ''' order's tables, Steuerdaten.xml) go into controlData, and the accessory table (CAD
    ''' accessories and their pictures, Zubehoer.xml) once.
    ''' </summary>
    Public Function UserDBOeffnen(ByVal appPath As String, ByVal tag As String, ByVal user As obj_UserData, ByVal controlData As DataSet) As Boolean
        If File.Exists(DataFiles.FullName("Steuerdaten.xml")) Then controlData.Merge(DataFiles.Load("Steuerdaten.xml"))
        If Not controlData.Tables.Contains("28371") Then controlData.Merge(DataFiles.Load("Zubehoer.xml"))
        Return File.Exists(DataFiles.FullName("Benutzer.xml"))
    End Function

    ''' <summary>Checks the data access: 0 when the data folder is there, 1 otherwise.</summary>
    Public Function DatenzugriffPruefen(ByVal paths As obj_Daten) As Long
        If Directory.Exists(paths.DBPath) Then Return 0
        Return 1
    End Function

    ''' <summary>Reads the text tables (languages, captions) into the data set; 0 = read.</summary>
    Public Function TextDatenLaden(ByVal data As DataSet, ByVal paths As obj_Daten) As Long
        data.Merge(DataFiles.Load("Texte.xml"))
        Return 0
    End Function

    ''' <summary>Reads the fan catalogue into the data set; 0 = read.</summary>
    Public Function KatalogLaden(ByVal catalog As DataSet, ByVal paths As obj_Daten) As Long
        catalog.Merge(DataFiles.Load("Katalog.xml"))
        Return 0
    End Function

    ''' <summary>Reads the limit table; 0 = read.</summary>
    Public Function GrenzwerteLaden(ByVal data As DataSet, ByVal paths As obj_Daten) As Long
        data.Merge(DataFiles.Load("Grenzwerte.xml"))
        Return 0
    End Function

    ''' <summary>Reads the second limit table; 0 = read.</summary>
    Public Function GrenzwerteAltLaden(ByVal data As DataSet, ByVal paths As obj_Daten) As Long
        data.Merge(DataFiles.Load("GrenzwerteAlt.xml"))
        Return 0
    End Function

#End Region

#Region "Units"

    ''' <summary>Reads the unit table (Einheiten.xml) into Settings.Einheiten.</summary>
    Public Sub EinheitenLaden(ByRef settings As obj_Einstellungen)
        _einheiten = DataFiles.Load("Einheiten.xml").Tables("Einheiten")
        Dim units(_einheiten.Rows.Count - 1) As obj_Einheit
        For i As Integer = 0 To _einheiten.Rows.Count - 1
            units(i) = Einheit(_einheiten.Rows(i))
        Next
        settings.Einheiten = units
    End Sub

    ''' <summary>
    ''' Gives each slot of a point's unit selection its quantity and that quantity's first
    ''' (default) unit. Slot k is the k-th quantity in the order of the unit table.
    ''' </summary>
    Public Sub EinheitenListeAufbauen(ByRef selection() As obj_Einheit)
        If _einheiten Is Nothing Then _einheiten = DataFiles.Load("Einheiten.xml").Tables("Einheiten")
        Dim quantities As New List(Of String)
        For Each row As DataRow In _einheiten.Rows
            Dim quantity As String = CStr(row("Einheit"))
            If Not quantities.Contains(quantity) Then
                quantities.Add(quantity)
                Dim k As Integer = quantities.Count - 1
                If k <= UBound(selection) Then selection(k) = Einheit(row)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets factor and decimals of each selected unit from the unit table. A unit that the table
    ''' no longer has is replaced by the first unit of its quantity.
    ''' </summary>
    Public Sub EinheitenFaktorenLaden(ByRef selection() As obj_Einheit, ByVal units() As obj_Einheit)
        For k As Integer = 0 To UBound(selection)
            Dim found As Integer = -1
            For i As Integer = 0 To UBound(units)
                If units(i).Einheit = selection(k).Einheit Then
                    If found < 0 Then found = i
                    If units(i).Kürzel = selection(k).Kürzel Then
                        found = i
                        Exit For
                    End If
                End If
            Next
            If found >= 0 Then
                selection(k).Kürzel = units(found).Kürzel
                selection(k).Faktor = units(found).Faktor
                selection(k).Dezimal = units(found).Dezimal
            End If
        Next
    End Sub

    Private Shared Function Einheit(ByVal row As DataRow) As obj_Einheit
        Dim unit As obj_Einheit
        unit.Einheit = CStr(row("Einheit"))
        unit.Kürzel = CStr(row("Kürzel"))
        unit.Faktor = CSng(row("Faktor"))
        unit.Dezimal = CInt(row("Dezimal"))
        Return unit
    End Function

#End Region

#Region "Languages and captions"

    ''' <summary>Reads the language list (index, short code, text) into the settings.</summary>
    Public Sub SprachenLaden(ByRef settings As obj_Einstellungen, ByVal table As DataTable)
        Dim n As Integer = table.Rows.Count
        ReDim settings.SprachenIndex(n - 1)
        ReDim settings.SprachenKürzel(n - 1)
        ReDim settings.SprachenText(n - 1)
        ReDim settings.SprachenTextOrg(n - 1)
        For i As Integer = 0 To n - 1
            Dim row As DataRow = table.Rows(i)
            settings.SprachenIndex(i) = CInt(row("Index"))
            settings.SprachenKürzel(i) = CStr(row("Kürzel"))
            settings.SprachenText(i) = CStr(row("Text"))
            settings.SprachenTextOrg(i) = settings.SprachenText(i)
        Next
    End Sub

    ''' <summary>
    ''' Reads the caption table: mode 0 the screen captions (capt) and the dictionary in the screen
    ''' language S_Lang, mode 1 the print texts (TxtP) in the print language P_Lang, any other
    ''' mode both. Rows of group 0 are captions, rows of group 1 print texts; column Text{n} holds
    ''' the text of language index n. The dictionary pairs each caption in language 0 with its
    ''' text in the screen language.
    ''' </summary>
    Public Sub TexteLaden(ByRef settings As obj_Einstellungen, ByVal mode As Integer, ByVal table As DataTable)
        Dim printLanguage As Integer = settings.S_Lang
        If settings.SprachenKürzel IsNot Nothing Then
            For i As Integer = 0 To UBound(settings.SprachenKürzel)
                If settings.SprachenKürzel(i) = settings.P_Lang Then printLanguage = settings.SprachenIndex(i)
            Next
        End If
        Dim captions As New List(Of String())
        For Each row As DataRow In table.Rows
            Dim index As Integer = CInt(row("Index"))
            Select Case CInt(row("Gruppe"))
                Case 0
                    If mode <> 1 Then
                        Setzen(settings.capt, index, Text(row, settings.S_Lang))
                        captions.Add(New String() {Text(row, 0), Text(row, settings.S_Lang)})
                    End If
                Case 1
                    If mode <> 0 Then Setzen(settings.TxtP, index, Text(row, printLanguage))
            End Select
        Next
        If mode <> 1 Then
            Dim dictionary(captions.Count - 1, 1) As String
            For i As Integer = 0 To captions.Count - 1
                dictionary(i, 0) = captions(i)(0)
                dictionary(i, 1) = captions(i)(1)
            Next
            settings.Dictionary = dictionary
        End If
    End Sub

    Private Shared Function Text(ByVal row As DataRow, ByVal language As Integer) As String
        Dim column As String = "Text" & language.ToString(Globalization.CultureInfo.InvariantCulture)
        If Not row.Table.Columns.Contains(column) OrElse IsDBNull(row(column)) Then column = "Text0"
        Return CStr(row(column))
    End Function

    Private Shared Sub Setzen(ByRef texts() As String, ByVal index As Integer, ByVal value As String)
        If texts Is Nothing Then ReDim texts(index)
        If index > UBound(texts) Then ReDim Preserve texts(index)
        texts(index) = value
    End Sub

#End Region

#Region "Catalogue lists"

    ''' <summary>Reads the series groups (name, group number, parent group, sort order).</summary>
    Public Sub BaureihenGruppenLaden(ByRef groups() As obj_Baureihengruppierung, ByVal table As DataTable)
        Dim n As Integer = table.Rows.Count
        ReDim groups(Math.Max(n, 1) - 1)
        For i As Integer = 0 To n - 1
            Dim row As DataRow = table.Rows(i)
            groups(i).Name = CStr(row("Name"))
            groups(i).MenüName = ""
            groups(i).Gruppe = CInt(row("Gruppe"))
            groups(i).Parent = CInt(row("Parent"))
            groups(i).Sortierung = CInt(row("Sortierung"))
            groups(i).Selected = False
        Next
    End Sub

    ''' <summary>
    ''' Builds the list of series the user may choose: entry 0 is left empty (the "no series"
    ''' entry that only administrators may pick), then each series of the catalogue once, in
    ''' catalogue order. Administrators get every series, other users those of their own list.
    ''' </summary>
    Public Sub BaureihenNamenLaden(ByRef names() As String, ByVal admin As Boolean, ByVal userSeries() As String, ByVal catalog As DataTable)
        Dim list As New List(Of String)
        list.Add("")
        For Each row As DataRow In catalog.Rows
            Dim series As String = CStr(row("Baureihe"))
            If Not list.Contains(series) AndAlso (admin OrElse (userSeries IsNot Nothing AndAlso Array.IndexOf(userSeries, series) >= 0)) Then list.Add(series)
        Next
        names = list.ToArray()
    End Sub

    ''' <summary>
    ''' Reads the characteristic sets: one entry per Kenntyp with its points in order (Punkt).
    ''' A pressure set holds the flow coefficient phi and the pressure coefficient psi, a power
    ''' set phi and, in Psi, the power coefficient lambda.
    ''' </summary>
    Public Sub KennwerteLaden(ByRef values() As obj_Kennwerte, ByVal table As DataTable)
        _kennwerte = table
        Dim types As New List(Of Integer)
        For Each row As DataRow In table.Rows
            Dim kind As Integer = CInt(row("Kenntyp"))
            If Not types.Contains(kind) Then types.Add(kind)
        Next
        ReDim values(Math.Max(types.Count, 1) - 1)
        For i As Integer = 0 To types.Count - 1
            Dim points As List(Of Double()) = Kurve(types(i))
            values(i).Kenntyp = types(i)
            ReDim values(i).Phi(points.Count - 1)
            ReDim values(i).Psi(points.Count - 1)
            For j As Integer = 0 To points.Count - 1
                values(i).Phi(j) = CSng(points(j)(0))
                values(i).Psi(j) = CSng(points(j)(1))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds the execution variant lists from the variant table (column Art names the list,
    ''' column Wert holds the entry).
    ''' </summary>
    Public Sub AusfuehrungenLaden(ByRef list As obj_AusführungsAuflistung, ByVal table As DataTable)
        list.LBA = Variante(table, "LBA")
        list.EVar = Variante(table, "EVar")
        list.LVar = Variante(table, "LVar")
        list.LVarArt = Variante(table, "LVarArt")
        list.SFVar = Variante(table, "SFVar")
        list.MaterialGruppe = Variante(table, "MaterialGruppe")
    End Sub

    Private Shared Function Variante(ByVal table As DataTable, ByVal kind As String) As String()
        Dim values As New List(Of String)
        For Each row As DataRow In table.Rows
            If CStr(row("Art")) = kind Then values.Add(CStr(row("Wert")))
        Next
        Return values.ToArray()
    End Function

    ''' <summary>
    ''' Adds the inlet box, housing and diffusor variants of the types (one row per type):
    ''' AK_Nr(i, 0) and Geh_Nr(i, 0) are the numbers of type row i.
    ''' </summary>
    Public Sub AusfuehrungenErgaenzen(ByRef list As obj_AusführungsAuflistung, ByVal table As DataTable)
        Dim n As Integer = table.Rows.Count
        ReDim list.AK_Nr(n - 1, 0)
        ReDim list.Geh_Nr(n - 1, 0)
        ReDim list.Dif_Nr(n - 1)
        ReDim list.Dif_Doppel(n - 1)
        ReDim list.Dif_alpha(n - 1)
        For i As Integer = 0 To n - 1
            Dim row As DataRow = table.Rows(i)
            list.AK_Nr(i, 0) = CInt(row("AK_Nr"))
            list.Geh_Nr(i, 0) = CInt(row("Geh_Nr"))
            list.Dif_Nr(i) = CInt(row("Dif_Nr"))
            list.Dif_Doppel(i) = CBool(row("Dif_Doppel"))
            list.Dif_alpha(i) = CSng(row("Dif_alpha"))
        Next
    End Sub

    ''' <summary>
    ''' Reads the price list, one line per table row and one column per table column. With no
    ''' table given it reads the price list file.
    ''' </summary>
    Public Sub PreislisteLaden(ByRef list As Obj_Preisliste, ByVal table As DataTable)
        If table Is Nothing Then table = DataFiles.Load("Preise.xml").Tables("43608")
        Dim prices(table.Rows.Count - 1, table.Columns.Count - 1) As String
        For r As Integer = 0 To table.Rows.Count - 1
            For c As Integer = 0 To table.Columns.Count - 1
                prices(r, c) = CStr(table.Rows(r)(c))
            Next
        Next
        list.P_Venti = prices
    End Sub

#End Region

#Region "Fan query"

    ' Standard air density (kg/m³) of the performance map.
    Private Const KennfeldDichte As Double = 1.2
    ' Rows (pressures) and columns (volumes) of the performance map.
    Private Const KennfeldZeilen As Integer = 20
    Private Const KennfeldSpalten As Integer = 30

    ''' <summary>
    ''' Selects from the catalogue the types of the series, design and frequency given in
    ''' specifications(0). With checkRelease, types not released are left out unless the user is
    ''' an administrator or has the right for them; a filter, when given, is a project key, which
    ''' keeps the types stored with that project (ProjektTypen). When a duty point is given (volume VOL in m³/s and pressure DR in Pa, both
    ''' above 0), a type is kept only if it reaches the point (see Drehzahl) at a speed up to NV,
    ''' or up to its top speed nmax when NV is 0.
    ''' The hits become specifications(1..n) (copies of entry 0 with type, curve numbers,
    ''' diameter and the design's calculation type and motor range) and fans the performance map of the hits: pressures YPunkt(zy) (Pa at standard
    ''' density) by volumes XPunkt(zy, zx) (m³/h) up to the largest volume and pressure of the
    ''' hits at top speed; TypNr(s, zy, zx) lists the hits (by their index in specifications) that
    ''' reach that point; ZY and ZX mark the point nearest the duty point. Returns n.
    ''' </summary>
    Public Function VentilatorenAbfragen(ByRef specifications() As obj_VorgabeListe, ByRef fans As obj_VentListe, ByVal admin As Boolean, ByVal unreleasedRight As Boolean, ByVal catalog As DataTable, ByVal checkRelease As Boolean, ByVal paths As obj_Daten, ByVal filter As String) As Integer
        Dim query As obj_VorgabeListe = specifications(0)
        Dim rows() As DataRow
        If String.IsNullOrEmpty(filter) Then rows = catalog.Select() Else rows = ProjektTypen(catalog, filter)

        Dim hits As New List(Of obj_VorgabeListe)
        Dim hitRows As New List(Of DataRow)
        For Each row As DataRow In rows
            If CStr(row("Baureihe")) <> query.BAUREIHE OrElse CStr(row("Bauform")) <> query.BAUFORM _
               OrElse CInt(row("Frequenz")) <> query.Frequenz Then Continue For
            If checkRelease AndAlso Not (admin OrElse unreleasedRight OrElse CBool(row("Freigabe"))) Then Continue For
            If query.VOL > 0 AndAlso query.DR > 0 Then
                Dim n As Double = Drehzahl(row, CDbl(query.VOL), CDbl(query.DR))
                Dim limit As Double = If(query.NV > 0, CDbl(query.NV), CDbl(row("nmax")))
                If n <= 0 OrElse n > limit Then Continue For
            End If
            Dim hit As obj_VorgabeListe = query
            hit.TYP = CStr(row("Typ"))
            hit.ID = hit.TYP
            hit.Knr_dp = CInt(row("Knr_dp"))
            hit.Knr_Pw = CInt(row("Knr_Pw"))
            hit.D2smin = CDec(row("D2"))
            hit.D2smax = CDec(row("D2"))
            hit.AO = CDec(row("AO"))
            hit.DOB = CDec(row("DOB"))
            hit.DOH = CDec(row("DOH"))
            ' The design's calculation type and the motor frame sizes and mounting it takes.
            hit.Rechenart = CInt(Val(Wert(row, "Rechenart")))
            hit.MBGmin = CInt(Val(Wert(row, "MBGmin")))
            hit.MBGmax = CInt(Val(Wert(row, "MBGmax")))
            hit.MBauform = Wert(row, "MBauform")
            hits.Add(hit)
            hitRows.Add(row)
        Next

        Dim count As Integer = hits.Count
        ReDim Preserve specifications(count)
        For i As Integer = 0 To count - 1
            specifications(i + 1) = hits(i)
        Next

        ' The map spans the hits at top speed.
        Dim vMax As Double = 0
        Dim pMax As Double = 0
        For Each row As DataRow In hitRows
            Dim d2 As Double = CDbl(row("D2"))
            Dim u2 As Double = Math.PI * d2 * CDbl(row("nmax")) / 60
            For Each point As Double() In Kurve(CInt(row("Knr_dp")))
                vMax = Math.Max(vMax, point(0) * Math.PI / 4 * d2 * d2 * u2)
                pMax = Math.Max(pMax, point(1) * KennfeldDichte / 2 * u2 * u2)
            Next
        Next

        fans.NVent = count
        fans.NY = KennfeldZeilen - 1
        ReDim fans.NX(KennfeldZeilen - 1)
        ReDim fans.YPunkt(KennfeldZeilen - 1)
        ReDim fans.XPunkt(KennfeldZeilen - 1, KennfeldSpalten - 1)
        Dim lists(KennfeldZeilen - 1, KennfeldSpalten - 1) As List(Of Integer)
        Dim deepest As Integer = 0
        For zy As Integer = 0 To KennfeldZeilen - 1
            fans.NX(zy) = KennfeldSpalten - 1
            fans.YPunkt(zy) = CSng(pMax * (zy + 1) / KennfeldZeilen)
            For zx As Integer = 0 To KennfeldSpalten - 1
                Dim v As Double = vMax * (zx + 1) / KennfeldSpalten
                fans.XPunkt(zy, zx) = CSng(v * 3600)
                lists(zy, zx) = New List(Of Integer)
                For i As Integer = 0 To count - 1
                    Dim n As Double = Drehzahl(hitRows(i), v, fans.YPunkt(zy))
                    If n > 0 AndAlso n <= CDbl(hitRows(i)("nmax")) Then lists(zy, zx).Add(i + 1)
                Next
                deepest = Math.Max(deepest, lists(zy, zx).Count)
            Next
        Next
        fans.NGleich = Math.Max(deepest, 1) - 1
        ReDim fans.TypNr(fans.NGleich, KennfeldZeilen - 1, KennfeldSpalten - 1)
        For zy As Integer = 0 To KennfeldZeilen - 1
            For zx As Integer = 0 To KennfeldSpalten - 1
                For s As Integer = 0 To lists(zy, zx).Count - 1
                    fans.TypNr(s, zy, zx) = lists(zy, zx)(s)
                Next
            Next
        Next

        fans.ZY = 0
        fans.ZX = 0
        If query.VOL > 0 AndAlso query.DR > 0 AndAlso vMax > 0 AndAlso pMax > 0 Then
            fans.ZY = Math.Max(0, Math.Min(KennfeldZeilen - 1, CInt(Math.Round(CDbl(query.DR) / pMax * KennfeldZeilen)) - 1))
            fans.ZX = Math.Max(0, Math.Min(KennfeldSpalten - 1, CInt(Math.Round(CDbl(query.VOL) / vMax * KennfeldSpalten)) - 1))
        End If
        Return count
    End Function

    ''' <summary>
    ''' The speed (1/min) at which the type (catalogue row) delivers the volume v (m³/s) against
    ''' the pressure p (Pa, standard density), or 0 when its curve cannot reach the point: its
    ''' pressure set solved as the chart solves a fan's curve (see Kurvendrehzahl).
    ''' </summary>
    Private Function Drehzahl(ByVal row As DataRow, ByVal v As Double, ByVal p As Double) As Double
        Dim curve As List(Of Double()) = Kurve(CInt(row("Knr_dp")))
        Return Kurvendrehzahl(curve.ConvertAll(Function(x) CSng(x(0))).ToArray(), curve.ConvertAll(Function(x) CSng(x(1))).ToArray(), CDbl(row("D2")), v, p, KennfeldDichte)
    End Function

    ''' <summary>
    ''' The speed (1/min, rounded up) of the specification's type (its catalogue row of type and
    ''' design) at the operating point bp by the fan laws: the speed at which it meets the point
    ''' (see Drehzahl, the pressure taken back to standard density), its top speed nmax where
    ''' that is higher or the curve never meets the point, its catalogue speed n0 for a point
    ''' without flow or pressure; 0 for a type the catalogue lacks.
    ''' </summary>
    Private Function Typdrehzahl(ByVal spec As obj_VorgabeListe, ByVal bp As obj_Betriebspunkt) As Decimal
        For Each row As DataRow In DataFiles.Load("Katalog.xml").Tables("22632").Rows
            If CStr(row("Typ")) <> spec.TYP OrElse CStr(row("Bauform")) <> spec.BAUFORM Then Continue For
            Dim n As Double = CDbl(row("n0"))
            If bp.Vorgabe.Vol > 0 AndAlso bp.Vorgabe.dP > 0 Then
                n = Drehzahl(row, bp.Vorgabe.Vol, bp.Vorgabe.dP * KennfeldDichte / bp.Daten.Rho(0))
                If n <= 0 OrElse n > CDbl(row("nmax")) Then n = CDbl(row("nmax"))
            End If
            Return CDec(Math.Ceiling(n))
        Next
        Return 0D
    End Function

    ' The points (phi, psi) of a characteristic set, from the table KennwerteLaden read.
    Private Function Kurve(ByVal kind As Integer) As List(Of Double())
        Dim points As New List(Of Double())
        If _kennwerte Is Nothing Then _kennwerte = DataFiles.Load("Katalog.xml").Tables("43587")
        For Each row As DataRow In _kennwerte.Select("Kenntyp = " & kind.ToString(Globalization.CultureInfo.InvariantCulture), "Punkt")
            points.Add(New Double() {CDbl(row("Phi")), CDbl(row("Psi"))})
        Next
        Return points
    End Function

#End Region

    Private Shared Function Wert(ByVal row As DataRow, ByVal column As String) As String
        If Not row.Table.Columns.Contains(column) OrElse IsDBNull(row(column)) Then Return ""
        Return CStr(row(column))
    End Function

    Private Shared Function Voll(ByVal folder As String, ByVal basePath As String) As String
        If folder = "" OrElse Path.IsPathRooted(folder) Then Return folder
        Return Path.Combine(basePath, folder)
    End Function

    Private Shared Function Ordner(ByVal folder As String) As String
        If folder = "" OrElse folder.EndsWith(Path.DirectorySeparatorChar) OrElse folder.EndsWith("/") Then Return folder
        Return folder & Path.DirectorySeparatorChar
    End Function

End Class
End Namespace
