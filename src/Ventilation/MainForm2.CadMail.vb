' Prepares and sends a mail with two attachments named after the current order number, then
' reports the outcome in a control's text. PaddedOrderNumber builds the name base, and SendCadMail
' fills AppState.PathSettings.eMail in place before passing that same object to one of two
' OutputService routes, so every field must be set before the send call. The send result decides
' which report lines are written.
Namespace Ventilation
Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>The order number padded to the CAD files' name length (SendCadMail, CadFileName).</summary>
    Friend Function PaddedOrderNumber() As String
        ' The start value is the AN field of the _cadDataItems entry chosen by an index read from
        ' PayloadReader.
        Dim AD As String = _cadDataItems(PayloadReader.ReadInt32(29708)).AN
        ' A value that already meets the threshold is returned unchanged. Otherwise each pass
        ' combines it with resource 561 until the measured value reaches the threshold.
        Do Until SingletonHolder1232.Invoke(AD) >= PayloadReader.ReadInt32(29712)
            AD = SelfHolder110.FormatText(TextResources.GetResource(561), AD)
        Loop
        Return AD
    End Function

    Public Sub SendCadMail()
        Dim AD As String = PaddedOrderNumber()
        Dim MailKopie As String
        With AppState.PathSettings.eMail
            ' The recipient is chosen here: when the check on the tail of CadMail matches,
            ' trailing characters are cut off; otherwise CadMail is used as it is.
            If SingletonHolder0102.Invoke(SentinelHolder081.Invoke(Jigsaw.Invoke(AppState.PathSettings.CadMail, PayloadReader.ReadInt32(29716))), TextResources.GetResource(11603), PayloadReader.ReadInt32(29720) <> 0) = PayloadReader.ReadInt32(29724) Then
                MailKopie = Sentinel053.Invoke(AppState.PathSettings.CadMail, SingletonHolder1232.Invoke(AppState.PathSettings.CadMail) - PayloadReader.ReadInt32(29728))
            Else
                MailKopie = AppState.PathSettings.CadMail
            End If
            .Empfänger = MailKopie
            .Betreff = TextResources.GetResource(14825)
            .Text = TextResources.GetResource(14836)
            ' ReDim without Preserve drops any attachments left from an earlier send before both
            ' arrays are resized.
            ReDim .AnhangPfad(PayloadReader.ReadInt32(29732) - 1) : ReDim .Anhang(PayloadReader.ReadInt32(29736) - 1)
            ' Both path slots receive the same temp-path value, so the two attachments differ only
            ' by the file names set below.
            .AnhangPfad(PayloadReader.ReadInt32(29740)) = SelfHolder110.FormatText(AppState.PathSettings.TempPath, TextResources.GetResource(6208))
            .AnhangPfad(PayloadReader.ReadInt32(29744)) = SelfHolder110.FormatText(AppState.PathSettings.TempPath, TextResources.GetResource(6208))
            .Anhang(PayloadReader.ReadInt32(29748)) = SelfHolder110.FormatText(AD, TextResources.GetResource(14498))
            .Anhang(PayloadReader.ReadInt32(29752)) = SelfHolder110.FormatText(AD, TextResources.GetResource(14507))
            Dim kopie As String
            If .smtp Then
                kopie = InstanceHolder025.Run(AppState.OutputService, AppState.PathSettings.eMail)
                ' The CLng mask turns a negative result into its unsigned form (-1 becomes
                ' 4294967295), so a negative result also counts as above the threshold and opens
                ' the address dialog.
                If CUInt(CLng(SingletonHolder0102.Invoke(kopie, "", PayloadReader.ReadInt32(29756) <> 0)) And &HFFFFFFFFL) > CUInt(CLng(PayloadReader.ReadInt32(29760)) And &HFFFFFFFFL) Then
                    Dim antwort As DialogResult = InstanceHolder078.Run(My.Forms.MailAddressForm)
                    ' If the user confirms, the SMTP route runs again and its result
                    ' replaces the first one.
                    If antwort = DialogResult.OK OrElse antwort = DialogResult.Yes Then
                        kopie = InstanceHolder025.Run(AppState.OutputService, AppState.PathSettings.eMail)
                    End If
                End If
            Else
                ' When .smtp is off, the other OutputService route sends the same settings object
                ' and no address dialog is offered.
                kopie = HandleSlot152.Run(AppState.OutputService, AppState.PathSettings.eMail)
            End If
            If SingletonHolder0102.Invoke(kopie, "", PayloadReader.ReadInt32(29764) <> 0) = PayloadReader.ReadInt32(29768) Then
                ' On this outcome the report line is the translated message alone; the other
                ' branch also adds the returned kopie text.
                HandleSlot139.Run(InstanceHolder16.Run(Me), SelfHolder110.FormatText(ControlHost.Run(InstanceHolder16.Run(Me)), TextResources.GetResource(14533)))
                HandleSlot139.Run(InstanceHolder16.Run(Me), HandleSlot012.Invoke(ControlHost.Run(InstanceHolder16.Run(Me)), TextResources.GetResource(14533), AppState.TranslateText(TextResources.GetResource(14865))))
                FallbackHolder02.Invoke()
            Else
                HandleSlot139.Run(InstanceHolder16.Run(Me), SelfHolder110.FormatText(ControlHost.Run(InstanceHolder16.Run(Me)), TextResources.GetResource(14533)))
                HandleSlot139.Run(InstanceHolder16.Run(Me), HandleSlot133.Invoke(ControlHost.Run(InstanceHolder16.Run(Me)), TextResources.GetResource(14533), AppState.TranslateText(TextResources.GetResource(14938)), TextResources.GetResource(6258)))
                HandleSlot139.Run(InstanceHolder16.Run(Me), HandleSlot012.Invoke(ControlHost.Run(InstanceHolder16.Run(Me)), TextResources.GetResource(14533), kopie))
                FallbackHolder02.Invoke()
            End If
        End With
    End Sub

End Class
End Namespace
