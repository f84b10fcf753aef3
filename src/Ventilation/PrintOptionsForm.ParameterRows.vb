' Keeps the print options form in step with the active fan. One routine derives the editing flag
' by comparing the options record with values read from the form's controls. The other writes
' computed values into the controls whose text matches each parameter label. Both routines take
' their start values, thresholds and expected comparison results from PayloadReader at fixed
' offsets. Neither returns anything; they work on shared AppState and on the controls, so callers
' read AppState.AllowEdit or the controls afterwards.
Namespace Ventilation
Partial Friend Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets AllowEdit to a base value, then runs independent checks that may each overwrite it.
    ''' No check stops the later ones, so the last check that fires decides the result, and
    ''' reordering the lines changes the outcome.
    ''' </summary>
    Private Sub UpdateSaveEnabled()
        AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16304))
        Try
            With Options
                ' Each comparison is turned into 1 or 0 and matched against a stored integer, so
                ' the stored value decides whether equality or inequality triggers the assignment.
                If If(.Stell = Sentinel0802.Execute(ControlTextReader.Invoke(InstanceHolder0432.Invoke(Me))), 1, 0) = PayloadReader.ReadInt32(16308) Then
                    AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16312))
                End If
                If If(.Dreh = Sentinel023.Invoke(InstanceHolder0372.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(16316) Then AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16320))
                ' VB binds = before And, and And before Or, so this reads (flag And field = first)
                ' Or (flag as 0/1 = second And field = third). For example, with the flag True and
                ' the field equal to the first value, the test holds whatever the second half
                ' gives. And and Or do not short-circuit, so the flag is read twice on every pass.
                If BoolValueReader.Invoke(InstanceHolder098.Invoke(Me)) And .StellMotor = PayloadReader.ReadInt32(16324) Or If(BoolValueReader.Invoke(InstanceHolder098.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(16328) And .StellMotor = PayloadReader.ReadInt32(16332) Then AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16336))
                If SentinelHolder030.Invoke(SentinelHolder071.Invoke(Me)) And .ATEX = PayloadReader.ReadInt32(16340) Or If(SentinelHolder030.Invoke(SentinelHolder071.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(16344) And .ATEX = PayloadReader.ReadInt32(16348) Then AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16352))
                If SentinelHolder030.Invoke(SingletonHolder118.Invoke(Me)) And .FEPA = PayloadReader.ReadInt32(16356) Or If(SentinelHolder030.Invoke(SingletonHolder118.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(16360) And .FEPA = PayloadReader.ReadInt32(16364) Then AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16368))
                If SentinelHolder030.Invoke(InstanceHolder057.Invoke(Me)) And .Blocklager = PayloadReader.ReadInt32(16372) Or If(SentinelHolder030.Invoke(InstanceHolder057.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(16376) And .Blocklager = PayloadReader.ReadInt32(16380) Then AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16384))
                If If(FallbackHolder18.Execute(.AKZ1) = Sentinel023.Invoke(InstanceHolder068.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(16388) Then AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16392))
                If If(FallbackHolder18.Execute(.AKZ2) = Sentinel023.Invoke(SingletonHolder0422.Invoke(Me)), 1, 0) = PayloadReader.ReadInt32(16396) Then AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16400))
            End With
        Catch ex As Exception
            ' An exception from any check or helper call replaces whatever value the earlier
            ' checks had set.
            AppState.AllowEdit = CBool(PayloadReader.ReadInt32(16404))
        End Try
    End Sub

    ''' <summary>
    ''' For the qualifying rows of AppState.ActiveFan.BP, builds a label for each handled column. It
    ''' then fills or blanks the controls that match the row prefix plus that label.
    ''' </summary>
    Private Sub FillParameterRows()
        Dim iSpalte As Integer
        Dim sPrefix As String = ""
        Dim iReihe As Integer
        Dim sText As String
        ' The loop runs up to AppState.PointCount, but only a row equal to a stored index or to
        ' AppState.MaxPointIndex passes the check below.
        For iReihe = PayloadReader.ReadInt32(16408) To AppState.PointCount Step PayloadReader.ReadInt32(16512)
            ' The prefix chosen here becomes part of the label that each control is matched
            ' against.
            If iReihe = PayloadReader.ReadInt32(16412) Then
                sPrefix = TextResources.GetResource(10462)
            Else
                sPrefix = TextResources.GetResource(10473)
            End If
            If iReihe = PayloadReader.ReadInt32(16416) Or iReihe = AppState.MaxPointIndex Then
                With AppState.ActiveFan.BP(iReihe).Daten
                    For iSpalte = PayloadReader.ReadInt32(16420) To PayloadReader.ReadInt32(16508) Step PayloadReader.ReadInt32(16504)
                        ' Only these six column values are handled; any other column in the range
                        ' builds no label and touches no controls.
                        If iSpalte = PayloadReader.ReadInt32(16424) Or iSpalte = PayloadReader.ReadInt32(16428) Or iSpalte = PayloadReader.ReadInt32(16432) Or iSpalte = PayloadReader.ReadInt32(16436) Or iSpalte = PayloadReader.ReadInt32(16440) Or iSpalte = PayloadReader.ReadInt32(16444) Then
                            ' Columns below the stored threshold have their label wrapped with
                            ' resource 561; the others use the bare formatted column.
                            If iSpalte < PayloadReader.ReadInt32(16448) Then
                                sText = SelfHolder110.FormatText(TextResources.GetResource(561), TextFormatter.Execute(SingletonHolder133.Execute(iSpalte)))
                            Else
                                sText = TextFormatter.Execute(SingletonHolder133.Execute(iSpalte))
                            End If
                            For Each crtlX As Control In Sentinel0872.Invoke(InstanceHolder081.Invoke(Me))
                                ' The row's Sel flag decides between writing a value and clearing
                                ' the matched controls.
                                If AppState.ActiveFan.BP(iReihe).Sel Then
                                    ' Starts empty, so a column with no matching branch still
                                    ' writes an empty string. A weight column on a row other than
                                    ' MaxPointIndex is one such case.
                                    Dim sCon As String = ""
                                    If SingletonHolder0102.Execute(Sentinel0414.Invoke(crtlX), SelfHolder110.FormatText(sPrefix, sText), PayloadReader.ReadInt32(16452) <> 0) = PayloadReader.ReadInt32(16456) Then
                                        If iSpalte = PayloadReader.ReadInt32(16460) Then
                                            ' Pw is divided by a stored single before formatting.
                                            sCon = ObjectConverter.Execute(.Pw / PayloadReader.ReadSingle(16464), TextResources.GetResource(3994))
                                        ElseIf iSpalte = PayloadReader.ReadInt32(16468) Then
                                            ' On the stored row index the value comes from
                                            ' Vorgabe, otherwise from Motor; the next column
                                            ' follows the same rule.
                                            If iReihe = PayloadReader.ReadInt32(16472) Then
                                                sCon = ObjectConverter.Execute(AppState.ActiveFan.Vorgabe.PM, TextResources.GetResource(10484))
                                            Else
                                                sCon = ObjectConverter.Execute(AppState.ActiveFan.Motor.Leistung, TextResources.GetResource(10484))
                                            End If
                                        ElseIf iSpalte = PayloadReader.ReadInt32(16476) Then
                                            If iReihe = PayloadReader.ReadInt32(16480) Then
                                                sCon = ObjectConverter.Execute(AppState.ActiveFan.Vorgabe.NM, TextResources.GetResource(561))
                                            Else
                                                sCon = ObjectConverter.Execute(AppState.ActiveFan.Motor.Nenndrehzahl, TextResources.GetResource(561))
                                            End If
                                        ElseIf iSpalte = PayloadReader.ReadInt32(16484) Then
                                            sCon = ObjectConverter.Execute(.N, TextResources.GetResource(561))
                                        ElseIf iSpalte = PayloadReader.ReadInt32(16488) And iReihe = AppState.MaxPointIndex Then
                                            sCon = ObjectConverter.Execute(AppState.ActiveFan.Vorgabe.Gewicht, TextResources.GetResource(561))
                                        ElseIf iSpalte = PayloadReader.ReadInt32(16492) And iReihe = AppState.MaxPointIndex Then
                                            sCon = ObjectConverter.Execute(AppState.ActiveFan.Motor.Gewicht, TextResources.GetResource(3994))
                                        End If
                                        ControlWriter.Invoke(crtlX, sCon)
                                    End If
                                Else
                                    ' When the row is not selected, every control that matches the
                                    ' same label is emptied, so a control filled while the row was
                                    ' selected is cleared once it is not.
                                    If SingletonHolder0102.Execute(Sentinel0414.Invoke(crtlX), SelfHolder110.FormatText(sPrefix, sText), PayloadReader.ReadInt32(16496) <> 0) = PayloadReader.ReadInt32(16500) Then ControlWriter.Invoke(crtlX, "")
                                End If
                            Next crtlX
                        End If
                    Next iSpalte
                End With
            End If
        Next iReihe
    End Sub
End Class
End Namespace
