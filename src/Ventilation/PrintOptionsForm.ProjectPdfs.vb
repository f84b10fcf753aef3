' Prints project reports once per language listed in a stored project field, optionally into a PDF
' folder derived from the project name, mails a finished file, and launches an external program.
' LoadOptions reads a row of the fan data set and passes GetPdfPath's result to the project
' service. It then loops over the language list, switching AppState.Settings.P_Lang, saving
' settings and calling PrintReport for each entry. The shared AppState.PrintOptions flags change
' during this run and are restored at the end. SendMail and StartApplication stand alone and
' report failures in message boxes.
Namespace Ventilation
Partial Friend Class PrintOptionsForm
    Inherits Form

    ''' <summary>
    ''' Snapshots the pdf, Vorschau and DocCadDat print flags first because the printing loop
    ''' overwrites pdf and Vorschau; all three are written back at the end.
    ''' </summary>
    Private Sub LoadOptions()
        Dim Lang0 As String = AppState.Settings.P_Lang
        Dim savePDF As Boolean = AppState.PrintOptions.pdf
        Dim Vorschau As Boolean = AppState.PrintOptions.Vorschau
        Dim DocCadDat As Boolean = AppState.PrintOptions.DocCadDat

        Dim pos As Integer
        Dim cular As String = ""
        ' home holds the language list: each entry ends at a separator resource, and the
        ' characters before it accumulate in cular.
        Dim home As String = CedarLedger.Invoke(RowValueReader.Invoke(SingletonHolder0582.Invoke(Sentinel1274.Invoke(Gravel.Invoke(SentinelHolder065.Invoke(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(21072)), TextResources.GetResource(10735)))
        AppState.PrintOptions.pdf = PayloadReader.ReadInt32(21076) <> 0
        AppState.PrintOptions.Vorschau = PayloadReader.ReadInt32(21080) <> 0

        ' When the field later passed to GetPdfPath as the project name is empty, nothing is
        ' printed and only the language sync below runs.
        If CedarLedger.Invoke(RowValueReader.Invoke(SingletonHolder0582.Invoke(Sentinel1274.Invoke(Gravel.Invoke(SentinelHolder065.Invoke(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(21084)), TextResources.GetResource(11037))) <> "" Then
            Dim hname As String = GetPdfPath(CedarLedger.Invoke(RowValueReader.Invoke(SingletonHolder0582.Invoke(Sentinel1274.Invoke(Gravel.Invoke(SentinelHolder065.Invoke(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(21096)), TextResources.GetResource(11037))), BooleanConverter.Invoke(RowValueReader.Invoke(SingletonHolder0582.Invoke(Sentinel1274.Invoke(Gravel.Invoke(SentinelHolder065.Invoke(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(21100)), TextResources.GetResource(10684))))
            Dim insert As Boolean = InstanceHolder26.Invoke(AppState.ProjectService, hname, CedarLedger.Invoke(RowValueReader.Invoke(SingletonHolder0582.Invoke(Sentinel1274.Invoke(Gravel.Invoke(SentinelHolder065.Invoke(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(21104)), TextResources.GetResource(11037))) & TextResources.GetResource(11596))
            Dim count As Integer = Len(home)
            ' An entry is printed only when a separator follows it, so text after the last
            ' separator is never printed. Two adjacent separators give an empty entry, which is
            ' skipped.
            For pos = PayloadReader.ReadInt32(21108) To count Step PayloadReader.ReadInt32(21152)
                If Mid(home, pos, PayloadReader.ReadInt32(21112)) = TextResources.GetResource(10752) Then
                    If cular <> "" Then
                        ' P_Lang is switched and saved before printing so PrintReport builds the
                        ' report in that language; it stays switched after the loop until the
                        ' check below resets it.
                        AppState.Settings.P_Lang = cular
                        SettingsSaver.Invoke(AppState.OutputService, AppState.Settings, PayloadReader.ReadInt32(21132), Gravel.Invoke(SentinelHolder065.Invoke(AppState.MaterialDataSet), TextResources.GetResource(6237)))
                        ' The calls before and after PrintReport come in matching pairs, with the
                        ' second pair undoing the first; keep them together when changing the
                        ' print step.
                        SelfHolder117.Invoke(Me, PayloadReader.ReadInt32(21136) <> 0)
                        HandleSlot118.Invoke(Me, Sentinel0923.Invoke())
                        PrintReport(HandleSlot012.Invoke(CedarLedger.Invoke(RowValueReader.Invoke(SingletonHolder0582.Invoke(Sentinel1274.Invoke(Gravel.Invoke(SentinelHolder065.Invoke(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(21140)), TextResources.GetResource(11037))), TextResources.GetResource(3343), AppState.Settings.P_Lang))
                        SelfHolder117.Invoke(Me, PayloadReader.ReadInt32(21144) <> 0)
                        HandleSlot118.Invoke(Me, HandleSlot146.Invoke())
                    End If
                    cular = ""
                Else
                    cular = cular & Mid(home, pos, PayloadReader.ReadInt32(21148))
                End If
            Next
        End If

        With AppState.Settings
            ' Saves settings only when P_Lang differs from the language the form selects, which
            ' also undoes the last language set inside the loop.
            If .P_Lang <> .SprachenKürzel(Sentinel023.Invoke(InstanceHolder0482.Invoke(Me))) Then
                .P_Lang = .SprachenKürzel(Sentinel023.Invoke(InstanceHolder0482.Invoke(Me)))
                SettingsSaver.Invoke(AppState.OutputService, AppState.Settings, PayloadReader.ReadInt32(21164), Gravel.Invoke(SentinelHolder065.Invoke(AppState.MaterialDataSet), TextResources.GetResource(6237)))
            End If
        End With

        AppState.PrintOptions.pdf = savePDF
        AppState.PrintOptions.Vorschau = Vorschau
        AppState.PrintOptions.DocCadDat = DocCadDat

    End Sub
    Public Sub SendMail(Dateiname As String)
        Dim Adresse As String
        Dim X As RVent2.obj_eMail = AppState.PathSettings.eMail


        ' A CadMail value starting with the marker resource supplies the recipient from the text
        ' after that prefix; otherwise the mail goes to the configured Absender address.
        If SentinelHolder081.Invoke(Strings.Left(AppState.PathSettings.CadMail, PayloadReader.ReadInt32(21168))) = TextResources.GetResource(11603) Then
            Adresse = Strings.Right(AppState.PathSettings.CadMail, Len(AppState.PathSettings.CadMail) - PayloadReader.ReadInt32(21180))
        Else
            Adresse = AppState.PathSettings.eMail.Absender
        End If
        X.Empfänger = Adresse
        X.Betreff = TextResources.GetResource(11618)
        X.Text = TextResources.GetResource(11649)


        ' The attachment arrays are resized together so the attachment name and its path entry
        ' share an index; the path is left empty and only Dateiname is set.
        ReDim X.AnhangPfad(PayloadReader.ReadInt32(21184) - 1)
        ReDim X.Anhang(PayloadReader.ReadInt32(21188) - 1)
        X.AnhangPfad(PayloadReader.ReadInt32(21192)) = ""
        X.Anhang(PayloadReader.ReadInt32(21196)) = Dateiname
        Dim A As String
        If X.smtp Then
            A = InstanceHolder025.Invoke(AppState.OutputService, X)

            ' A non-empty result opens the dialog; only when it is confirmed is the mail sent again
            ' and the second attempt's result kept.
            If A <> "" Then
                Dim aw As DialogResult = InstanceHolder078.Invoke(My.Forms.MailAddressForm)
                If aw = DialogResult.OK Then A = InstanceHolder025.Invoke(AppState.OutputService, X)
            End If


        Else
            ' Without smtp the mail goes through the output service's other send call, with no
            ' retry dialog.
            A = HandleSlot152.Invoke(AppState.OutputService, X)
        End If

        ' An empty result means success. FallbackHolder02 runs in both cases, and only a failure
        ' text is shown to the user.
        If A = "" Then
            FallbackHolder02.Invoke()
        Else
            FallbackHolder02.Invoke()
            MsgBox(A, MsgBoxStyle.Exclamation)
        End If
    End Sub


    ''' <summary>
    ''' Returns the project's PDF folder plus a resource suffix, creating the folder when missing.
    ''' Returns an empty string when no PdfPath is set or the folder cannot be made.
    ''' </summary>
    Private Function GetPdfPath(Projektname As String,
                                Unterordern As Boolean) As String

        If AppState.PathSettings.PdfPath = "" Then Return ""
        Dim pf As String = ""
        If Unterordern Then
            pf = HandleSlot012.Invoke(AppState.PathSettings.PdfPath, Strings.Left(Projektname, PayloadReader.ReadInt32(21224)), TextResources.GetResource(11698))

        Else
            pf = HandleSlot012.Invoke(AppState.PathSettings.PdfPath, Strings.Left(Projektname, PayloadReader.ReadInt32(21228)), TextResources.GetResource(11698))
        End If


        Dim dirInfo As IO.DirectoryInfo = New IO.DirectoryInfo(pf)
        Dim Path As String
        Try
            If dirInfo.Exists Then
                Path = pf & TextResources.GetResource(6208)
            Else
                dirInfo.Create()
                ' A fresh DirectoryInfo is built because Exists is cached on the old instance, so
                ' the recheck sees the folder just created.
                dirInfo = New IO.DirectoryInfo(pf)
                If dirInfo.Exists Then
                    Path = pf & TextResources.GetResource(6208)
                Else
                    Path = ""
                End If
            End If
        Catch ex As Exception
            ' Any IO failure here, such as an invalid folder name built from the project, yields
            ' an empty path instead of an exception.
            Path = ""
        End Try
        Return Path
    End Function

    ''' <summary>
    ''' Starts the program under AppPath via Shell. A launch failure is shown in a message box
    ''' rather than passed on to the event source.
    ''' </summary>
    Private Sub StartApplication(sender As Object, e As EventArgs)
        Try
            Dim procId As Integer = Shell(AppState.PathSettings.AppPath & TextResources.GetResource(6622), CType(PayloadReader.ReadInt32(21232), AppWinStyle), PayloadReader.ReadInt32(21236) <> 0, PayloadReader.ReadInt32(21240))
        Catch ex As Exception
            Dim ret As MsgBoxResult = MsgBox(TextResources.GetResource(11705), CType(PayloadReader.ReadInt32(21244), MsgBoxStyle), TextResources.GetResource(6680))
        End Try

    End Sub


End Class
End Namespace
