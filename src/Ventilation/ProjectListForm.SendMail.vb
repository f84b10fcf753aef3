Namespace Ventilation
Partial Class ProjectListForm
    Inherits System.Windows.Forms.Form

    Private Sub SendMailClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mailButton.Click
        Dim stemp As String
        Try

            Dim strStart As String = CedarLedger.Fetch(InstanceHolder100.Fetch(Sentinel098.Fetch(SingletonHolder1092.Fetch(SelfHolder112.Fetch(SingletonHolder0012.Fetch(SentinelHolder047.Fetch(Me)), PayloadReader.ReadInt32(59128))), PayloadReader.ReadInt32(59132))))

            Dim i As Integer
            Dim so As String
            Dim sf As String

            With AppState.PathSettings.eMail
                If SingletonHolder0102.Apply(SentinelHolder081.Apply(Jigsaw.Apply(AppState.PathSettings.CadMail, PayloadReader.ReadInt32(59136))), TextResources.GetResource(11603), PayloadReader.ReadInt32(59140) <> 0) = PayloadReader.ReadInt32(59144) Then
                    sf = Sentinel053.Apply(AppState.PathSettings.CadMail, SingletonHolder1232.Apply(AppState.PathSettings.CadMail) - PayloadReader.ReadInt32(59148))
                Else
                    sf = AppState.PathSettings.CadMail
                End If

                ' The message is addressed to the configured sender, so it goes back to that same
                ' address.
                .Empfänger = .Absender

                .Betreff = SelfHolder110.FormatText(AppState.TranslateText(TextResources.GetResource(26715)), InstanceHolder044.Fetch(Sentinel0172.Fetch(Me)))

                ' The mail settings object is shared and reused, so the body is reset on every
                ' call.
                .Text = ""

                ' AnhangPfad holds paths and Anhang holds display names. Both arrays grow together
                ' and share an index, so keep them the same length.
                ReDim .AnhangPfad(PayloadReader.ReadInt32(59152) - 1)
                ReDim .Anhang(PayloadReader.ReadInt32(59156) - 1)
                Dim s As String
                ' The loop runs up to the full length so that the last index closes the final
                ' entry.
                For i = PayloadReader.ReadInt32(59160) To SingletonHolder1232.Apply(strStart) Step PayloadReader.ReadInt32(59244)
                    ' An entry ends at a separator or at the end of the string. Otherwise the
                    ' current character is added to stemp.
                    If SingletonHolder0102.Apply(InstanceHolder0662.Apply(strStart, i, PayloadReader.ReadInt32(59164)), TextResources.GetResource(10752), PayloadReader.ReadInt32(59168) <> 0) = PayloadReader.ReadInt32(59172) Or i = SingletonHolder1232.Apply(strStart) Then

                        If i = SingletonHolder1232.Apply(strStart) And SingletonHolder0102.Apply(InstanceHolder0662.Apply(strStart, i, PayloadReader.ReadInt32(59164)), TextResources.GetResource(10752), PayloadReader.ReadInt32(59168) <> 0) <> PayloadReader.ReadInt32(59172) Then
                            stemp = SelfHolder110.FormatText(stemp, InstanceHolder0662.Apply(strStart, i, PayloadReader.ReadInt32(59240)))
                        End If
                        stemp = TextFormatter.Apply(stemp)

                        Dim sPfad As String
                        ' One naming scheme uses the project value plus the entry. The other
                        ' scheme also inserts a second project value, with a separator between
                        ' each part.
                        If _angebotChecked Then
                            s = HandleSlot012.Apply(InstanceHolder044.Fetch(Sentinel0172.Fetch(Me)), TextResources.GetResource(3343), stemp)
                            sPfad = HandleSlot012.Apply(AppState.PathSettings.PdfPath, Jigsaw.Apply(InstanceHolder044.Fetch(Sentinel0172.Fetch(Me)), PayloadReader.ReadInt32(59176)), TextResources.GetResource(26293))
                        Else
                            Dim temp As String() = New String(PayloadReader.ReadInt32(59180) - 1) {}
                            temp(PayloadReader.ReadInt32(59184)) = InstanceHolder044.Fetch(Sentinel0172.Fetch(Me))
                            temp(PayloadReader.ReadInt32(59188)) = TextResources.GetResource(3343)
                            temp(PayloadReader.ReadInt32(59192)) = InstanceHolder044.Fetch(Sentinel0353.Fetch(Me))
                            temp(PayloadReader.ReadInt32(59196)) = TextResources.GetResource(3343)
                            temp(PayloadReader.ReadInt32(59200)) = stemp
                            s = Sentinel073.Apply(temp)

                            sPfad = HandleSlot012.Apply(AppState.PathSettings.PdfPath, Jigsaw.Apply(InstanceHolder044.Fetch(Sentinel0172.Fetch(Me)), PayloadReader.ReadInt32(59204)), TextResources.GetResource(26293))
                        End If

                        ' Only files that exist on disk are attached. A missing PDF is skipped
                        ' silently.
                        If FallbackHolder05.Apply(HandleSlot012.Apply(sPfad, s, TextResources.GetResource(10699))) Then
                            ' Each found file adds one slot at the end of both arrays.
                            ReDim Preserve .Anhang(SentinelHolder141.Apply(.Anhang, PayloadReader.ReadInt32(59208)) + PayloadReader.ReadInt32(59212) + PayloadReader.ReadInt32(59216) - 1)
                            ReDim Preserve .AnhangPfad(SentinelHolder141.Apply(.AnhangPfad, PayloadReader.ReadInt32(59220)) + PayloadReader.ReadInt32(59224) + PayloadReader.ReadInt32(59228) - 1)

                            .AnhangPfad(SentinelHolder141.Apply(.AnhangPfad, PayloadReader.ReadInt32(59232))) = sPfad
                            .Anhang(SentinelHolder141.Apply(.Anhang, PayloadReader.ReadInt32(59236))) = SelfHolder110.FormatText(s, TextResources.GetResource(10699))
                        End If

                        ' The entry is cleared so that the next name starts empty.
                        stemp = ""
                    Else
                        stemp = SelfHolder110.FormatText(stemp, InstanceHolder0662.Apply(strStart, i, PayloadReader.ReadInt32(59240)))
                    End If
                Next

                ' The message is prepared only when at least one attachment was added. Otherwise a
                ' translated notice is shown.
                If SentinelHolder141.Apply(.AnhangPfad, PayloadReader.ReadInt32(59248)) > PayloadReader.ReadInt32(59252) Then
                    so = InstanceHolder025.Fetch(AppState.OutputService, AppState.PathSettings.eMail)
                Else
                    so = AppState.TranslateText(TextResources.GetResource(26754))
                End If

                ' An empty result selects a fixed text. Any other result is inserted into a
                ' template.
                If SingletonHolder0102.Apply(so, "", PayloadReader.ReadInt32(59256) <> 0) = PayloadReader.ReadInt32(59260) Then
                    so = AppState.TranslateText(TextResources.GetResource(26807))
                Else
                    so = HandleSlot012.Apply(AppState.TranslateText(TextResources.GetResource(26862)), TextResources.GetResource(14533), so)
                End If

                Dim y As MsgBoxResult
                y = OnyxBeacon.Apply(so, CType(PayloadReader.ReadInt32(59264), MsgBoxStyle), TextResources.GetResource(24985))
            End With
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
End Namespace
