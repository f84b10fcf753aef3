' Handles form events: a load-time check that may open the notice form, key-press filters for
' numeric and decimal text boxes, a text-box enter hook, and a save click that only refreshes
' control states. ReadFileContents reads a file under the public path, derives a new value from
' its text, pads it and writes it back, retrying until a deadline. Stored values from
' PayloadReader set every limit and flag, and TextResources supplies every text.
Namespace Ventilation
Partial Friend Class MainForm2
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Both sides are masked with &HFFFFFFFF so they compare as unsigned 32-bit values; a
        ' result of -1, for instance, becomes 4294967295 and exceeds any stored limit below it.
        If (CLng(SingletonHolder0102.Invoke(SingletonHolder100.Execute(HandleSlot103.Execute(Me)), TextResources.GetResource(3248), PayloadReader.ReadInt32(31792) <> 0)) And &HFFFFFFFFL) > _
            (CLng(PayloadReader.ReadInt32(31796)) And &HFFFFFFFFL) Then InstanceHolder078.Execute(My.Forms.CadNoticeForm)
    End Sub

    ''' <summary>
    ''' The result comes back through the ByRef argument, which holds resource text 561 unless both
    ''' the read and the write succeed.
    ''' </summary>
    Private Sub ReadFileContents(ByRef contents As System.String)
        contents = TextResources.GetResource(561)
        If (FallbackHolder05.Invoke(SelfHolder110.FormatText(AppState.PathSettings.PublicPath, _
                                                            TextResources.GetResource(16400)))) Then
            Dim deadline As System.Int32
            Dim errorMessage As System.String = ""
            Dim writeFlag As System.Boolean = PayloadReader.ReadInt32(31800) <> 0

            ' The deadline is the current Sentinel1154 value plus a stored span, and failed
            ' attempts are retried until that value passes it.
            deadline = Sentinel1154.Invoke() + PayloadReader.ReadInt32(31804)
            While deadline > Sentinel1154.Invoke()
                Dim reader As System.IO.StreamReader = Nothing
                Dim stream As System.IO.FileStream = Nothing
                Try

                    reader = InstanceHolder083.Invoke(SelfHolder110.FormatText(AppState.PathSettings.PublicPath, _
                            TextResources.GetResource(16400)))

                    contents = TextFormatter.Invoke(SingletonHolder082.Execute(reader))
                    contents = Jigsaw.Invoke(contents, PayloadReader.ReadInt32(31808))
                    ' The text read is transformed, turned into a number, given a stored amount,
                    ' and turned back into text, so the write stores the adjusted value rather
                    ' than the original.
                    contents = TextFormatter.Invoke(NumberFormatter.Invoke(InstanceHolder1292.Invoke(contents) + PayloadReader.ReadDouble(31812)))

                    ' Each pass prepends one copy of resource text 561 until the measured size
                    ' reaches the stored minimum.
                    While SingletonHolder1232.Invoke(contents) < PayloadReader.ReadInt32(31820)
                        contents = SelfHolder110.FormatText(TextResources.GetResource(561), contents)
                    End While

                    ' The reader is released before the same path is opened again for writing.
                    SelfHolder073.Execute(reader)

                    stream = HarborAnchor.Invoke(SelfHolder110.FormatText(AppState.PathSettings.PublicPath, _
                            TextResources.GetResource(16400)))

                    Dim bytes As System.Byte()
                    Dim encoding As System.Text.Encoding

                    encoding = SingletonHolder1532.Invoke()

                    bytes = Lark.Execute(encoding, contents)

                    WriteHolder.Execute(stream, bytes, PayloadReader.ReadInt32(31824), bytes.Length)
                    InstanceHolder0152.Execute(stream)

                    ' writeFlag changes only here, after a completed write, so the check after the
                    ' loop tells whether any attempt succeeded.
                    writeFlag = PayloadReader.ReadInt32(31828) <> 0
                    Exit While
                Catch ex As System.Exception
                    errorMessage = ExceptionMessageGetter.Execute(ex)
                    ' A failure with only the reader open keeps the loop running, so a busy file
                    ' is retried until the deadline.
                    If reader IsNot Nothing Then reader.Close()
                    ' FileMode.Create has already emptied the file, so a retry would count from 0.
                    If stream IsNot Nothing Then
                        Try
                            stream.Close()
                        Catch
                        End Try
                        Exit While
                    End If
                End Try
            End While

            ' When no write completed, the last captured error is shown and the contents are reset
            ' to the default text.
            If (If(writeFlag, 1, 0) = PayloadReader.ReadInt32(31832)) Then
                OnyxBeacon.Invoke(errorMessage, _
                    CType(PayloadReader.ReadInt32(31836), MsgBoxStyle), _
                    TextResources.GetResource(11016))

                contents = TextResources.GetResource(561)
            End If
        End If

    End Sub

    Private Sub HandleNumericKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only characters that differ from the first stored key value are checked, and any outside
        ' the stored range go to InstanceHolder023 with a stored flag.
        If (If(InstanceHolder022.Execute(e) = PayloadReader.ReadInt32(31840), 1, 0) = PayloadReader.ReadInt32(31844)) Then
            If (InstanceHolder022.Execute(e) < PayloadReader.ReadInt32(31848) Or _
                InstanceHolder022.Execute(e) > PayloadReader.ReadInt32(31852)) Then
                InstanceHolder023.Execute(e, PayloadReader.ReadInt32(31856) <> 0)
            End If
        End If
    End Sub

    Private Sub HandleTextBoxEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim textBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        SelfHolder080.Execute(textBox)
    End Sub


    Private Sub HandleDecimalKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (If(InstanceHolder022.Execute(e) = PayloadReader.ReadInt32(31860), 1, 0) = PayloadReader.ReadInt32(31864)) Then
            ' Same filter as HandleNumericKeyPress, except that one more stored character outside
            ' the range is also left unflagged.
            If (InstanceHolder022.Execute(e) < PayloadReader.ReadInt32(31868) _
                Or InstanceHolder022.Execute(e) > PayloadReader.ReadInt32(31872)) And (If(InstanceHolder022.Execute(e) = PayloadReader.ReadInt32(31876), 1, 0) = PayloadReader.ReadInt32(31880)) Then
                InstanceHolder023.Execute(e, PayloadReader.ReadInt32(31884) <> 0)
            End If
        End If
    End Sub

    Private Sub HandleSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateControlStates()
    End Sub
End Class
End Namespace
