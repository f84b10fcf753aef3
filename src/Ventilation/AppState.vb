' Keeps the shared state of the ventilation program in module fields and runs its start-up,
' user-file persistence and shutdown. InitializeSettings goes through a fixed sequence. It seeds
' form geometry, loads the splash image and resolves paths. It then opens the databases through
' OutputService, calls LoadUserData, loads series, materials, characteristic values and prices
' from the DataSets, and calls LoadUserData again when user data is available. LoadUserData and
' SaveUserData read and write one user file in the same field order, so they must change together.
' The remaining helpers read this state for form placement, translation, series queries and value
' formatting.
Imports RVent2

Namespace Ventilation
Partial Module AppState

    ''' <summary>
    ''' Set in InitializeSettings from whether one file under AppPath exists; each outcome takes its
    ''' value from its own PayloadReader entry.
    ''' </summary>
    Friend UseLocalData As Boolean
    ''' <summary>
    ''' Result of FanDatabaseOpener. InitializeSettings compares it with payload values to choose
    ''' the server branch, the fan-table read and the LoadMaterials call.
    ''' </summary>
    Friend IsServerMode As Boolean
    ''' <summary>
    ''' Starts as the result of Acorn2. It is overwritten only after both limit tables have loaded
    ''' with their success values.
    ''' </summary>
    Friend HasProjectData As Boolean
    ''' <summary>
    ''' Result of UserDatabaseOpener for ControlDataSet.
    ''' </summary>
    Friend HasOptionData As Boolean
    Friend LastError As Integer
    ''' <summary>
    ''' Passed to SelfHolder125 with the user data. It is the base for LastCheckTime when the four
    ''' stored dates disagree, and for the time comparison after a reset.
    ''' </summary>
    Friend BaseTimeStamp As Double
    ''' <summary>
    ''' Set from Sentinel155 at the start of LoadUserData, then replaced from the user file or from
    ''' BaseTimeStamp; SaveUserData writes it into all four date slots.
    ''' </summary>
    Friend LastCheckTime As Date
    Friend ShowWarnings As Boolean
    ''' <summary>
    ''' Set in InitializeSettings from a UserRechte entry and then possibly replaced by a payload
    ''' flag; UpdateSeriesEntry passes it to the series query.
    ''' </summary>
    Friend HasAdminRights As Boolean

    'Globale Konstanten
    Friend Const Pi As Single =  _
    3.141592F
    ''' <summary>
    ''' Like Pi, these are Single constants, so values carry about seven significant digits; a sum
    ''' such as StandardTemperature + KelvinOffset is 20 + 273 = 293 in Single precision.
    ''' </summary>
    Friend Const AirDensity As Single =  _
    1.205F
    Friend Const StandardPressure As Single =  _
    101325.0F
    Friend Const StandardTemperature As Single =  _
    20.0F
    Friend Const KelvinOffset As Single =  _
    273.0F
    Friend Const Gravity As Single =  _
    9.81F
    Friend ReferenceHeight As Single


    ''' <summary>
    ''' Filled by PathLoader, after which InitializeSettings rewrites UserPath, DBPath, usrSPfad,
    ''' userstring and the provider fields. Every user-file access builds its file name from
    ''' UserPath.
    ''' </summary>
    Friend PathSettings As obj_Daten
    Friend LastMessage As String
    Friend LookupTable(,) As String

    Friend ProjectSettings As obj_ProjektSettings
    Friend ProjectFan As obj_ProjektVentilator

    'Bearbeitung bzw. Anzeige DB
    Friend ActiveSeriesIndex As Integer
    Friend ShowPreview As Boolean
    Friend IsCalculated As Boolean
    Friend AllowEdit As Boolean
    Friend IsFirstRun As Boolean
    ''' <summary>
    ''' Starts from a payload flag; in server mode it reflects the FanTableReader result. It gates
    ''' building the Companies name list.
    ''' </summary>
    Friend LoadSucceeded As Boolean
    Friend ForceReload As Boolean

    Friend ActiveFan As obj_Ventilator
    Friend CompareFan As obj_Ventilator
    Friend ReferenceFan As obj_Ventilator
    ''' <summary>
    ''' Receives entries from two catalogue tables in InitializeSettings and is then marked through
    ''' its Loaded member.
    ''' </summary>
    Friend ExecutionList As obj_AusführungsAuflistung
    Friend AirData As obj_LufttechnischeDaten
    Friend ShowDetails As Boolean
    Friend UseStandardAir As Boolean
    Friend IsRetry As Boolean
    Friend IsDirty As Boolean

    ''' <summary>
    ''' PriceMatrix and WeightMatrix are filled in this module only by LoadMaterials.
    ''' </summary>
    Friend PriceMatrix(,) As Decimal
    Friend WeightMatrix(,) As Decimal
    ''' <summary>
    ''' Sized in InitializeSettings and filled by InstanceHolder222 from a catalogue table. Too few
    ''' entries ends start-up with a message.
    ''' </summary>
    Friend SeriesNames() As String
    Friend SeriesGroups() As obj_Baureihengruppierung
    Friend CharacteristicValues() As obj_Kennwerte

    ''' <summary>
    ''' Sized twice in InitializeSettings. UpdateSeriesEntry edits one fixed entry of it and hands
    ''' the whole array to the series query.
    ''' </summary>
    Friend SpecificationList() As obj_VorgabeListe

    ''' <summary>
    ''' Rebuilt by FilterMaterialsByGroup from AllMaterials, which LoadMaterials fills, so the
    ''' filter gives nothing useful before materials are loaded.
    ''' </summary>
    Friend FilteredMaterials() As obj_Werkstoff
    Friend AllMaterials() As obj_Werkstoff
    Friend Nozzles() As obj_Düse
    Friend ControlCodes() As obj_AKZ3
    Friend Prices() As Decimal
    Friend PriceList As Obj_Preisliste

    'DB-Variablen
    Friend IsValid As Boolean
    Friend ActivePointCount As Integer
    Friend IsInitialized As Boolean
    Friend IsPrinting As Boolean
    Friend FanList As obj_VentListe
    ''' <summary>
    ''' OperatingPoints is always sized as PointCount plus a payload offset; the user file can
    ''' replace PointCount in LoadUserData's reset branch.
    ''' </summary>
    Friend PointCount As Integer
    Friend MaxPointIndex As Integer
    ''' <summary>
    ''' Each point carries a Vorgabe whose EinheitSel array is sized and filled by UnitListBuilder
    ''' and UnitFactorLoader before its Faktor values are divided by.
    ''' </summary>
    Friend OperatingPoints() As obj_Betriebspunkt
    Friend SelectedPoint As Integer
    Friend PointTotal As Integer
    Friend ReferencePoints() As obj_Betriebspunkt
    Friend LastUsedPath As String

    ''' <summary>
    ''' Its Kopftext and BPtext arrays are sized near the end of InitializeSettings.
    ''' </summary>
    Friend HeaderData As obj_Kopfdaten
    ''' <summary>
    ''' Holds captions, window geometry in FrmInfo, language indices and codes, units and the
    ''' dictionary. It is shared by form placement, translation and the user file.
    ''' </summary>
    Friend Settings As obj_Einstellungen
    Friend PrintOptions As obj_DruckOptionen
    Friend ScreenOptions As obj_ScreenOptionen

    Friend IsBackupEnabled As Boolean

    Friend LoginName As String    'Bearbeiter-ID
    ''' <summary>
    ''' Passed to SelfHolder125. Its StatusOk, Baureihen, UserRechte and Laufzeit drive the checks
    ''' in InitializeSettings and LoadUserData, and SaveUserData writes it as a record.
    ''' </summary>
    Friend CurrentUserData As obj_UserData

    Friend Customers() As obj_Kunde
    Friend Companies() As obj_Firma
    Friend Representatives() As obj_Vertretung
    ''' <summary>
    ''' Loaded from an embedded resource stream during InitializeSettings.
    ''' </summary>
    Friend SplashImage As Image


    ''' <summary>
    ''' The service objects are assigned during module field initialization, before any member of
    ''' the module uses them. ShutdownApplication sets these four fields to Nothing.
    ''' </summary>
    Friend OutputService As RVent2.Ausgabe = HarborVault.Invoke()
    Friend UserService As RVent2.Rvent2ClassUser = InstanceHolder0842.Invoke()
    Friend ProjectService As RVent2.RVent2ClsProjekt = AmberToken.Invoke()
    Friend ProjectDataService As RVent2.RVent2ClsProjektADO = SingletonHolder031.Invoke()
    ''' <summary>
    ''' Each DataSet field is assigned by its own Reed.Invoke call; the openers and table loaders in
    ''' InitializeSettings fill them.
    ''' </summary>
    Friend FanDataSet As DataSet = Reed.Invoke()
    Friend CatalogDataSet As DataSet = Reed.Invoke()
    Friend MaterialDataSet As DataSet = Reed.Invoke()
    Friend PriceDataSet As DataSet = Reed.Invoke()
    Friend LimitDataSet As DataSet = Reed.Invoke()
    Friend LimitAltDataSet As DataSet = Reed.Invoke()
    Friend ControlDataSet As DataSet = Reed.Invoke()

    ''' <summary>
    ''' Set from a resource in InitializeSettings before any of the three database openers receives
    ''' it.
    ''' </summary>
    Private ConnectionTag As String = ""


    ''' <summary>
    ''' Windows Forms needs its UI thread in a single-threaded apartment. StartupHook and
    ''' NectarToken run before the display form is handed to SentinelHolder091.
    ''' </summary>
    <STAThread>
    Friend Sub Main()
        StartupHook.Initialize()
        NectarToken.Invoke()
        SentinelHolder091.Invoke(My.Forms.FrmAnzeige)
    End Sub

    '*************************************************************************************************************
    'Programm-Beendigung
    Friend Sub ShutdownApplication()

    '*************************************************************************************************************

        OutputService = Nothing
        ' The four service references are cleared first, so no step after this point may use
        ' OutputService or the other services.
        UserService = Nothing
        ProjectService = Nothing
        ProjectDataService = Nothing

        ' Exceptions from SingletonHolder135 are swallowed so that the two final calls still run.
        Try
            SingletonHolder135.Apply(My.Forms.FrmAnzeige)
        Catch ex As Exception
        End Try

        InstanceHolder0222.Invoke()
        ' SentinelHolder149 is also called directly where InitializeSettings and LoadUserData stop
        ' on a failure.
        SentinelHolder149.Invoke()

    End Sub

    ''' <summary>
    ''' Takes the program from empty fields to a loaded catalogue in a fixed order: window defaults,
    ''' splash image, paths, databases, user data, then series, materials, characteristic values and
    ''' prices. Later steps read what earlier ones set, for example CurrentUserData before the
    ''' rights check and PathSettings.DBPath before the table loaders, so the steps should not be
    ''' reordered. Failures show a message and call SentinelHolder149 or ShutdownApplication rather
    ''' than throwing.
    ''' </summary>
    Friend Sub InitializeSettings()

        '************************************************************************************************************
        Dim c01 As Integer
        Dim impressum() As String
        Dim ass As System.Reflection.Assembly
        Dim path As String
        Dim resStream As System.IO.Stream
        Dim clsUser As obj_UserData
        Dim dbret As Long
        '*************************************************************************************************************


        ReDim SeriesNames(PayloadReader.ReadInt32(74152) - 1)
        ' Every ReDim here takes a count from PayloadReader and subtracts one, because VB array
        ' bounds are upper indices, not lengths.
        ReDim SpecificationList(PayloadReader.ReadInt32(74156) - 1)

        '...Lokale Formulardaten
        With Settings
            ' FrmInfo gets one entry for each window seeded below. ClampFormToScreen finds entries
            ' by Name, so these names must equal the forms' names as Sentinel0414 reports them.
            ReDim .capt(PayloadReader.ReadInt32(74160) - 1)
            ReDim .TxtP(PayloadReader.ReadInt32(74164) - 1)
            ReDim .FrmInfo(PayloadReader.ReadInt32(74168) - 1)
            ' Each block gives one window a default Name, Top, Left, Width and Height;
            ' LoadUserData may later replace the whole array from the user file.
            With .FrmInfo(PayloadReader.ReadInt32(74172))
                .Name = TextResources.GetResource(6108)
                .Top = PayloadReader.ReadInt32(74176)
                .Left = PayloadReader.ReadInt32(74180)
                .Width = PayloadReader.ReadInt32(74184)
                .Height = PayloadReader.ReadInt32(74188)
            End With
            With .FrmInfo(PayloadReader.ReadInt32(74192))
                .Name = TextResources.GetResource(6480)
                .Top = PayloadReader.ReadInt32(74196)
                .Left = PayloadReader.ReadInt32(74200)
                .Width = PayloadReader.ReadInt32(74204)
                .Height = PayloadReader.ReadInt32(74208)
            End With
            With .FrmInfo(PayloadReader.ReadInt32(74212))
                .Name = TextResources.GetResource(6501)
                .Top = PayloadReader.ReadInt32(74216)
                .Left = PayloadReader.ReadInt32(74220)
                .Width = PayloadReader.ReadInt32(74224)
                .Height = PayloadReader.ReadInt32(74228)
            End With
            With .FrmInfo(PayloadReader.ReadInt32(74232))
                .Name = TextResources.GetResource(6516)
                .Top = PayloadReader.ReadInt32(74236)
                .Left = PayloadReader.ReadInt32(74240)
                .Width = PayloadReader.ReadInt32(74244)
                .Height = PayloadReader.ReadInt32(74248)
            End With
        End With

        'Texte zur Abbildung
        ReDim impressum(PayloadReader.ReadInt32(74252) - 1)
        ' impressum must already be sized, because FillImprint writes by index and an index past
        ' the bound raises IndexOutOfRangeException.
        FillImprint(impressum)

        ' FlintTide receives OutputService and Settings here, and again in LoadUserData's reset
        ' branch before the unit lists are rebuilt.
        FlintTide.Apply(OutputService, Settings)
        ' ConnectionTag must be set before the three database openers below, which all receive it.
        ConnectionTag = TextResources.GetResource(43170)
        UserInitializer.Apply(My.User)

        ass = InstanceHolder0802.Invoke()
        c01 = PayloadReader.ReadInt32(74256)
        path = ""
        ' Builds path piece by piece from assembly-derived text. Each pass appends the piece at
        ' c01 and advances c01, until SingletonHolder0102 applied to the piece at the other offset
        ' gives the stop value.
        Do While SingletonHolder0102.Invoke(InstanceHolder0662.Invoke(SentinelHolder041.Apply(ass), c01, PayloadReader.ReadInt32(74268)), TextResources.GetResource(10752), PayloadReader.ReadInt32(74272) <> 0) <> PayloadReader.ReadInt32(74276)
            path = SelfHolder110.FormatText(path, InstanceHolder0662.Invoke(SentinelHolder041.Apply(ass), c01, PayloadReader.ReadInt32(74260)))
            c01 += PayloadReader.ReadInt32(74264)
        Loop
        ' The collected path goes through TextFormatter and is joined with a resource name to form
        ' the name of the embedded splash resource.
        path = TextFormatter.Invoke(path)
        resStream = ResourceStreamReader.Apply(ass, SelfHolder110.FormatText(path, TextResources.GetResource(43205)))
        ' MapleAnchor turns the resource stream into SplashImage.
        SplashImage = MapleAnchor.Invoke(resStream)

        '...Daten aus Setup übernehmen
        PathLoader.Apply(OutputService, PathSettings)

        ' Three subfolder names under UserPath are each checked with SelfHolder111 and, on the
        ' outcome that the payload comparison selects, passed to Sentinel0813.
        If If(SelfHolder111.Invoke(SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43244))), 1, 0) = PayloadReader.ReadInt32(74280) Then _
                Sentinel0813.Invoke(SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43244)))
        If If(SelfHolder111.Invoke(SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43253))), 1, 0) = PayloadReader.ReadInt32(74284) Then
            Sentinel0813.Invoke(SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43253)))
        End If
        If If(SelfHolder111.Invoke(SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43274))), 1, 0) = PayloadReader.ReadInt32(74288) Then
            Sentinel0813.Invoke(SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43274)))
        End If
        ' UserPath now ends in the third subfolder, so the user file read and written later lives
        ' there.
        PathSettings.UserPath = SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43274))

        ' FallbackHolder05 is given a file under AppPath, and its result selects which payload
        ' flag UseLocalData receives.
        If FallbackHolder05.Invoke(SelfHolder110.FormatText(PathSettings.AppPath, TextResources.GetResource(6622))) Then
            UseLocalData = PayloadReader.ReadInt32(74292) <> 0
        Else
            UseLocalData = PayloadReader.ReadInt32(74296) <> 0
        End If

        ' usrSPfad is rebuilt by concatenating a payload-given range of impressum entries, so
        ' FillImprint must have run and the range must lie inside the array.
        PathSettings.usrSPfad = ""
        For c01 = SentinelHolder141.Invoke(impressum, PayloadReader.ReadInt32(74300)) To PayloadReader.ReadInt32(74308) Step PayloadReader.ReadInt32(74304)
            PathSettings.usrSPfad = SelfHolder110.FormatText(PathSettings.usrSPfad, impressum(c01))
        Next c01

        '...Ventilatordatenbank öffnen
        IsServerMode = FanDatabaseOpener.Apply(OutputService, PathSettings.AppPath, ConnectionTag, clsUser, CatalogDataSet, MaterialDataSet)

        '...Projektdatenbank öffnen
        HasProjectData = Acorn2.Apply(OutputService, PathSettings.AppPath, ConnectionTag, clsUser, LimitDataSet, LimitAltDataSet)

        '...Userverwaltung
        HasOptionData = UserDatabaseOpener.Apply(OutputService, PathSettings.AppPath, ConnectionTag, clsUser, ControlDataSet)

        'UserSettings
        PathSettings.userstring = TextResources.GetResource(43315)

        '-----------------------------------------------------------
        '.......Userdaten einlesen vorbereiten
        '-----------------------------------------------------------
        ReDim Customers(PayloadReader.ReadInt32(74312) - 1)
        ' Customers, Companies and Representatives are sized before SelfHolder125 and the company
        ' loader receive them.
        ReDim Companies(PayloadReader.ReadInt32(74316) - 1)
        ReDim Representatives(PayloadReader.ReadInt32(74320) - 1)

        ' SelfHolder125 gets the user service, CurrentUserData, paths, BaseTimeStamp and
        ' Representatives. The same call repeats after LoadUserData with a second pair of payload
        ' flags.
        SelfHolder125.Apply(UserService, CurrentUserData, PathSettings, BaseTimeStamp, Representatives, PayloadReader.ReadInt32(74324) <> 0, PayloadReader.ReadInt32(74328) <> 0)

        ' In server mode the server DBPath is kept in ProjektServer. DBPath and both providers
        ' switch to a local subfolder only when both the ListData and DicData files exist there.
        ' Otherwise both providers take the other resource and ProjektPath points at the server.
        If If(IsServerMode, 1, 0) = PayloadReader.ReadInt32(74332) Then
            'Server
            PathSettings.ProjektServer = PathSettings.DBPath

            If FallbackHolder05.Invoke(HandleSlot133.Invoke(PathSettings.AppPath, TextResources.GetResource(6208), PathSettings.ListData, TextResources.GetResource(43368))) And _
               FallbackHolder05.Invoke(HandleSlot133.Invoke(PathSettings.AppPath, TextResources.GetResource(6208), PathSettings.DicData, TextResources.GetResource(43368))) Then

                PathSettings.DBPath = SelfHolder110.FormatText(PathSettings.AppPath, TextResources.GetResource(6208))
                PathSettings.DataProvider = TextResources.GetResource(6140)
                PathSettings.ProjektProvider = TextResources.GetResource(6140)

            Else
                PathSettings.DataProvider = TextResources.GetResource(43377)
                PathSettings.ProjektPath = PathSettings.ProjektServer
                PathSettings.ProjektProvider = TextResources.GetResource(43377)
            End If

            ' dbret decides whether MaterialDataSet is loaded. Any other result shows a message
            ' and calls SentinelHolder149.
            dbret = SingletonHolder037.Apply(OutputService, PathSettings)

            If dbret = PayloadReader.ReadInt32(74336) Then
                '...Datenzugriff erfolgreich
                Dim lret As Long = SingletonHolder018.Apply(OutputService, MaterialDataSet, PathSettings)
            Else
                Dim myBtn As MsgBoxResult
                myBtn = OnyxBeacon.Invoke(TextResources.GetResource(43420), CType(PayloadReader.ReadInt32(74340), MsgBoxStyle), TextResources.GetResource(6680))
                SentinelHolder149.Invoke()
            End If
        End If

        ' Sentinel130 receives the MaterialDataSet table that Gravel selects by name, so that
        ' DataSet must already hold the table.
        Sentinel130.Apply(OutputService, Settings, Gravel.Apply(SentinelHolder065.Apply(MaterialDataSet), TextResources.GetResource(43469)))

        ' First LoadUserData pass. The second pass ends the successful path of this method.
        LoadUserData(PayloadReader.ReadInt32(74344) <> 0)

        '.......Lokale Formulardaten neu einlesen
        SettingsSaver.Apply(OutputService, Settings, PayloadReader.ReadInt32(74348), Gravel.Apply(SentinelHolder065.Apply(MaterialDataSet), TextResources.GetResource(6237)))

        SelfHolder125.Apply(UserService, CurrentUserData, PathSettings, BaseTimeStamp, Representatives, PayloadReader.ReadInt32(74352) <> 0, PayloadReader.ReadInt32(74356) <> 0)

        ' When CurrentUserData.StatusOk matches the payload value after the second SelfHolder125
        ' call, the login form is shown through InstanceHolder078.
        If If(CurrentUserData.StatusOk, 1, 0) = PayloadReader.ReadInt32(74360) Then
            Dim resmessage As DialogResult = InstanceHolder078.Apply(My.Forms.LoginForm)
        End If

        ' A SingletonHolder0102 test on PathSettings.userstring decides whether user data is
        ' unavailable. In that case a message is shown and ShutdownApplication runs, and none of
        ' the catalogue loading in the Else branch happens.
        If SingletonHolder0102.Invoke(PathSettings.userstring, "", PayloadReader.ReadInt32(74364) <> 0) = PayloadReader.ReadInt32(74368) Then
            'Userdaten nicht verfügbar
            OnyxBeacon.Invoke(TextResources.GetResource(43478), CType(PayloadReader.ReadInt32(74372), MsgBoxStyle), "")
            ShutdownApplication()
        Else

            ' Server mode loads the catalogue in one of two ways, depending on DataProvider. The
            ' local-provider branch first requires an RBUData file under DBPath before the rights
            ' check, and a further file before the limit tables. The other branch runs the same
            ' steps without those file checks.
            If If(IsServerMode, 1, 0) = PayloadReader.ReadInt32(74376) Then
                If SingletonHolder0102.Invoke(PathSettings.DataProvider, TextResources.GetResource(6140), PayloadReader.ReadInt32(74380) <> 0) = PayloadReader.ReadInt32(74384) Then
                    If FallbackHolder05.Invoke(HandleSlot012.Invoke(PathSettings.DBPath, PathSettings.RBUData, TextResources.GetResource(43368))) Then

                        ' The loop tests the same UserRechte entry on every pass and leaves at the
                        ' first true result, setting HasAdminRights from a payload flag.
                        For c01 = PayloadReader.ReadInt32(74392) To SentinelHolder141.Invoke(CurrentUserData.Baureihen, PayloadReader.ReadInt32(74388)) Step PayloadReader.ReadInt32(74404)
                            If CurrentUserData.UserRechte(PayloadReader.ReadInt32(74396)) Then
                                HasAdminRights = PayloadReader.ReadInt32(74400) <> 0
                                Exit For
                            End If
                        Next c01

                    End If

                    ' Sentinel092 loads CatalogDataSet for the current PathSettings. Every later
                    ' series, characteristic-value and execution step reads tables from it.
                    Dim catalogRet As Long = Sentinel092.Apply(OutputService, CatalogDataSet, PathSettings)

                    If If(HasProjectData, 1, 0) = PayloadReader.ReadInt32(74408) And _
                        FallbackHolder05.Invoke(SelfHolder110.FormatText(PathSettings.DBPath, TextResources.GetResource(43519))) Then
                        ' The second limit table is loaded only when the first returns its success
                        ' value. HasProjectData changes only when both succeed; otherwise it keeps
                        ' the opener's result.
                        Dim relret As Long = LimitTableLoader.Apply(OutputService, LimitDataSet, PathSettings)
                        If relret = PayloadReader.ReadInt32(74412) Then
                            relret = LimitAltTableLoader.Apply(OutputService, LimitAltDataSet, PathSettings)
                            If relret = PayloadReader.ReadInt32(74416) Then HasProjectData = PayloadReader.ReadInt32(74420) <> 0
                        End If
                    End If
                Else
                    For c01 = PayloadReader.ReadInt32(74428) To SentinelHolder141.Invoke(CurrentUserData.Baureihen, PayloadReader.ReadInt32(74424)) Step PayloadReader.ReadInt32(74440)
                        If CurrentUserData.UserRechte(PayloadReader.ReadInt32(74432)) Then
                            HasAdminRights = PayloadReader.ReadInt32(74436) <> 0
                            Exit For
                        End If
                    Next c01
                    Dim catalogRet As Long = Sentinel092.Apply(OutputService, CatalogDataSet, PathSettings)
                    ' Same limit-table sequence as in the other provider branch, without the extra
                    ' file check.
                    If If(HasProjectData, 1, 0) = PayloadReader.ReadInt32(74444) Then
                        Dim relret As Long = LimitTableLoader.Apply(OutputService, LimitDataSet, PathSettings)
                        If relret = PayloadReader.ReadInt32(74448) Then
                            relret = LimitAltTableLoader.Apply(OutputService, LimitAltDataSet, PathSettings)
                            If relret = PayloadReader.ReadInt32(74452) Then HasProjectData = PayloadReader.ReadInt32(74456) <> 0
                        End If
                    End If
                End If
            End If
            ' LoadSucceeded and ActiveSeriesIndex get starting values before the fan table is read
            ' with that index.
            LoadSucceeded = PayloadReader.ReadInt32(74460) <> 0
            ActiveSeriesIndex = PayloadReader.ReadInt32(74464)

            Dim lfrad As RVent1.Laufrad1 = Sentinel1404.Invoke()

            '...Ventilatortabelle lesen
            If If(IsServerMode, 1, 0) = PayloadReader.ReadInt32(74468) Then
                ' LoadSucceeded is True when FanTableReader returns anything other than the
                ' failure value.
                LoadSucceeded = FanTableReader.Apply(ProjectDataService, FanDataSet, ActiveSeriesIndex, CurrentUserData, PathSettings) <> PayloadReader.ReadInt32(74472)
            End If

            '...Hersteller
            If LoadSucceeded Then
                'Namensliste aufbauen
                If SentinelHolder141.Invoke(Companies, PayloadReader.ReadInt32(74476)) = PayloadReader.ReadInt32(74480) Then _
                       SelfHolder030.Apply(ProjectDataService, Companies, PathSettings)
            End If

            '....Baureihen-Auswahl..........................................................................................
            Sequoia.Apply(OutputService, SeriesGroups, Gravel.Apply(SentinelHolder065.Apply(CatalogDataSet), TextResources.GetResource(43546)))

            '...Baureihenkennung  erzeugen...................................................................................
            InstanceHolder222.Apply(OutputService, SeriesNames, HasAdminRights, CurrentUserData.Baureihen, Gravel.Apply(SentinelHolder065.Apply(CatalogDataSet), TextResources.GetResource(22632)))

            ' Too few series names, or the same userstring test as before, shows the user-data
            ' message and calls SentinelHolder149.
            If SentinelHolder141.Invoke(SeriesNames, PayloadReader.ReadInt32(74484)) < PayloadReader.ReadInt32(74488) Or _
               SingletonHolder0102.Invoke(PathSettings.userstring, "", PayloadReader.ReadInt32(74492) <> 0) = PayloadReader.ReadInt32(74496) Then

                OnyxBeacon.Invoke(TextResources.GetResource(43478), CType(PayloadReader.ReadInt32(74500), MsgBoxStyle), "")
                SentinelHolder149.Invoke()

            End If
            ' A True HasAdminRights is replaced by a payload flag, while False stays False.
            If HasAdminRights Then HasAdminRights = PayloadReader.ReadInt32(74504) <> 0

            '....Freigabe-Test..
            If If(IsServerMode, 1, 0) = PayloadReader.ReadInt32(74508) Then _
              LoadMaterials()

            '....Mögliche Kennzahlen
            Sentinel080.Apply(OutputService, CharacteristicValues, Gravel.Apply(SentinelHolder065.Apply(CatalogDataSet), TextResources.GetResource(43587)))

            '...Ausführungsvarianten von Kennzahlen ableiten
            SingletonHolder084.Apply(OutputService, ExecutionList, Gravel.Apply(SentinelHolder065.Apply(CatalogDataSet), TextResources.GetResource(13563)))
            ' ExecutionList is filled from two catalogue tables in this order before its Loaded
            ' flag is set.
            InstanceHolder97.Apply(OutputService, ExecutionList, Gravel.Apply(SentinelHolder065.Apply(CatalogDataSet), TextResources.GetResource(34)))

            '......................................................................
            Wattle.Apply(OutputService, PriceList, Gravel.Apply(SentinelHolder065.Apply(PriceDataSet), TextResources.GetResource(43608)))

            '...Tabelleninhalte übergeben
            ExecutionList.Loaded = PayloadReader.ReadInt32(74512) <> 0

            'Suchkriterien zur Datenabfrage in der VentilatorDB
            ReDim SpecificationList(PayloadReader.ReadInt32(74516) - 1)

            '...Druckkopfdaten initialisieren
            With HeaderData
                ' The header arrays are reallocated, so any earlier header text is discarded.
                ReDim .Kopftext(PayloadReader.ReadInt32(74520) - 1)
                ReDim .BPtext(PayloadReader.ReadInt32(74524) - 1)
            End With

            ' IsBackupEnabled is set before the second LoadUserData pass, which may call
            ' SaveUserData.
            IsBackupEnabled = PayloadReader.ReadInt32(74528) <> 0

            ' Second LoadUserData pass, run only on the path where user data was available.
            LoadUserData(PayloadReader.ReadInt32(74532) <> 0)
        End If
    End Sub

    ''' <summary>
    ''' Fills AllMaterials, Prices, Nozzles, ControlCodes, WeightMatrix and PriceMatrix, each
    ''' through its own loader. All loaders share one lfrad from Sentinel1404 and PathSettings.
    ''' InitializeSettings calls it in server mode, and FilterMaterialsByGroup reads AllMaterials,
    ''' so the filter depends on this call having run.
    ''' </summary>
    Public Sub LoadMaterials()

        'Freigabe für Ausführungsvarianten Schleuderlüfter

        Dim lfrad As RVent1.Laufrad1 = Sentinel1404.Invoke()
        SingletonHolder081.Apply(lfrad, AllMaterials, PathSettings)
        Moss.Apply(lfrad, Prices, PathSettings)
        Sentinel1284.Apply(lfrad, Nozzles, PathSettings)
        DriftSignal.Apply(lfrad, ControlCodes, PathSettings)
        SentinelHolder001.Apply(lfrad, WeightMatrix, PathSettings)
        SingletonHolder147.Apply(lfrad, PriceMatrix, PathSettings)

    End Sub

    ''' <summary>
    ''' Rebuilds FilteredMaterials from scratch. The array is first sized from the payload. Each
    ''' material whose Gruppe passes the SingletonHolder0102 test against groupName then grows the
    ''' array through ReDim Preserve, which keeps the earlier matches, and is stored in the slot
    ''' SentinelHolder141 reports for the grown array. Material order follows AllMaterials.
    ''' </summary>
    Friend Sub FilterMaterialsByGroup(ByVal groupName As String)

        ReDim FilteredMaterials(PayloadReader.ReadInt32(74536) - 1)
        Dim smax As Integer = SentinelHolder141.Invoke(AllMaterials, PayloadReader.ReadInt32(74540))
        For c02 As Integer = PayloadReader.ReadInt32(74544) To smax Step PayloadReader.ReadInt32(74572)
            If SingletonHolder0102.Invoke(AllMaterials(c02).Gruppe, groupName, PayloadReader.ReadInt32(74548) <> 0) _
                           = PayloadReader.ReadInt32(74552) Then
                ReDim Preserve FilteredMaterials(SentinelHolder141.Invoke(FilteredMaterials, PayloadReader.ReadInt32(74556)) + PayloadReader.ReadInt32(74560) + PayloadReader.ReadInt32(74564) - 1)
                FilteredMaterials(SentinelHolder141.Invoke(FilteredMaterials, PayloadReader.ReadInt32(74568))) = AllMaterials(c02)
            End If
        Next c02
    End Sub

    ''' <summary>
    ''' Passes every table that SentinelHolder065 yields for dataSource to Iris.Apply, in the order
    ''' of that collection.
    ''' </summary>
    Friend Sub EnumerateTables(ByRef dataSource As DataSet)

        Dim table As DataTable
        For Each table In SentinelHolder065.Apply(dataSource)
            Iris.Apply(table)
        Next

    End Sub


    ''' <summary>
    ''' Resets the operating points, language and print and screen options to defaults, then reads
    ''' the user file from UserPath. The file starts with four dates and a check value. Only a
    ''' matching check value lets the language and window data be read, and the full settings and
    ''' points only when resetDefaults matches. An exception restores the defaults. A final block
    ''' applies the Laufzeit rules and may save through SaveUserData. The read order must mirror
    ''' SaveUserData's write order.
    ''' </summary>
    Public Sub LoadUserData(Optional ByVal resetDefaults As Boolean = False)

        '*************************************************************************************************************
        'Übernahme ex-setup und capt
        '*************************************************************************************************************
        Dim msgText, msgTitle As String
        Dim y1 As Integer
        Dim dt0, dt1, dt2, dt3 As Date
        Dim h As Short
        Dim a As Integer
        Dim m1 As Integer
        Dim clsUser As obj_UserData

        '*************************************************************************************************************

        clsUser = New obj_UserData


        '-------------------------------------------------------------------------------------------------------------
        PointCount = PayloadReader.ReadInt32(74576)
        ' OperatingPoints is reallocated, so earlier points are dropped. The loop then sizes and
        ' fills EinheitSel for a payload-given range of points before one point's Vorgabe gets its
        ' defaults.
        MaxPointIndex = PayloadReader.ReadInt32(74580)
        ReDim OperatingPoints(PointCount + PayloadReader.ReadInt32(74584) - 1)

        'Einheitenvorbelegung
        For a = PayloadReader.ReadInt32(74588) To PayloadReader.ReadInt32(74600) Step PayloadReader.ReadInt32(74596)
            ReDim OperatingPoints(a).Vorgabe.EinheitSel(PayloadReader.ReadInt32(74592) - 1)
            ' UnitListBuilder must run before UnitFactorLoader, which fills factors for the
            ' entries the builder created from Settings.Einheiten.
            UnitListBuilder.Apply(OutputService, OperatingPoints(a).Vorgabe.EinheitSel)
            UnitFactorLoader.Apply(OutputService, OperatingPoints(a).Vorgabe.EinheitSel, Settings.Einheiten)
        Next
        ' Defaults for one Vorgabe. Rho, T and P are assigned before R is derived from them, and
        ' EinheitSel must already hold factors because Vol and dP divide by its Faktor entries.
        With OperatingPoints(PayloadReader.ReadInt32(74604)).Vorgabe
            .Medium = PayloadReader.ReadInt32(74608)
            .lf_selected = PayloadReader.ReadInt32(74612)
            .ptot = PayloadReader.ReadInt32(74616) <> 0
            .Freiansaug = PayloadReader.ReadInt32(74620) <> 0
            .SS = PayloadReader.ReadSingle(74624)
            .Rho_sel = PayloadReader.ReadInt32(74628) <> 0
            .T_sel = PayloadReader.ReadInt32(74632) <> 0
            .P_sel = PayloadReader.ReadInt32(74636) <> 0
            .H_sel = PayloadReader.ReadInt32(74640) <> 0
            .Kreisprozess = PayloadReader.ReadInt32(74644) <> 0
            .Kappa = PayloadReader.ReadSingle(74648)
            .lf_abs = PayloadReader.ReadSingle(74652)
            .lf_rel = PayloadReader.ReadSingle(74656)
            .lf_tau = PayloadReader.ReadSingle(74660)
            .Rho = PayloadReader.ReadSingle(74664)
            .T = PayloadReader.ReadSingle(74668)
            .P = PayloadReader.ReadSingle(74672)
            .h = PayloadReader.ReadSingle(74676)
            ' R is P divided by Rho times (T plus a payload offset). It is formatted by
            ' ObjectConverter with a resource format and parsed back by ParseSingle, so it keeps
            ' only what that text form holds.
            .R = ParseSingle(ObjectConverter.Invoke(.P / (.Rho * (.T + PayloadReader.ReadSingle(74680))), TextResources.GetResource(24869)))
            .EinheitSel(PayloadReader.ReadInt32(74684)).BPval = PayloadReader.ReadSingle(74688)
            .EinheitSel(PayloadReader.ReadInt32(74692)).BPval = PayloadReader.ReadSingle(74696)
            .Freq = PayloadReader.ReadInt32(74700)
            .Regelung = PayloadReader.ReadInt32(74704)
            ' Vol and dP are stored values divided by unit factors taken from a given point's
            ' EinheitSel, so UnitFactorLoader must already have run for that point.
            .Vol = .EinheitSel(PayloadReader.ReadInt32(74708)).BPval / OperatingPoints(PayloadReader.ReadInt32(74712)).Vorgabe.EinheitSel(PayloadReader.ReadInt32(74716)).Faktor
            .dP = .EinheitSel(PayloadReader.ReadInt32(74720)).BPval / OperatingPoints(PayloadReader.ReadInt32(74724)).Vorgabe.EinheitSel(PayloadReader.ReadInt32(74728)).Faktor
            ' The lines below copy the values just set back into EinheitSel entries. P is divided
            ' by a payload value, and dpv1 is not assigned in this block, so whatever it holds
            ' goes into BPval2.
            .EinheitSel(PayloadReader.ReadInt32(74732)).BPval = .Rho
            .EinheitSel(PayloadReader.ReadInt32(74736)).BPval = .T
            .EinheitSel(PayloadReader.ReadInt32(74740)).BPval = .P / PayloadReader.ReadSingle(74744)
            .EinheitSel(PayloadReader.ReadInt32(74748)).BPval = .h
            .EinheitSel(PayloadReader.ReadInt32(74752)).BPval2 = .dpv1
            .EinheitSel(PayloadReader.ReadInt32(74756)).BPval = .lf_abs
        End With

        ' Dictionary laden
        With Settings
            ' Language code berücksichtigen
            For a = PayloadReader.ReadInt32(74764) To SentinelHolder141.Invoke(.SprachenKürzel, PayloadReader.ReadInt32(74760)) Step PayloadReader.ReadInt32(74776)
                ' Every language whose code matches the resource code updates S_Lang and P_Lang.
                ' With no Exit For the last match wins; with no match both keep their previous
                ' values.
                If SingletonHolder0102.Invoke(.SprachenKürzel(a), TextResources.GetResource(43619), PayloadReader.ReadInt32(74768) <> 0) = PayloadReader.ReadInt32(74772) Then
                    .S_Lang = .SprachenIndex(a)
                    .P_Lang = .SprachenKürzel(a)
                End If
            Next a
        End With

        '.....Defaults Test..................................................................................
        With PrintOptions
            ' The print flags and page arrays are reset. Only one BP entry gets an explicit value;
            ' the rest stay at the Boolean default False that ReDim gives.
            .DocKenn = PayloadReader.ReadInt32(74780) <> 0
            .DocKenn_BP = PayloadReader.ReadInt32(74784) <> 0
            .DocKenn_Ptot = PayloadReader.ReadInt32(74788) <> 0
            .DocKenn_Pw = PayloadReader.ReadInt32(74792) <> 0
            .DocTDat = PayloadReader.ReadInt32(74796) <> 0
            .DocPreisDat = PayloadReader.ReadInt32(74800) <> 0
            .Vorschau = PayloadReader.ReadInt32(74804) <> 0
            ReDim .SeiteDoc(PayloadReader.ReadInt32(74808) - 1)
            ReDim .SeiteBPmin(PayloadReader.ReadInt32(74812) - 1)
            ReDim .SeiteBPmax(PayloadReader.ReadInt32(74816) - 1)
            ReDim .BP(PayloadReader.ReadInt32(74820) - 1)
            .BP(PayloadReader.ReadInt32(74824)) = PayloadReader.ReadInt32(74828) <> 0
        End With
        With ScreenOptions
            ' Btopt is reallocated and four entries are set from payload pairs of index and value.
            ReDim .Btopt(PayloadReader.ReadInt32(74832) - 1)
            .Btopt(PayloadReader.ReadInt32(74836)) = PayloadReader.ReadInt32(74840)
            .Btopt(PayloadReader.ReadInt32(74844)) = PayloadReader.ReadInt32(74848)
            .Btopt(PayloadReader.ReadInt32(74852)) = PayloadReader.ReadInt32(74856)
            .Btopt(PayloadReader.ReadInt32(74860)) = PayloadReader.ReadInt32(74864)
        End With


        ' clsUser starts with the resource Laufzeit and empty Benutzername and Kennwort. These
        ' stay unless the reset branch reads the user record over them.
        clsUser.Laufzeit = TextResources.GetResource(561)

        clsUser.Benutzername = ""
        clsUser.Kennwort = ""

        'Startzeit erfassen
        LastCheckTime = Sentinel155.Invoke()

        Try
            'Einlesen Userdaten
            If FallbackHolder05.Invoke(SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43622))) Then
                ' The user file is opened only when FallbackHolder05 reports it. h comes from
                ' SentinelHolder129 and is passed to every read until it goes to
                ' InstanceHolder1152.
                h = CShort(SentinelHolder129.Invoke())
                FileOpener.Invoke(h, SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43622)), _
                                  CType(PayloadReader.ReadInt32(74868), OpenMode), CType(PayloadReader.ReadInt32(74872), OpenAccess), _
                                  CType(PayloadReader.ReadInt32(74876), OpenShare), PayloadReader.ReadInt32(74880))
                ' Four dates are read first, then y1. SaveUserData writes LastCheckTime into all
                ' four date slots, so a file it produced holds four equal dates.
                SingletonHolder1412.Invoke(h, dt0, PayloadReader.ReadInt32(74884))
                SingletonHolder1412.Invoke(h, dt1, PayloadReader.ReadInt32(74888))
                SingletonHolder1412.Invoke(h, dt2, PayloadReader.ReadInt32(74892))
                SingletonHolder1412.Invoke(h, dt3, PayloadReader.ReadInt32(74896))
                IntegerReader.Invoke(h, y1, PayloadReader.ReadInt32(74900))

                ' Only a matching y1 lets the rest of the file be read. Otherwise h goes straight
                ' to InstanceHolder1152 and the defaults stay.
                If y1 = PayloadReader.ReadInt32(74904) Then
                    With Settings
                        IntegerReader.Invoke(h, .S_Lang, PayloadReader.ReadInt32(74908))
                        IntegerReader.Invoke(h, m1, PayloadReader.ReadInt32(74912))
                        ' S_Lang and m1 above the SprachenIndex bound fall back to payload values,
                        ' keeping the SprachenKürzel lookup in range. m1 is the langIdx that
                        ' SaveUserData writes.
                        If .S_Lang > SentinelHolder141.Invoke(.SprachenIndex, PayloadReader.ReadInt32(74916)) Then .S_Lang = PayloadReader.ReadInt32(74920)
                        If m1 > SentinelHolder141.Invoke(.SprachenIndex, PayloadReader.ReadInt32(74924)) Then m1 = PayloadReader.ReadInt32(74928)
                        .P_Lang = .SprachenKürzel(m1)

                        ' Window geometry is read into Settings.FrmInfo in the same shape that
                        ' ArrayWriter writes it in SaveUserData.
                        HandleSlot111.Invoke(h, .FrmInfo, PayloadReader.ReadInt32(74932), PayloadReader.ReadInt32(74936) <> 0, PayloadReader.ReadInt32(74940) <> 0)

                        ' Only with a matching resetDefaults are the print, screen and user
                        ' records and the operating points read; otherwise reading stops after
                        ' FrmInfo.
                        If If(resetDefaults, 1, 0) = PayloadReader.ReadInt32(74944) Then
                            'Standard-Reset
                            SelfHolder148.Invoke(h, PrintOptions, PayloadReader.ReadInt32(74948))
                            SelfHolder148.Invoke(h, ScreenOptions, PayloadReader.ReadInt32(74952))
                            SelfHolder148.Invoke(h, clsUser, PayloadReader.ReadInt32(74956))

                            ' Each user field passes through Sentinel040 after the record is read.
                            ' SaveUserData makes the matching calls on CurrentUserData before
                            ' writing it.
                            Sentinel040.Apply(UserService, clsUser.Laufzeit, TextResources.GetResource(43651), PayloadReader.ReadInt32(74960) <> 0)
                            Sentinel040.Apply(UserService, clsUser.Benutzername, TextResources.GetResource(43651), PayloadReader.ReadInt32(74964) <> 0)
                            Sentinel040.Apply(UserService, clsUser.Kennwort, TextResources.GetResource(43651), PayloadReader.ReadInt32(74968) <> 0)
                            Sentinel040.Apply(UserService, clsUser.Vertretung, TextResources.GetResource(43651), PayloadReader.ReadInt32(74972) <> 0)
                            Sentinel040.Apply(UserService, clsUser.Abteilung, TextResources.GetResource(43651), PayloadReader.ReadInt32(74976) <> 0)
                            Sentinel040.Apply(UserService, clsUser.Benutzergruppe, TextResources.GetResource(43651), PayloadReader.ReadInt32(74980) <> 0)
                            Sentinel040.Apply(UserService, clsUser.Drucker, TextResources.GetResource(43651), PayloadReader.ReadInt32(74984) <> 0)
                            Sentinel040.Apply(UserService, clsUser.Name, TextResources.GetResource(43651), PayloadReader.ReadInt32(74988) <> 0)
                            Sentinel040.Apply(UserService, clsUser.Telefon, TextResources.GetResource(43651), PayloadReader.ReadInt32(74992) <> 0)

                            '.............................................................
                            IntegerReader.Invoke(h, PointCount, PayloadReader.ReadInt32(74996))
                            ' PointCount from the file sizes OperatingPoints. The loop builds each
                            ' point's EinheitSel before SelfHolder148 reads that point's Vorgabe
                            ' over it.
                            ReDim OperatingPoints(PointCount + PayloadReader.ReadInt32(75000) - 1)
                            'Vorbelegung Einheiten
                            ReDim OperatingPoints(PayloadReader.ReadInt32(75004)).Vorgabe.EinheitSel(PayloadReader.ReadInt32(75008) - 1)
                            ' FlintTide runs again before the unit lists are rebuilt, as it does
                            ' in InitializeSettings.
                            FlintTide.Apply(OutputService, Settings)
                            UnitListBuilder.Apply(OutputService, OperatingPoints(PayloadReader.ReadInt32(75012)).Vorgabe.EinheitSel)
                            UnitFactorLoader.Apply(OutputService, OperatingPoints(PayloadReader.ReadInt32(75016)).Vorgabe.EinheitSel, Settings.Einheiten)
                            For a = PayloadReader.ReadInt32(75020) To PointCount Step PayloadReader.ReadInt32(75032)
                                ReDim OperatingPoints(a).Vorgabe.EinheitSel(PayloadReader.ReadInt32(75024) - 1)

                                UnitListBuilder.Apply(OutputService, OperatingPoints(a).Vorgabe.EinheitSel)
                                UnitFactorLoader.Apply(OutputService, OperatingPoints(a).Vorgabe.EinheitSel, Settings.Einheiten)
                                SelfHolder148.Invoke(h, OperatingPoints(a).Vorgabe, PayloadReader.ReadInt32(75028))
                            Next a
                            OperatingPoints(PayloadReader.ReadInt32(75036)).Vorgabe.Diff_Selected = PayloadReader.ReadInt32(75040) <> 0

                            '....Frm Einst.
                            .FrmInfo(PayloadReader.ReadInt32(75044)).Name = TextResources.GetResource(6501)
                            ' Two FrmInfo names are written back after the array was read from the
                            ' file, so ClampFormToScreen still finds those entries by name.
                            .FrmInfo(PayloadReader.ReadInt32(75048)).Name = TextResources.GetResource(6516)
                        End If
                    End With

                    ' h is handed to InstanceHolder1152 inside an Integer array at a payload
                    ' index. The same happens in the other branch and again after the Try.
                    Dim basisdaten(PayloadReader.ReadInt32(75052) - 1) As Integer
                    basisdaten(PayloadReader.ReadInt32(75056)) = h
                    InstanceHolder1152.Invoke(basisdaten)

                    ' When the three pairwise Sentinel1403 comparisons of the four dates all give
                    ' their expected values, dt0 becomes LastCheckTime. Otherwise it is derived
                    ' from BaseTimeStamp plus a payload Double through InstanceHolder1003.
                    If Sentinel1403.Invoke(dt0, dt1) = PayloadReader.ReadInt32(75060) And _
                       Sentinel1403.Invoke(dt1, dt2) = PayloadReader.ReadInt32(75064) And _
                       Sentinel1403.Invoke(dt2, dt3) = PayloadReader.ReadInt32(75068) Then
                        LastCheckTime = dt0
                    Else
                        LastCheckTime = InstanceHolder1003.Invoke(BaseTimeStamp + PayloadReader.ReadDouble(75072))
                    End If
                Else
                    Dim basisdaten2(PayloadReader.ReadInt32(75080) - 1) As Integer
                    basisdaten2(PayloadReader.ReadInt32(75084)) = h
                    InstanceHolder1152.Invoke(basisdaten2)
                End If
            End If
        Catch ex As Exception
            ' Any exception during the read restores the same set of defaults as the top of the
            ' method, with values from their own payload entries. It also discards what clsUser
            ' had read and restarts LastCheckTime from Sentinel155.
            clsUser = New obj_UserData
            PointCount = PayloadReader.ReadInt32(75088)
            MaxPointIndex = PayloadReader.ReadInt32(75092)
            ReDim OperatingPoints(PointCount + PayloadReader.ReadInt32(75096) - 1)

            'Einheitenvorbelegung
            For a = PayloadReader.ReadInt32(75100) To PayloadReader.ReadInt32(75112) Step PayloadReader.ReadInt32(75108)
                ReDim OperatingPoints(a).Vorgabe.EinheitSel(PayloadReader.ReadInt32(75104) - 1)
                UnitListBuilder.Apply(OutputService, OperatingPoints(a).Vorgabe.EinheitSel)
                UnitFactorLoader.Apply(OutputService, OperatingPoints(a).Vorgabe.EinheitSel, Settings.Einheiten)
            Next
            With OperatingPoints(PayloadReader.ReadInt32(75116)).Vorgabe
                .Medium = PayloadReader.ReadInt32(75120)
                .lf_selected = PayloadReader.ReadInt32(75124)
                .ptot = PayloadReader.ReadInt32(75128) <> 0
                .Freiansaug = PayloadReader.ReadInt32(75132) <> 0
                .SS = PayloadReader.ReadSingle(75136)
                .Rho_sel = PayloadReader.ReadInt32(75140) <> 0
                .T_sel = PayloadReader.ReadInt32(75144) <> 0
                .P_sel = PayloadReader.ReadInt32(75148) <> 0
                .H_sel = PayloadReader.ReadInt32(75152) <> 0
                .Kreisprozess = PayloadReader.ReadInt32(75156) <> 0
                .Kappa = PayloadReader.ReadSingle(75160)
                .lf_abs = PayloadReader.ReadSingle(75164)
                .lf_rel = PayloadReader.ReadSingle(75168)
                .lf_tau = PayloadReader.ReadSingle(75172)
                .Rho = PayloadReader.ReadSingle(75176)
                .T = PayloadReader.ReadSingle(75180)
                .P = PayloadReader.ReadSingle(75184)
                .h = PayloadReader.ReadSingle(75188)

                ' Same derivation of R as in the defaults above, again after Rho, T and P are set.
                .R = ParseSingle(ObjectConverter.Invoke(.P / (.Rho * (.T + PayloadReader.ReadSingle(75192))), TextResources.GetResource(24869)))

                .EinheitSel(PayloadReader.ReadInt32(75196)).BPval = PayloadReader.ReadSingle(75200)
                .EinheitSel(PayloadReader.ReadInt32(75204)).BPval = PayloadReader.ReadSingle(75208)

                .Freq = PayloadReader.ReadInt32(75212)
                .Regelung = PayloadReader.ReadInt32(75216)

                .Vol = .EinheitSel(PayloadReader.ReadInt32(75220)).BPval / OperatingPoints(PayloadReader.ReadInt32(75224)).Vorgabe.EinheitSel(PayloadReader.ReadInt32(75228)).Faktor
                .dP = .EinheitSel(PayloadReader.ReadInt32(75232)).BPval / OperatingPoints(PayloadReader.ReadInt32(75236)).Vorgabe.EinheitSel(PayloadReader.ReadInt32(75240)).Faktor

                .EinheitSel(PayloadReader.ReadInt32(75244)).BPval = .Rho
                .EinheitSel(PayloadReader.ReadInt32(75248)).BPval = .T
                .EinheitSel(PayloadReader.ReadInt32(75252)).BPval = .P / PayloadReader.ReadSingle(75256)
                .EinheitSel(PayloadReader.ReadInt32(75260)).BPval = .h
                .EinheitSel(PayloadReader.ReadInt32(75264)).BPval2 = .dpv1
                .EinheitSel(PayloadReader.ReadInt32(75268)).BPval = .lf_abs
            End With

            ' Dictionary laden
            With Settings
                ' Language code berücksichtigen
                For a = PayloadReader.ReadInt32(75276) To SentinelHolder141.Invoke(.SprachenKürzel, PayloadReader.ReadInt32(75272)) Step PayloadReader.ReadInt32(75288)
                    If SingletonHolder0102.Invoke(.SprachenKürzel(a), TextResources.GetResource(43619), PayloadReader.ReadInt32(75280) <> 0) = PayloadReader.ReadInt32(75284) Then
                        .S_Lang = .SprachenIndex(a)
                        .P_Lang = .SprachenKürzel(a)
                    End If
                Next
            End With

            '.....Defaults Test..................................................................................

            With PrintOptions
                .DocKenn = PayloadReader.ReadInt32(75292) <> 0
                .DocKenn_BP = PayloadReader.ReadInt32(75296) <> 0
                .DocKenn_Ptot = PayloadReader.ReadInt32(75300) <> 0
                .DocKenn_Pw = PayloadReader.ReadInt32(75304) <> 0
                .DocTDat = PayloadReader.ReadInt32(75308) <> 0
                .DocPreisDat = PayloadReader.ReadInt32(75312) <> 0
                .Vorschau = PayloadReader.ReadInt32(75316) <> 0

                ReDim .SeiteDoc(PayloadReader.ReadInt32(75320) - 1)
                ReDim .SeiteBPmin(PayloadReader.ReadInt32(75324) - 1)
                ReDim .SeiteBPmax(PayloadReader.ReadInt32(75328) - 1)
                ReDim .BP(PayloadReader.ReadInt32(75332) - 1)
                ' As in the defaults above, only this one BP entry is set and the others are
                ' False.
                .BP(PayloadReader.ReadInt32(75336)) = PayloadReader.ReadInt32(75340) <> 0
            End With

            With ScreenOptions
                ReDim .Btopt(PayloadReader.ReadInt32(75344) - 1)

                .Btopt(PayloadReader.ReadInt32(75348)) = PayloadReader.ReadInt32(75352)
                .Btopt(PayloadReader.ReadInt32(75356)) = PayloadReader.ReadInt32(75360)
                .Btopt(PayloadReader.ReadInt32(75364)) = PayloadReader.ReadInt32(75368)
                .Btopt(PayloadReader.ReadInt32(75372)) = PayloadReader.ReadInt32(75376)

            End With

            clsUser.Laufzeit = TextResources.GetResource(561)
            clsUser.Benutzername = ""
            clsUser.Kennwort = ""

            'Startzeit erfassen
            LastCheckTime = Sentinel155.Invoke()
        End Try

        Try
            ' Hands h to InstanceHolder1152 once more whether or not the read succeeded.
            ' Exceptions here are ignored, and h is still 0 when no file was opened.
            Dim basisdaten1(PayloadReader.ReadInt32(75380) - 1) As Integer
            basisdaten1(PayloadReader.ReadInt32(75384)) = h
            InstanceHolder1152.Invoke(basisdaten1)
        Catch ex As Exception
        End Try


        ' With a matching resetDefaults, Laufzeit is recomputed. A connected user gets
        ' CurrentUserData's value converted by Sentinel0802 and back by SingletonHolder133.
        ' Otherwise a value below the threshold becomes a resource text, and anything else becomes
        ' clsUser's own Laufzeit minus a payload amount.
        If If(resetDefaults, 1, 0) = PayloadReader.ReadInt32(75388) Then
            If CurrentUserData.Connected Then
                clsUser.Laufzeit = SingletonHolder133.Invoke(Sentinel0802.Invoke(CurrentUserData.Laufzeit))
            Else
                If Sentinel0802.Invoke(CurrentUserData.Laufzeit) < PayloadReader.ReadInt32(75392) Then
                    clsUser.Laufzeit = TextResources.GetResource(43658)
                Else
                    clsUser.Laufzeit = SingletonHolder133.Invoke(Sentinel0802.Invoke(clsUser.Laufzeit) - PayloadReader.ReadInt32(75396))
                End If
            End If
            ' The new Laufzeit goes into CurrentUserData before the checks below, so SaveUserData
            ' writes it.
            CurrentUserData.Laufzeit = clsUser.Laufzeit

            ' A Laufzeit that matches the resource text skips the save. Otherwise a value above
            ' the limit shows a message and calls SentinelHolder149, and the save below still
            ' runs.
            If SingletonHolder0102.Invoke(CurrentUserData.Laufzeit, TextResources.GetResource(6194), PayloadReader.ReadInt32(75400) <> 0) = PayloadReader.ReadInt32(75404) Then
            Else
                If If(Sentinel0802.Invoke(CurrentUserData.Laufzeit) > PayloadReader.ReadInt32(75408), 1, 0) = PayloadReader.ReadInt32(75412) Then
                    msgText = TextResources.GetResource(43663)
                    msgTitle = TextResources.GetResource(11345)
                    Dim msgret As MsgBoxResult = OnyxBeacon.Invoke(msgText, CType(PayloadReader.ReadInt32(75416), MsgBoxStyle), msgTitle)
                    SentinelHolder149.Invoke()
                End If

                ' CurrentUserData is held in clsUser across SaveUserData and assigned back
                ' afterwards.
                clsUser = CurrentUserData
                SaveUserData()
                CurrentUserData = clsUser
            End If

            If Sentinel1403.Invoke(LastCheckTime, InstanceHolder1003.Invoke(BaseTimeStamp)) > PayloadReader.ReadInt32(75420) _
                Or Sentinel1403.Invoke(Sentinel155.Invoke(), InstanceHolder1003.Invoke(BaseTimeStamp)) > PayloadReader.ReadInt32(75424) Then

            End If
        End If


        'DocKenn-Einstellungen prüfen

        With PrintOptions
            ' Each print flag is compared with a payload value and, on a match, overwritten by a
            ' payload flag. These checks run after every path above, the exception path included.
            If If(.DocKenn, 1, 0) = PayloadReader.ReadInt32(75428) Then .DocKenn = PayloadReader.ReadInt32(75432) <> 0
            If If(.DocKenn_BP, 1, 0) = PayloadReader.ReadInt32(75436) Then .DocKenn_BP = PayloadReader.ReadInt32(75440) <> 0
            If If(.DocKenn_Ptot, 1, 0) = PayloadReader.ReadInt32(75444) Then .DocKenn_Ptot = PayloadReader.ReadInt32(75448) <> 0

            If If(.DocKenn_Pw, 1, 0) = PayloadReader.ReadInt32(75452) Then _
                           .DocKenn_Pw = PayloadReader.ReadInt32(75456) <> 0

            If If(.DocTDat, 1, 0) = PayloadReader.ReadInt32(75460) Then .DocTDat = PayloadReader.ReadInt32(75464) <> 0
            If If(.DocPreisDat, 1, 0) = PayloadReader.ReadInt32(75468) Then .DocPreisDat = PayloadReader.ReadInt32(75472) <> 0
            ' The BP entry is checked the same way, so BP must have at least that many entries,
            ' which both default blocks ensure.
            If If(.BP(PayloadReader.ReadInt32(75476)), 1, 0) = PayloadReader.ReadInt32(75480) Then .BP(PayloadReader.ReadInt32(75484)) = PayloadReader.ReadInt32(75488) <> 0
        End With

    End Sub

    ''' <summary>
    ''' Writes the user file that LoadUserData reads, in the same order: four copies of
    ''' LastCheckTime, a check value, S_Lang, the language index, FrmInfo, the print and screen
    ''' options, the user record, the point count and one Vorgabe for each point. Every exception is
    ''' swallowed, so a failed save leaves no message.
    ''' </summary>
    Public Sub SaveUserData()
        '................................................................................................................
        'Startzeit aktuellisieren
        '................................................................................................................

        Dim x As Integer
        Dim h As Short
        Dim y As Integer
        Dim langIdx As Integer

        Try

            y = PayloadReader.ReadInt32(75492)
            With Settings
                ' langIdx ends as the last SprachenKürzel index matching P_Lang within a
                ' payload-given range. With no match it stays 0.
                For x = PayloadReader.ReadInt32(75496) To PayloadReader.ReadInt32(75512) Step PayloadReader.ReadInt32(75508)
                    If SingletonHolder0102.Invoke(.P_Lang, .SprachenKürzel(x), PayloadReader.ReadInt32(75500) <> 0) = PayloadReader.ReadInt32(75504) Then
                        langIdx = x
                    End If
                Next x
            End With
            ' LastCheckTime moves to Sentinel155's value when the Sentinel1403 comparison with it
            ' falls below the payload threshold.
            If Sentinel1403.Invoke(LastCheckTime, Sentinel155.Invoke()) < PayloadReader.ReadInt32(75516) Then LastCheckTime = Sentinel155.Invoke()
            h = CShort(SentinelHolder129.Invoke())
            FileOpener.Invoke(h, SelfHolder110.FormatText(PathSettings.UserPath, TextResources.GetResource(43622)), _
                              CType(PayloadReader.ReadInt32(75520), OpenMode), CType(PayloadReader.ReadInt32(75524), OpenAccess), _
                              CType(PayloadReader.ReadInt32(75528), OpenShare), PayloadReader.ReadInt32(75532))
            ' The same date goes into all four slots, so LoadUserData reads four equal dates back.
            DateWriter.Invoke(h, LastCheckTime, PayloadReader.ReadInt32(75536))
            DateWriter.Invoke(h, LastCheckTime, PayloadReader.ReadInt32(75540))
            DateWriter.Invoke(h, LastCheckTime, PayloadReader.ReadInt32(75544))
            DateWriter.Invoke(h, LastCheckTime, PayloadReader.ReadInt32(75548))
            ' y is the check value that LoadUserData reads as y1 before deciding whether to read
            ' anything further.
            IntegerWriter.Invoke(h, y, PayloadReader.ReadInt32(75552))
            IntegerWriter.Invoke(h, Settings.S_Lang, PayloadReader.ReadInt32(75556))
            IntegerWriter.Invoke(h, langIdx, PayloadReader.ReadInt32(75560))
            ArrayWriter.Invoke(h, Settings.FrmInfo, PayloadReader.ReadInt32(75564), PayloadReader.ReadInt32(75568) <> 0, PayloadReader.ReadInt32(75572) <> 0)
            RecordWriter.Invoke(h, PrintOptions, PayloadReader.ReadInt32(75576))
            RecordWriter.Invoke(h, ScreenOptions, PayloadReader.ReadInt32(75580))

            With CurrentUserData
                ' Each user field goes through Sentinel040 before the record is written;
                ' LoadUserData applies the same calls after reading the record.
                Sentinel040.Apply(UserService, .Laufzeit, TextResources.GetResource(43651), PayloadReader.ReadInt32(75584) <> 0)
                Sentinel040.Apply(UserService, .Benutzername, TextResources.GetResource(43651), PayloadReader.ReadInt32(75588) <> 0)
                Sentinel040.Apply(UserService, .Kennwort, TextResources.GetResource(43651), PayloadReader.ReadInt32(75592) <> 0)
                Sentinel040.Apply(UserService, .Vertretung, TextResources.GetResource(43651), PayloadReader.ReadInt32(75596) <> 0)
                Sentinel040.Apply(UserService, .Abteilung, TextResources.GetResource(43651), PayloadReader.ReadInt32(75600) <> 0)
                Sentinel040.Apply(UserService, .Benutzergruppe, TextResources.GetResource(43651), PayloadReader.ReadInt32(75604) <> 0)
                Sentinel040.Apply(UserService, .Drucker, TextResources.GetResource(43651), PayloadReader.ReadInt32(75608) <> 0)
                Sentinel040.Apply(UserService, .Name, TextResources.GetResource(43651), PayloadReader.ReadInt32(75612) <> 0)
                Sentinel040.Apply(UserService, .Telefon, TextResources.GetResource(43651), PayloadReader.ReadInt32(75616) <> 0)

            End With
            ' The record is written after the Sentinel040 calls, so the file holds the values as
            ' they stand after those calls.
            RecordWriter.Invoke(h, CurrentUserData, PayloadReader.ReadInt32(75620))
            '......................................................................................................

            IntegerWriter.Invoke(h, SentinelHolder141.Invoke(OperatingPoints, PayloadReader.ReadInt32(75624)), PayloadReader.ReadInt32(75628))

            ' The count written just above is what LoadUserData reads back into PointCount, and
            ' each Vorgabe follows in index order for its reading loop.
            For x = PayloadReader.ReadInt32(75636) To SentinelHolder141.Invoke(OperatingPoints, PayloadReader.ReadInt32(75632)) Step PayloadReader.ReadInt32(75644)
                RecordWriter.Invoke(h, OperatingPoints(x).Vorgabe, PayloadReader.ReadInt32(75640))
            Next
            ' h goes to InstanceHolder1152 inside an Integer array, as in LoadUserData.
            Dim basisdaten0(PayloadReader.ReadInt32(75648) - 1) As Integer
            basisdaten0(PayloadReader.ReadInt32(75652)) = h

            InstanceHolder1152.Invoke(basisdaten0)
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Points one fixed SpecificationList entry at a new series, design and frequency, runs the
    ''' catalogue query, and keeps the change only if it produced results. The old BAUREIHE, BAUFORM
    ''' and Frequenz are saved first and restored when res is not above the threshold, while DR, VOL
    ''' and NV keep the new values either way. When either name fails its SingletonHolder0102 test
    ''' or frequency is not above its threshold, nothing changes and res keeps its payload start
    ''' value.
    ''' </summary>
    Friend Function UpdateSeriesEntry _
       (ByVal seriesName As String, _
        ByVal designName As String, _
        ByVal frequency As Integer, _
        ByVal pressure As Decimal, _
        ByVal volume As Decimal, _
        ByVal speed As Decimal, _
        ByVal displayMode As Integer, _
        ByVal filterText As String, _
        ByVal filterValue As String) As Integer

        Dim res As Integer = PayloadReader.ReadInt32(75656)
        With SpecificationList(PayloadReader.ReadInt32(75660))
            Dim bre As String = .BAUREIHE
            Dim bf As String = .BAUFORM
            Dim f As Integer = .Frequenz
            If SingletonHolder0102.Invoke(seriesName, "", PayloadReader.ReadInt32(75664) <> 0) <> PayloadReader.ReadInt32(75668) And _
               SingletonHolder0102.Invoke(designName, "", PayloadReader.ReadInt32(75672) <> 0) <> PayloadReader.ReadInt32(75676) And _
               frequency > PayloadReader.ReadInt32(75680) Then
                .BAUREIHE = seriesName
                .BAUFORM = designName
                .Frequenz = frequency
                .DR = pressure
                .VOL = volume
                .NV = speed

                ' When filterText passes the test, the query gets the full catalogue table and
                ' filterText. Otherwise it gets the table from SingletonHolder1292 and a filter
                ' that HandleSlot012 builds from filterText, a resource text and the formatted
                ' filterValue.
                If SingletonHolder0102.Invoke(filterText, "", PayloadReader.ReadInt32(75684) <> 0) = _
                    PayloadReader.ReadInt32(75688) Then
                    res = SingletonHolder099.Apply(OutputService, SpecificationList, _
                                                   FanList, HasAdminRights, _
                                                   CurrentUserData.UserRechte(PayloadReader.ReadInt32(75692)), _
                                                   Gravel.Apply(SentinelHolder065.Apply(CatalogDataSet), TextResources.GetResource(22632)), _
                                                   PayloadReader.ReadInt32(75696) <> 0, _
                                                   PathSettings, filterText)
                Else
                    Dim tempDT2 As DataTable = Gable.Invoke()
                    tempDT2 = SingletonHolder1292.Apply(Gravel.Apply(SentinelHolder065.Apply(CatalogDataSet), TextResources.GetResource(22632)))
                    res = SingletonHolder099.Apply( _
                        OutputService, SpecificationList, _
                        FanList, HasAdminRights, _
                        CurrentUserData.UserRechte(PayloadReader.ReadInt32(75700)), tempDT2, PayloadReader.ReadInt32(75704) <> 0, PathSettings, _
                        HandleSlot012.Invoke(filterText, TextResources.GetResource(3343), TextFormatter.Invoke(filterValue)))

                End If

                ' Only a result above the threshold keeps the new entry and may refresh the
                ' display.
                If res > PayloadReader.ReadInt32(75708) Then
                    ' In the matching display mode the panel is refreshed and the main form's
                    ' title is rebuilt from parts. The parts are a caption, the series name, the
                    ' design name and the formatted frequency, separated by resource texts.
                    If displayMode = PayloadReader.ReadInt32(75712) Then
                        ShowLicenseWarning()
                        With My.Forms.FrmAnzeige.DisplayPanel
                            UseStandardAir = PayloadReader.ReadInt32(75716) <> 0
                            ShowDetails = PayloadReader.ReadInt32(75720) <> 0
                            .UpdateChart(PayloadReader.ReadInt32(75724))
                            .Render(PayloadReader.ReadInt32(75728))
                            .LoadSettings(PayloadReader.ReadInt32(75732) <> 0)
                        End With
                        Dim titleParts(PayloadReader.ReadInt32(75736) - 1) As String
                        titleParts(PayloadReader.ReadInt32(75740)) = Settings.capt(PayloadReader.ReadInt32(75744))
                        titleParts(PayloadReader.ReadInt32(75748)) = TextResources.GetResource(6447)
                        titleParts(PayloadReader.ReadInt32(75752)) = seriesName
                        titleParts(PayloadReader.ReadInt32(75756)) = TextResources.GetResource(6188)
                        titleParts(PayloadReader.ReadInt32(75760)) = designName
                        titleParts(PayloadReader.ReadInt32(75764)) = TextResources.GetResource(6188)
                        titleParts(PayloadReader.ReadInt32(75768)) = TextFormatter.Invoke(SingletonHolder133.Invoke(frequency))
                        titleParts(PayloadReader.ReadInt32(75772)) = TextResources.GetResource(6452)
                        ' Sentinel073 joins titleParts in index order, so the payload indices
                        ' above fix where each part appears.
                        LumenToken.SetFormText(My.Forms.FrmAnzeige, Sentinel073.Invoke(titleParts))

                    End If
                Else
                    ' Rollback restores only the three key fields saved at the start.
                    .BAUREIHE = bre
                    .BAUFORM = bf
                    .Frequenz = f
                End If
            End If

        End With
        Return res
    End Function


    ''' <summary>
    ''' Calls SelfHolder091 on the element that HandleSlot010 returns from the main form, with one
    ''' flag. When the SpecificationList bound is above the payload threshold it calls again with a
    ''' second flag, and that second call sets the final state.
    ''' </summary>
    Friend Sub ShowLicenseWarning()
        SelfHolder091.Apply(HandleSlot010.Apply(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(75776) <> 0)
        If SentinelHolder141.Invoke(SpecificationList, PayloadReader.ReadInt32(75780)) > PayloadReader.ReadInt32(75784) Then _
             SelfHolder091.Apply(HandleSlot010.Apply(My.Forms.FrmAnzeige), PayloadReader.ReadInt32(75788) <> 0)
    End Sub

    ''' <summary>
    ''' Leaves text unchanged when S_Lang equals the payload default. Otherwise it scans the
    ''' Settings.Dictionary rows and compares the formatted text with one column. On the first match
    ''' it returns another column's entry if that entry passes the SingletonHolder0102 test, and the
    ''' original text if not; no match also returns the original.
    ''' </summary>
    Public Function TranslateText(ByVal text As String) As String

        Dim cidx As Integer

        With Settings

            If .S_Lang <> PayloadReader.ReadInt32(75792) Then
                Dim lastIdx As Integer = SentinelHolder141.Invoke(.Dictionary, PayloadReader.ReadInt32(75796))
                For cidx = PayloadReader.ReadInt32(75800) To lastIdx Step PayloadReader.ReadInt32(75832)
                    If SingletonHolder0102.Invoke(TextFormatter.Invoke(text), _
                        HandleSlot065.Invoke(.Dictionary, cidx, PayloadReader.ReadInt32(75804)), PayloadReader.ReadInt32(75808) <> 0) = _
                                               PayloadReader.ReadInt32(75812) Then
                        If SingletonHolder0102.Invoke(HandleSlot065.Invoke(.Dictionary, cidx, PayloadReader.ReadInt32(75816)), "", PayloadReader.ReadInt32(75820) <> 0) <> PayloadReader.ReadInt32(75824) Then text = _
                                               HandleSlot065.Invoke(.Dictionary, cidx, PayloadReader.ReadInt32(75828))
                        Exit For
                    End If
                Next cidx
            End If
        End With

        Return text
    End Function

    ''' <summary>
    ''' Starts from a payload default and scans the forms from HandleSlot054. Each form's name is
    ''' compared with formName after both pass through Sentinel0154, and the first match sets the
    ''' result and ends the loop.
    ''' </summary>
    Public Function IsFormOpen(ByVal formName As String) _
    As Boolean

        IsFormOpen = PayloadReader.ReadInt32(75836) <> 0

        For Each openForm As Form In HandleSlot054.Invoke()

            If SingletonHolder0102.Invoke(Sentinel0154.Invoke(Sentinel0414.Apply(openForm)), _
                              Sentinel0154.Invoke(formName), PayloadReader.ReadInt32(75840) <> 0) = PayloadReader.ReadInt32(75844) Then
                IsFormOpen = PayloadReader.ReadInt32(75848) <> 0
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' mode chooses between restoring a form from its FrmInfo entry and saving the form into it.
    ''' The entry is found by Name, and only the first match is used. Any exception is swallowed, so
    ''' a form without an entry, or one whose calls fail, is left as it is.
    ''' </summary>
    Public Sub ClampFormToScreen(ByVal frm As Form, ByVal mode As Integer)
        '*************************************************************************************************************
        'Form.Top usw. einlesen, p_WState prüfen und Form positionieren
        '*************************************************************************************************************
        Dim c01 As Integer
        Dim x0, x2, y0, y2 As Integer

        Try

            '......................................................................
            With ScreenListProvider.Invoke()
                ' x0 and y0 keep the smallest InstanceHolder0332 and Sentinel076 values over all
                ' screens, and x2 and y2 the largest position-plus-extent sums. All four start at
                ' 0, so x0 and y0 only drop below 0 for screens left of or above the origin.
                ' Example: positions 0 and 1920 with widths of 1920 give x2 = 3840.
                For Each scr As Screen In ScreenListProvider.Invoke()
                    Dim bounds As Rectangle = Sentinel0293.Apply(scr)
                    If x0 > InstanceHolder0332.Invoke(bounds) Then x0 = InstanceHolder0332.Invoke(bounds)
                    If x2 < InstanceHolder0332.Invoke(bounds) + RectangleWidthReader.Invoke(bounds) Then
                        x2 = InstanceHolder0332.Invoke(bounds) + RectangleWidthReader.Invoke(bounds)
                    End If

                    If y0 > Sentinel076.Invoke(bounds) Then y0 = Sentinel076.Invoke(bounds)
                    If y2 < Sentinel076.Invoke(bounds) + EmberLantern.Invoke(bounds) Then _
                        y2 = Sentinel076.Invoke(bounds) + EmberLantern.Invoke(bounds)
                Next scr
            End With

            '......................................................................

            For c01 = PayloadReader.ReadInt32(75864) To SentinelHolder141.Invoke(Settings.FrmInfo, PayloadReader.ReadInt32(75860)) Step PayloadReader.ReadInt32(75952)
                With Settings.FrmInfo(c01)
                    ' The window's name from Sentinel0414 is compared with each FrmInfo Name, so
                    ' the names seeded in InitializeSettings decide which windows are handled.
                    If SingletonHolder0102.Invoke(.Name, Sentinel0414.Apply(frm), PayloadReader.ReadInt32(75868) <> 0) = _
                                                     PayloadReader.ReadInt32(75872) Then
                        If mode = PayloadReader.ReadInt32(75876) Then
                            'Laden

                            If .Width = PayloadReader.ReadInt32(75880) Then .Width = SingletonHolder0992.Apply(frm)
                            ' A Width or Height equal to the payload value is replaced by the
                            ' form's current size before clamping, so an entry without a stored
                            ' size still clamps correctly.
                            If .Height = PayloadReader.ReadInt32(75884) Then .Height = HandleSlot092.Apply(frm)

                            ' Top is clamped to y0 and then to y2 - Height, and the second clamp
                            ' wins. With y2 = 1080 and Height = 600, a stored Top of 900 becomes
                            ' 480. Left is clamped the same way against x0 and x2.
                            If .Top < y0 Then .Top = y0
                            If .Top > y2 - .Height Then .Top = y2 - .Height

                            If .Left < x0 Then .Left = x0
                            If .Left > x2 - .Width Then .Left = x2 - .Width

                            SelfHolder104.Apply(frm, CInt(.Top))
                            LeftSetter.Apply(frm, CInt(.Left))

                            ' Size is applied only when it is above the payload threshold, while
                            ' the clamped Top and Left are always applied.
                            If .Width > PayloadReader.ReadInt32(75888) Then WidthSetter.Apply(frm, CInt(.Width))

                            If .Height > PayloadReader.ReadInt32(75892) Then DualHolder01.Apply(frm, CInt(.Height))

                            ' The stored window state is restored for every entry except the one
                            ' named by resource 6501.
                            If SingletonHolder0102.Invoke(.Name, TextResources.GetResource(6501), PayloadReader.ReadInt32(75896) <> 0) <> PayloadReader.ReadInt32(75900) Then
                                IrisVault.Apply(frm, CType(.WState, FormWindowState))
                            End If

                            ' For the entry named by resource 6108, Val1 and Val2 restore two
                            ' DisplayPanel values. Three child controls are then moved relative to
                            ' those values and each is refreshed.
                            If SingletonHolder0102.Invoke(.Name, TextResources.GetResource(6108), PayloadReader.ReadInt32(75904) <> 0) = PayloadReader.ReadInt32(75908) Then
                                SingletonHolder025.Apply(InstanceHolder070.Apply(My.Forms.FrmAnzeige.DisplayPanel), CInt(.Val1))
                                SingletonHolder025.Apply(Sentinel1463.Apply(My.Forms.FrmAnzeige.DisplayPanel), CInt(.Val2))
                                LeftSetter.Apply(InstanceHolder136.Apply(My.Forms.FrmAnzeige.DisplayPanel), _
                                    PayloadReader.ReadInt32(75912) - SingletonHolder0042.Apply(InstanceHolder070.Apply(My.Forms.FrmAnzeige.DisplayPanel)) + _
                                    SingletonHolder0412.Apply(InstanceHolder070.Apply(My.Forms.FrmAnzeige.DisplayPanel)))
                                LeftSetter.Apply(ControlHeightAccessor.Apply(My.Forms.FrmAnzeige.DisplayPanel), _
                                    PayloadReader.ReadInt32(75916) - SingletonHolder0042.Apply(InstanceHolder070.Apply(My.Forms.FrmAnzeige.DisplayPanel)) + _
                                    SingletonHolder0412.Apply(InstanceHolder070.Apply(My.Forms.FrmAnzeige.DisplayPanel)))
                                SelfHolder104.Apply(InstanceHolder136.Apply(My.Forms.FrmAnzeige.DisplayPanel), _
                                    PayloadReader.ReadInt32(75920) - SingletonHolder0042.Apply(Sentinel1463.Apply(My.Forms.FrmAnzeige.DisplayPanel)) + _
                                    Fennel2.Apply(Sentinel1463.Apply(My.Forms.FrmAnzeige.DisplayPanel)))
                                SelfHolder104.Apply(SelfHolder136.Apply(My.Forms.FrmAnzeige.DisplayPanel), _
                                    PayloadReader.ReadInt32(75924) - SingletonHolder0042.Apply(Sentinel1463.Apply(My.Forms.FrmAnzeige.DisplayPanel)) + _
                                    Fennel2.Apply(Sentinel1463.Apply(My.Forms.FrmAnzeige.DisplayPanel)))
                                FormRefresher.Apply(InstanceHolder136.Apply(My.Forms.FrmAnzeige.DisplayPanel))
                                FormRefresher.Apply(SelfHolder136.Apply(My.Forms.FrmAnzeige.DisplayPanel))
                                FormRefresher.Apply(ControlHeightAccessor.Apply(My.Forms.FrmAnzeige.DisplayPanel))

                            End If
                        Else
                            ' Saving records the current window state. Geometry is taken only when
                            ' that state equals the payload value, and Width and Height update
                            ' only when the stored values exceed their thresholds; any other state
                            ' is replaced by a payload state.
                            .WState = CInt(InstanceHolder0382.Apply(frm))

                            'Sichern
                            If .WState = PayloadReader.ReadInt32(75928) Then
                                .Top = Fennel2.Apply(frm)
                                .Left = SingletonHolder0412.Apply(frm)

                                If .Width > PayloadReader.ReadInt32(75932) Then .Width = SingletonHolder0992.Apply(frm)
                                If .Height > PayloadReader.ReadInt32(75936) Then .Height = HandleSlot092.Apply(frm)
                            Else
                                .WState = PayloadReader.ReadInt32(75940)
                            End If

                            ' Val1 and Val2 store the two DisplayPanel values that the restore
                            ' path reapplies.
                            If SingletonHolder0102.Invoke(.Name, TextResources.GetResource(6108), PayloadReader.ReadInt32(75944) <> 0) = PayloadReader.ReadInt32(75948) Then
                                .Val1 = SingletonHolder0042.Apply(InstanceHolder070.Apply(My.Forms.FrmAnzeige.DisplayPanel))
                                .Val2 = SingletonHolder0042.Apply(Sentinel1463.Apply(My.Forms.FrmAnzeige.DisplayPanel))
                            End If
                        End If


                        Exit For
                    End If

                End With

            Next c01

        Catch ex As Exception
        End Try


    End Sub


    ''' <summary>
    ''' Delegates to StringConvert. The three functions below all format ObjectValueGetter's result
    ''' through ObjectConverter and differ only in the resource format text.
    ''' </summary>
    Public Function ToText(ByVal value As Object) As String
        Return StringConvert.Invoke(value)
    End Function
    Public Function ToFormattedText(ByVal value As Object) As String
        Return _
        ObjectConverter.Invoke(ObjectValueGetter.Invoke(value), TextResources.GetResource(43712))

    End Function
    Public Function ToPlainText(ByVal value As Object) As String
        Dim res As String = ObjectConverter.Invoke(ObjectValueGetter.Invoke(value), TextResources.GetResource(43727))
        Return res
    End Function
    Public Function ToNumberText(ByVal value As Object) As String
        Return ObjectConverter.Invoke(ObjectValueGetter.Invoke(value), TextResources.GetResource(43744))
    End Function

    ''' <summary>
    ''' Writes resource texts and blank entries into impressum at payload-given indices. The blanks
    ''' keep the positions that InitializeSettings later concatenates into usrSPfad. The array must
    ''' already be large enough for every index, or the assignment raises IndexOutOfRangeException.
    ''' </summary>
    Private Sub FillImprint(ByRef impressum() As String)

        impressum(PayloadReader.ReadInt32(76280)) = TextResources.GetResource(43749)
        impressum(PayloadReader.ReadInt32(76284)) = _
            TextResources.GetResource(43764)
        impressum(PayloadReader.ReadInt32(76288)) = _
            TextResources.GetResource(43781)
        impressum(PayloadReader.ReadInt32(76292)) = _
            TextResources.GetResource(43792)
        impressum(PayloadReader.ReadInt32(76296)) = _
        TextResources.GetResource(43799)
        ' Blank entries hold positions so that the resource texts after them stay at their
        ' indices.
        impressum(PayloadReader.ReadInt32(76300)) = ""
        impressum(PayloadReader.ReadInt32(76304)) = ""
        impressum(PayloadReader.ReadInt32(76308)) = _
           TextResources.GetResource(43804)
        impressum(PayloadReader.ReadInt32(76312)) = _
           TextResources.GetResource(43811)
        impressum(PayloadReader.ReadInt32(76316)) = TextResources.GetResource(3101)
        impressum(PayloadReader.ReadInt32(76320)) = ""
        impressum(PayloadReader.ReadInt32(76324)) = ""
        impressum(PayloadReader.ReadInt32(76328)) = _
           TextResources.GetResource(43822)
        impressum(PayloadReader.ReadInt32(76332)) = ""
        impressum(PayloadReader.ReadInt32(76336)) = ""
        impressum(PayloadReader.ReadInt32(76340)) = ""
        impressum(PayloadReader.ReadInt32(76344)) = ""
        impressum(PayloadReader.ReadInt32(76348)) = ""
        impressum(PayloadReader.ReadInt32(76352)) = ""
        impressum(PayloadReader.ReadInt32(76356)) = TextResources.GetResource(43831)
        impressum(PayloadReader.ReadInt32(76360)) = ""
        impressum(PayloadReader.ReadInt32(76364)) = ""
        impressum(PayloadReader.ReadInt32(76368)) = ""
        impressum(PayloadReader.ReadInt32(76372)) = ""
        impressum(PayloadReader.ReadInt32(76376)) = _
TextResources.GetResource(3101)
        impressum(PayloadReader.ReadInt32(76380)) = ""
        impressum(PayloadReader.ReadInt32(76384)) = ""
        impressum(PayloadReader.ReadInt32(76388)) = ""
        impressum(PayloadReader.ReadInt32(76392)) = ""
        impressum(PayloadReader.ReadInt32(76396)) = ""
        impressum(PayloadReader.ReadInt32(76400)) = ""
        impressum(PayloadReader.ReadInt32(76404)) = ""
        impressum(PayloadReader.ReadInt32(76408)) = ""
        impressum(PayloadReader.ReadInt32(76412)) = ""
        impressum(PayloadReader.ReadInt32(76416)) = _
        TextResources.GetResource(3361)
        impressum(PayloadReader.ReadInt32(76420)) = TextResources.GetResource(43838)
        impressum(PayloadReader.ReadInt32(76424)) = ""
        impressum(PayloadReader.ReadInt32(76428)) = ""
        impressum(PayloadReader.ReadInt32(76432)) = ""
        impressum(PayloadReader.ReadInt32(76436)) = _
            TextResources.GetResource(43849)
    End Sub


    '*************************************************************************************************************
End Module
End Namespace
