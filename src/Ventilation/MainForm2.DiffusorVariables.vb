' The twin order form's diffusor and table-entry jobs (CadDataForm's regions that stood at the top
' of ResourceDecryptor.vb), joined to the one order form that is built.
Namespace Ventilation
    Partial Friend Class MainForm2
        Inherits System.Windows.Forms.Form

#Region "InsertEntry"
        ''' <summary>
        ''' Copies each entry whose TabellenName passes the comparison into the target record. The
        ''' six parallel arrays of the target grow by one slot each time, so they stay the same
        ''' length.
        ''' </summary>
        Private Sub InsertEntry()
            Dim LRohrTab As Integer

            With _cadDataItems(PayloadReader.ReadInt32(26536))
                For i = PayloadReader.ReadInt32(26544) To SentinelHolder141.Execute(.CADWert, PayloadReader.ReadInt32(26540)) Step PayloadReader.ReadInt32(26604)
                    If SingletonHolder0102.Execute(.TabellenName(i), "", PayloadReader.ReadInt32(26548) <> 0) = PayloadReader.ReadInt32(26552) Then
                        With _cadDataItems(PayloadReader.ReadInt32(26556))
                            ' LRohrTab is the index of the new last slot. Variable and value are
                            ' copied there, and LBPVariable is set to an empty string.
                            LRohrTab = SentinelHolder141.Execute(.CADWert, PayloadReader.ReadInt32(26560)) + PayloadReader.ReadInt32(26564)
                            ReDim Preserve .LBPTabelle(LRohrTab + PayloadReader.ReadInt32(26568) - 1)
                            ReDim Preserve .LBPVariable(LRohrTab + PayloadReader.ReadInt32(26572) - 1)
                            ReDim Preserve .CADVariable(LRohrTab + PayloadReader.ReadInt32(26576) - 1)
                            ReDim Preserve .CADWert(LRohrTab + PayloadReader.ReadInt32(26580) - 1)
                            ReDim Preserve .TabellenName(LRohrTab + PayloadReader.ReadInt32(26584) - 1)
                            ReDim Preserve .FeldName(LRohrTab + PayloadReader.ReadInt32(26588) - 1)
                        End With

                        _cadDataItems(PayloadReader.ReadInt32(26592)).LBPVariable(LRohrTab) = ""
                        _cadDataItems(PayloadReader.ReadInt32(26596)).CADVariable(LRohrTab) = .CADVariable(i)
                        _cadDataItems(PayloadReader.ReadInt32(26600)).CADWert(LRohrTab) = .CADWert(i)
                    End If
                Next
            End With

        End Sub
#End Region

#Region "WriteDiffusorParameters (Diffusor, Automatisches füllen der Tabelle)"
        ''' <summary>
        ''' Runs only when a diffusor is selected. It grows the six parallel arrays and writes six
        ''' name/value pairs at the end: B1, B2, B1i, B2i, L and s, each multiplied by a stored
        ''' factor.
        ''' </summary>
        Private Sub WriteDiffusorParameters()
            With _cadDataItems(PayloadReader.ReadInt32(26608))
                If AppState.ActiveFan.Vorgabe.Ausführung.Diffusor Then
                    Dim Laenge As Integer = SentinelHolder141.Execute(.CADWert, PayloadReader.ReadInt32(26612)) + PayloadReader.ReadInt32(26616)
                    ReDim Preserve .LBPTabelle(Laenge + PayloadReader.ReadInt32(26620) - 1)
                    ReDim Preserve .LBPVariable(Laenge + PayloadReader.ReadInt32(26624) - 1)
                    ReDim Preserve .CADVariable(Laenge + PayloadReader.ReadInt32(26628) - 1)
                    ReDim Preserve .CADWert(Laenge + PayloadReader.ReadInt32(26632) - 1)
                    ReDim Preserve .TabellenName(Laenge + PayloadReader.ReadInt32(26636) - 1)
                    ReDim Preserve .FeldName(Laenge + PayloadReader.ReadInt32(26640) - 1)
                    .CADVariable(Laenge - PayloadReader.ReadInt32(26644)) = TextResources.GetResource(15603)
                    .CADWert(Laenge - PayloadReader.ReadInt32(26648)) = FloatFormatter.Execute(AppState.ActiveFan.Diffusor.B1 * PayloadReader.ReadSingle(26652))
                    .CADVariable(Laenge - PayloadReader.ReadInt32(26656)) = TextResources.GetResource(15616)
                    .CADWert(Laenge - PayloadReader.ReadInt32(26660)) = FloatFormatter.Execute(AppState.ActiveFan.Diffusor.B2 * PayloadReader.ReadSingle(26664))
                    .CADVariable(Laenge - PayloadReader.ReadInt32(26668)) = TextResources.GetResource(15629)
                    .CADWert(Laenge - PayloadReader.ReadInt32(26672)) = FloatFormatter.Execute(AppState.ActiveFan.Diffusor.B1i * PayloadReader.ReadSingle(26676))
                    .CADVariable(Laenge - PayloadReader.ReadInt32(26680)) = TextResources.GetResource(15644)
                    .CADWert(Laenge - PayloadReader.ReadInt32(26684)) = FloatFormatter.Execute(AppState.ActiveFan.Diffusor.B2i * PayloadReader.ReadSingle(26688))
                    .CADVariable(Laenge - PayloadReader.ReadInt32(26692)) = TextResources.GetResource(15659)
                    .CADWert(Laenge - PayloadReader.ReadInt32(26696)) = FloatFormatter.Execute(AppState.ActiveFan.Diffusor.L * PayloadReader.ReadSingle(26700))
                    ' The last pair goes exactly at Laenge. The five pairs before it use offsets
                    ' counted back from it.
                    .CADVariable(Laenge) = TextResources.GetResource(15670)
                    .CADWert(Laenge) = FloatFormatter.Execute(AppState.ActiveFan.Diffusor.s * PayloadReader.ReadSingle(26704))
                End If
            End With

        End Sub
#End Region

#Region "Akstell (the inlet-box position)"
        ''' <summary>
        ''' The twin form's inlet-box row (CadDataForm.FillCadData, CAD variable 15299): the shown
        ''' inlet-box position, else the stored default. Appended as one more row of the parallel
        ''' arrays.
        ''' </summary>
        Private Sub WriteInletBoxPosition()
            With _cadDataItems(PayloadReader.ReadInt32(26188))
                If Vine.Invoke(Me).Visible = True Then
                    .Akstell = ControlTextReader.Invoke(Vine.Invoke(Me))
                Else
                    .Akstell = SingletonHolder133.Apply(PayloadReader.ReadInt32(26192))
                End If
                Dim zeile As Integer = SentinelHolder141.Execute(.CADWert, 1) + 1
                ReDim Preserve .LBPTabelle(zeile)
                ReDim Preserve .LBPVariable(zeile)
                ReDim Preserve .CADVariable(zeile)
                ReDim Preserve .CADWert(zeile)
                ReDim Preserve .TabellenName(zeile)
                ReDim Preserve .FeldName(zeile)
                .LBPVariable(zeile) = ""
                .CADVariable(zeile) = TextResources.GetResource(15299)
                .CADWert(zeile) = .Akstell
            End With
        End Sub
#End Region
    End Class
End Namespace
