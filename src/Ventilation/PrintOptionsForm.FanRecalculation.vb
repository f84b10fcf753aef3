' Copies the print options chosen on the form into a fan object and then reruns the parts of the
' fan calculation that the calling context requires. LoadParameters writes the checkbox and combo
' box choices into the fan's design settings and clears its message and console error lists. It
' then builds a Boolean array, indexed by calculation stage, in which a set entry marks a stage to
' recompute. Each caller kind marks its own stages and passes the array to UpdateMotor and/or
' UpdateGewichtPreis, always applying material defaults right before UpdateGewichtPreis. Within
' one run, these calls share the array and a fresh Laufrad1 instance.
Namespace Ventilation
Partial Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Berechnung/Auswahl des Ventilators und der Komponenten
    ''' </summary>
    ''' <param name="Ventilator">Ventilator-Objekt</param>
    ''' <param name="CalledFrom">GUI - Definition der Aufrufform</param>
    Friend Sub LoadParameters(ByRef Ventilator As RVent2.obj_Ventilator, ByVal CalledFrom As Integer)
        ' Checked boxes become 1 and cleared ones 0; FEPA and Blocklager below use the same
        ' encoding.
        If AtexOptionCheck.Checked Then
            Ventilator.Vorgabe.Ausführung.ATEX = 1
        Else : Ventilator.Vorgabe.Ausführung.ATEX = 0
        End If

        If FepaOptionCheck.Checked Then
            Ventilator.Vorgabe.Ausführung.FEPA = 1
        Else : Ventilator.Vorgabe.Ausführung.FEPA = 0
        End If

        If BlocklagerOptionCheck.Checked Then
            Ventilator.Vorgabe.Ausführung.Blocklager = 1
        Else : Ventilator.Vorgabe.Ausführung.Blocklager = 0
        End If


        ' The combo box Text is copied as it stands, so an empty box stores an empty code.
        Ventilator.Vorgabe.Ausführung.AKZ1 = Akz1ComboBox.Text
        Ventilator.Vorgabe.Ausführung.AKZ2 = Akz2ComboBox.Text

        Dim Laufrad1 As New RVent1.Laufrad1
        ' One flag per stage from index 0 to Werte.Stufen.MaxIndex; True means the update routines
        ' that receive the array recalculate that stage.
        Dim undefiniert(Werte.Stufen.MaxIndex) As Boolean

        ' Assigning 0 converts to False, so every stage starts unmarked and only the branch below
        ' chooses what to redo.
        For i = 0 To Werte.Stufen.MaxIndex
            undefiniert(i) = 0
        Next

        Ventilator.Version = VENTCALCRevision()
        Ventilator.Vorgabe.Polpaarzahl = Ventilator.Motor.Polzahl

        ' ReDim without Preserve discards the old contents, so messages and console errors from an
        ' earlier run do not carry into this one.
        ReDim Ventilator.Meldung(0)
        ReDim Ventilator.Konsole.Fehler(0)

        ' A CalledFrom value matching none of the four cases applies only the copied options,
        ' version, pole pair count and cleared lists, and runs no recalculation.
        If CalledFrom = CallUpBerechnung.Zeichnungen Then

            ' Starts True because 1 converts to True; it turns False when the fan matches the
            ' active fan, which skips the motor update below.
            Dim TMOT As Boolean = 1

            With Ventilator.LufttechnischeDaten
                Dim PNr As Integer
                Dim Pn As Single
                ' The target value is motor power divided by Nb; for example, a Leistung of 11 and
                ' an Nb of 2 give 5.5, which is handed to the point selection.
                Dim Pnsoll As Object = Ventilator.Motor.Leistung / .Nb
                ' PNr and Pn are read back as they stand after this call and stored on the airflow
                ' data in every branch below.
                Call Laufrad1.f2_Punktauswahl(PNr, Pn, Pnsoll _
                                            , .MAusführung _
                                            , Ventilator.Vorgabe.BAUFORM _
                                            , AppState.PathSettings)

                ' For these two design variants, the motor is compared with the active fan's motor
                ' by its D value rather than by point number.
                If Ventilator.Vorgabe.BAUFORM = ResourceStrings.GetString2(3234) _
                    Or Ventilator.Vorgabe.BAUFORM = ResourceStrings.GetString2(3241) Then
                    .PnNr = PNr
                    .Pnist = Pn
                    .Pnsoll = Pnsoll
                    If Ventilator.Motor.D = AppState.ActiveFan.Motor.D Then TMOT = 0
                ElseIf Ventilator.Vorgabe.BAUFORM = ResourceStrings.GetString2(3269) _
                    Or Ventilator.Vorgabe.BAUFORM = ResourceStrings.GetString2(3276) _
                    Or Ventilator.Vorgabe.BAUFORM = ResourceStrings.GetString2(1185) Then
                    ' Raises the point number to at least PnLimit; with a PnLimit of 5, a selected
                    ' 3 becomes 5 while a 7 is kept.
                    If PNr < PnLimit Then PNr = PnLimit
                    .PnNr = PNr
                    .Pnist = Pn
                    .Pnsoll = Pnsoll

                    ' AKZ3 is cleared when the scaled motor height exceeds MaxLimit or the code
                    ' differs from Akz3Text, so afterwards it is either Akz3Text or empty.
                    If Ventilator.Motor.H * Werte.Umrechnung2400 + Werte.Umrechnung2500 > MaxLimit Or Ventilator.Vorgabe.Ausführung.AKZ3 <> Akz3Text Then
                        Ventilator.Vorgabe.Ausführung.AKZ3 = ""
                    End If

                    ' A point number equal to the active fan's sets TMOT to False, so the motor is
                    ' not recalculated.
                    If .PnNr = AppState.ActiveFan.LufttechnischeDaten.PnNr Then TMOT = 0
                Else
                    .PnNr = PNr
                    .Pnist = Pn
                    .Pnsoll = Pnsoll

                    If Ventilator.Motor.H * Werte.Umrechnung2400 + Werte.Umrechnung2500 > MaxLimit Or Ventilator.Vorgabe.Ausführung.AKZ3 <> Akz3Text Then
                        Ventilator.Vorgabe.Ausführung.AKZ3 = ""
                    End If

                    If .PnNr = AppState.ActiveFan.LufttechnischeDaten.PnNr Then TMOT = 0
                End If

                ' These stages are redone after every point selection, whether or not the motor is
                ' updated.
                undefiniert(Werte.Stufen.Install) = 1
                undefiniert(Werte.Stufen.Durchsatz) = 1
                undefiniert(Werte.Stufen.Lage) = 1
                undefiniert(Werte.Stufen.Deckblatt) = 1
                undefiniert(Werte.Stufen.AKZ) = 1

                If TMOT Then
                    undefiniert(Werte.Stufen.Motor) = 1
                    Call UpdateMotor(Laufrad1 _
                                    , Ventilator _
                                    , AppState.Prices _
                                    , AppState.ControlCodes _
                                    , undefiniert _
                                    , AppState.PathSettings _
                                    , 0D)
                End If

                ' Set again because UpdateMotor receives the same array object and can change its
                ' entries; this way UpdateGewichtPreis sees the motor stage marked regardless of
                ' what UpdateMotor left there.
                undefiniert(Werte.Stufen.Motor) = 1
                ' Material defaults are applied first so the weight and price calculation works
                ' from them.
                ConsoleMaterials.ApplyMaterialDefaults(Ventilator)
                UpdateGewichtPreis(Laufrad1 _
                                    , Ventilator _
                                    , AppState.FilteredMaterials _
                                    , AppState.Prices _
                                    , AppState.ControlCodes _
                                    , undefiniert _
                                    , AppState.PathSettings _
                                    , 0D)
            End With
        ElseIf CalledFrom = CallUpBerechnung.Preisänderung Then
            ' A price change marks the motor and order data stages and recomputes weight and price
            ' without calling UpdateMotor.
            undefiniert(Werte.Stufen.Motor) = 1
            undefiniert(Werte.Stufen.Auftragsdaten) = 1
            ConsoleMaterials.ApplyMaterialDefaults(Ventilator)
            UpdateGewichtPreis(Laufrad1 _
                                , Ventilator _
                                , AppState.FilteredMaterials _
                                , AppState.Prices _
                                , AppState.ControlCodes _
                                , undefiniert _
                                , AppState.PathSettings _
                                , 0D)
        ElseIf CalledFrom = CallUpBerechnung.Gewichtsänderung Then
            ' A weight change marks placement, foundation, order data and motor, then runs the
            ' motor update followed by weight and price.
            undefiniert(Werte.Stufen.Plazierung) = 1
            undefiniert(Werte.Stufen.Fundament) = 1
            undefiniert(Werte.Stufen.Auftragsdaten) = 1
            undefiniert(Werte.Stufen.Motor) = 1
            Call UpdateMotor(Laufrad1 _
                            , Ventilator _
                            , AppState.Prices _
                            , AppState.ControlCodes _
                            , undefiniert _
                            , AppState.PathSettings _
                            , 0D)
            undefiniert(Werte.Stufen.Motor) = 1
            ConsoleMaterials.ApplyMaterialDefaults(Ventilator)
            UpdateGewichtPreis(Laufrad1 _
                                , Ventilator _
                                , AppState.FilteredMaterials _
                                , AppState.Prices _
                                , AppState.ControlCodes _
                                , undefiniert _
                                , AppState.PathSettings _
                                , 0D)
        ElseIf CalledFrom = CallUpBerechnung.BerechnetA3 Then
            ' Only position and placement are marked here, and no motor update runs.
            undefiniert(Werte.Stufen.Lage) = 1
            undefiniert(Werte.Stufen.Plazierung) = 1
            ReDim Ventilator.Konsole.Fehler(0)
            ConsoleMaterials.ApplyMaterialDefaults(Ventilator)
            UpdateGewichtPreis(Laufrad1 _
                                , Ventilator _
                                , AppState.FilteredMaterials _
                                , AppState.Prices _
                                , AppState.ControlCodes _
                                , undefiniert _
                                , AppState.PathSettings _
                                , 0D)
        End If
    End Sub

End Class
End Namespace
