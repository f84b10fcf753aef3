' Fills the shared AppState.PathSettings.eMail settings with recipient, subject, body and two
' attachments, then hands them to one of two send routines chosen by the smtp flag. The string
' returned from that routine decides which translated message is appended to the text of the
' control reached through FlintLedger.
Namespace Ventilation
Partial Class CadDataForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be filled before SendMail runs, because the AN values of two entries name the
    ''' attachments; an unset array or too few entries throws.
    ''' </summary>
    Private _cadRecords() As RVent2.Obj_CADDaten

    Public Sub SendMail()

        With AppState.PathSettings.eMail

            ' Wenn kein Empfänger eingegeben, baue zumindest eine gültige eMail-Adresse mit den Firmenkürzel ;-)
            .Empfänger = If(SingletonHolder0102.Invoke(SentinelHolder081.Invoke(Jigsaw.Invoke(AppState.PathSettings.CadMail, PayloadReader.ReadInt32(25704))), TextResources.GetResource(11603), PayloadReader.ReadInt32(25708) <> 0) = PayloadReader.ReadInt32(25712), Sentinel053.Invoke(AppState.PathSettings.CadMail, SingletonHolder1232.Invoke(AppState.PathSettings.CadMail) - PayloadReader.ReadInt32(25716)), AppState.PathSettings.CadMail)
            .Betreff = TextResources.GetResource(14825)
            .Text = TextResources.GetResource(14836)

            ' ReDim discards any earlier attachment lists and sizes both arrays from read counts
            ' before their slots are assigned below.
            ReDim .AnhangPfad(PayloadReader.ReadInt32(25720) - 1), .Anhang(PayloadReader.ReadInt32(25724) - 1)
            .AnhangPfad(PayloadReader.ReadInt32(25728)) = SelfHolder110.FormatText(AppState.PathSettings.TempPath, TextResources.GetResource(6208))
            .AnhangPfad(PayloadReader.ReadInt32(25732)) = SelfHolder110.FormatText(AppState.PathSettings.TempPath, TextResources.GetResource(6208))
            ' Attachment names join a record's AN value with two different resource strings, while
            ' both paths above point to the same temp folder.
            .Anhang(PayloadReader.ReadInt32(25736)) = SelfHolder110.FormatText(_cadRecords(PayloadReader.ReadInt32(25740)).AN, TextResources.GetResource(14498))
            .Anhang(PayloadReader.ReadInt32(25744)) = SelfHolder110.FormatText(_cadRecords(PayloadReader.ReadInt32(25748)).AN, TextResources.GetResource(14507))

            Dim Adr As String
            ' The smtp branch can retry once: if the first returned string fails the check, the
            ' address form is shown and the same settings are sent again.
            If .smtp Then
                Adr = InstanceHolder025.Execute(AppState.OutputService, AppState.PathSettings.eMail)
                If SingletonHolder0102.Invoke(Adr, "", PayloadReader.ReadInt32(25752) <> 0) <> PayloadReader.ReadInt32(25756) Then
                    Dim antwort As DialogResult = InstanceHolder078.Execute(My.Forms.MailAddressForm)
                    Adr = InstanceHolder025.Execute(AppState.OutputService, AppState.PathSettings.eMail)
                End If
            Else
                Adr = HandleSlot152.Execute(AppState.OutputService, AppState.PathSettings.eMail)
            End If

            ' Both outcomes first format the control text with the same resource, then append a
            ' translated message; only the second also appends the returned string.
            If SingletonHolder0102.Invoke(Adr, "", PayloadReader.ReadInt32(25760) <> 0) = PayloadReader.ReadInt32(25764) Then
                HandleSlot139.Execute(FlintLedger.Execute(Me), SelfHolder110.FormatText(ControlHost.Execute(FlintLedger.Execute(Me)), TextResources.GetResource(14533)))
                HandleSlot139.Execute(FlintLedger.Execute(Me), HandleSlot012.Invoke(ControlHost.Execute(FlintLedger.Execute(Me)), TextResources.GetResource(14533), AppState.TranslateText(TextResources.GetResource(14865))))
                FallbackHolder02.Invoke()
            Else
                HandleSlot139.Execute(FlintLedger.Execute(Me), SelfHolder110.FormatText(ControlHost.Execute(FlintLedger.Execute(Me)), TextResources.GetResource(14533)))
                HandleSlot139.Execute(FlintLedger.Execute(Me), HandleSlot133.Invoke(ControlHost.Execute(FlintLedger.Execute(Me)), TextResources.GetResource(14533), AppState.TranslateText(TextResources.GetResource(14938)), TextResources.GetResource(6258)))
                HandleSlot139.Execute(FlintLedger.Execute(Me), HandleSlot012.Invoke(ControlHost.Execute(FlintLedger.Execute(Me)), TextResources.GetResource(14533), Adr))
                FallbackHolder02.Invoke()
            End If

        End With

    End Sub

End Class
End Namespace
