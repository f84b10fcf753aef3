' Builds text rows from the obj_Festigkeit held at AppState.CompareFan.Laufrad.Festigkeit and
' hands them to a grid on My.Forms.ItemListForm. ExportStressTable first runs a loop against the
' grid until a measured value no longer exceeds a read limit. It then fills one shared string
' array for each loop index and passes it to RowAssigner, and ends with a single call on the grid.
' Every index, size and format argument comes from PayloadReader.ReadInt32, and every fixed text
' comes from TextResources.GetResource, so the table layout is set by that data rather than by
' literals in the code.
Namespace Ventilation
Partial Module ConsoleMaterials
    ''' <summary>
    ''' The grid is fetched through DataGridViewFactory each time it is needed rather than held in
    ''' one variable throughout, so each step works on whatever that call returns at that moment.
    ''' </summary>
    Public Sub ExportStressTable()
        ' The upper bound is the read count minus one, so the array holds exactly that count of
        ' slots. Every slot index read later must fall below it, or the assignment throws
        ' IndexOutOfRangeException. The array is created once here and reused for every row.
        Dim values(PayloadReader.ReadInt32(72228) - 1) As String
        Dim dataGridView As DataGridView = DataGridViewFactory.Invoke(My.Forms.ItemListForm)
        ' The condition is evaluated again before each pass, so the call in the body must bring
        ' the Quassia result down to the read limit or below, or this loop never ends.
        Do While Quassia.Invoke(Sentinel0812.Invoke(dataGridView)) > PayloadReader.ReadInt32(72236)
            InstanceHolder137.Invoke(Sentinel0812.Invoke(dataGridView), HandleSlot048.Invoke(Sentinel0812.Invoke(dataGridView), PayloadReader.ReadInt32(72232)))
        Loop
        ' Later steps ask DataGridViewFactory for the grid again, so this local reference is not
        ' used after this point.
        dataGridView = Nothing

        Dim obj_Festigkeit As RVent2.obj_Festigkeit

        For index As Integer = PayloadReader.ReadInt32(72240) To PayloadReader.ReadInt32(72688) Step PayloadReader.ReadInt32(72684)
            ' This is read again on every pass, so each row reflects the object that AppState
            ' holds at that moment.
            obj_Festigkeit = AppState.CompareFan.Laufrad.Festigkeit
            ' At most one branch runs for a given index. Each branch writes a caption, two
            ' resource texts and four formatted values into slots chosen by read indices. An index
            ' that matches no branch writes nothing here, so the row then carries whatever the
            ' slots held from an earlier pass.
            If index = PayloadReader.ReadInt32(72244) Then
                values(PayloadReader.ReadInt32(72248)) = SelfHolder110.FormatText(AppState.Settings.capt(PayloadReader.ReadInt32(72252)), TextResources.GetResource(42830))
                values(PayloadReader.ReadInt32(72256)) = TextResources.GetResource(42841)
                ' The sigmaS and sigmaS_EF values form the yield-stress pair, and nyS and nyS_EF
                ' below form the safety-factor pair. Each value is formatted by SelfHolder012 and
                ' then by DecimalToText.
                values(PayloadReader.ReadInt32(72260)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS, PayloadReader.ReadInt32(72264), PayloadReader.ReadInt32(72268)))
                values(PayloadReader.ReadInt32(72272)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS_EF, PayloadReader.ReadInt32(72276), PayloadReader.ReadInt32(72280)))
                values(PayloadReader.ReadInt32(72284)) = TextResources.GetResource(42860)
                values(PayloadReader.ReadInt32(72288)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS, PayloadReader.ReadInt32(72292), PayloadReader.ReadInt32(72296)))
                values(PayloadReader.ReadInt32(72300)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS_EF, PayloadReader.ReadInt32(72304), PayloadReader.ReadInt32(72308)))
            ElseIf index = PayloadReader.ReadInt32(72312) Then
                ' The branches differ only in the caption index, the resource texts, the target
                ' slots and the format arguments. The same four fields of obj_Festigkeit are
                ' formatted in each.
                values(PayloadReader.ReadInt32(72316)) = SelfHolder110.FormatText(AppState.Settings.capt(PayloadReader.ReadInt32(72320)), TextResources.GetResource(42879))
                values(PayloadReader.ReadInt32(72324)) = TextResources.GetResource(42894)
                values(PayloadReader.ReadInt32(72328)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS, PayloadReader.ReadInt32(72332), PayloadReader.ReadInt32(72336)))
                values(PayloadReader.ReadInt32(72340)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS_EF, PayloadReader.ReadInt32(72344), PayloadReader.ReadInt32(72348)))
                values(PayloadReader.ReadInt32(72352)) = TextResources.GetResource(42913)
                values(PayloadReader.ReadInt32(72356)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS, PayloadReader.ReadInt32(72360), PayloadReader.ReadInt32(72364)))
                values(PayloadReader.ReadInt32(72368)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS_EF, PayloadReader.ReadInt32(72372), PayloadReader.ReadInt32(72376)))
            ElseIf index = PayloadReader.ReadInt32(72380) Then
                values(PayloadReader.ReadInt32(72384)) = SelfHolder110.FormatText(AppState.Settings.capt(PayloadReader.ReadInt32(72388)), TextResources.GetResource(42932))
                values(PayloadReader.ReadInt32(72392)) = TextResources.GetResource(42943)
                values(PayloadReader.ReadInt32(72396)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS, PayloadReader.ReadInt32(72400), PayloadReader.ReadInt32(72404)))
                values(PayloadReader.ReadInt32(72408)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS_EF, PayloadReader.ReadInt32(72412), PayloadReader.ReadInt32(72416)))
                values(PayloadReader.ReadInt32(72420)) = TextResources.GetResource(42962)
                values(PayloadReader.ReadInt32(72424)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS, PayloadReader.ReadInt32(72428), PayloadReader.ReadInt32(72432)))
                values(PayloadReader.ReadInt32(72436)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS_EF, PayloadReader.ReadInt32(72440), PayloadReader.ReadInt32(72444)))
            ElseIf index = PayloadReader.ReadInt32(72448) Then
                values(PayloadReader.ReadInt32(72452)) = SelfHolder110.FormatText(AppState.Settings.capt(PayloadReader.ReadInt32(72456)), TextResources.GetResource(42981))
                values(PayloadReader.ReadInt32(72460)) = TextResources.GetResource(42992)
                values(PayloadReader.ReadInt32(72464)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS, PayloadReader.ReadInt32(72468), PayloadReader.ReadInt32(72472)))
                values(PayloadReader.ReadInt32(72476)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS_EF, PayloadReader.ReadInt32(72480), PayloadReader.ReadInt32(72484)))
                values(PayloadReader.ReadInt32(72488)) = TextResources.GetResource(43011)
                values(PayloadReader.ReadInt32(72492)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS, PayloadReader.ReadInt32(72496), PayloadReader.ReadInt32(72500)))
                values(PayloadReader.ReadInt32(72504)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS_EF, PayloadReader.ReadInt32(72508), PayloadReader.ReadInt32(72512)))
            ElseIf index = PayloadReader.ReadInt32(72516) Then
                values(PayloadReader.ReadInt32(72520)) = SelfHolder110.FormatText(AppState.Settings.capt(PayloadReader.ReadInt32(72524)), TextResources.GetResource(43030))
                values(PayloadReader.ReadInt32(72528)) = TextResources.GetResource(43045)
                values(PayloadReader.ReadInt32(72532)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS, PayloadReader.ReadInt32(72536), PayloadReader.ReadInt32(72540)))
                values(PayloadReader.ReadInt32(72544)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS_EF, PayloadReader.ReadInt32(72548), PayloadReader.ReadInt32(72552)))
                values(PayloadReader.ReadInt32(72556)) = TextResources.GetResource(43064)
                values(PayloadReader.ReadInt32(72560)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS, PayloadReader.ReadInt32(72564), PayloadReader.ReadInt32(72568)))
                values(PayloadReader.ReadInt32(72572)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS_EF, PayloadReader.ReadInt32(72576), PayloadReader.ReadInt32(72580)))
            ElseIf index = PayloadReader.ReadInt32(72584) Then
                values(PayloadReader.ReadInt32(72588)) = SelfHolder110.FormatText(AppState.Settings.capt(PayloadReader.ReadInt32(72592)), TextResources.GetResource(43083))
                values(PayloadReader.ReadInt32(72596)) = TextResources.GetResource(43094)
                values(PayloadReader.ReadInt32(72600)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS, PayloadReader.ReadInt32(72604), PayloadReader.ReadInt32(72608)))
                values(PayloadReader.ReadInt32(72612)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.sigmaS_EF, PayloadReader.ReadInt32(72616), PayloadReader.ReadInt32(72620)))
                values(PayloadReader.ReadInt32(72624)) = TextResources.GetResource(43113)
                values(PayloadReader.ReadInt32(72628)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS, PayloadReader.ReadInt32(72632), PayloadReader.ReadInt32(72636)))
                values(PayloadReader.ReadInt32(72640)) = DecimalToText.Apply(SelfHolder012.Apply(obj_Festigkeit.nyS_EF, PayloadReader.ReadInt32(72644), PayloadReader.ReadInt32(72648)))
            End If
            ' These four lines run after the branch, so the slots they read already hold the text
            ' written in this pass. Each one parses a slot with AppState.ParseNumber and stores
            ' the ObjectConverter result, using resource 3994 here and in the next line, and 43132
            ' in the two after. Slots are never cleared between passes, so a slot that no branch
            ' has written still holds older text, and on the first pass it is Nothing.
            values(PayloadReader.ReadInt32(72652)) = ObjectConverter.Apply(AppState.ParseNumber(values(PayloadReader.ReadInt32(72656))), TextResources.GetResource(3994))
            values(PayloadReader.ReadInt32(72660)) = ObjectConverter.Apply(AppState.ParseNumber(values(PayloadReader.ReadInt32(72664))), TextResources.GetResource(3994))
            values(PayloadReader.ReadInt32(72668)) = ObjectConverter.Apply(AppState.ParseNumber(values(PayloadReader.ReadInt32(72672))), TextResources.GetResource(43132))
            values(PayloadReader.ReadInt32(72676)) = ObjectConverter.Apply(AppState.ParseNumber(values(PayloadReader.ReadInt32(72680))), TextResources.GetResource(43132))
            ' The same array instance is passed on every pass. Slots written in this pass and
            ' slots left over from earlier passes both go into this row.
            RowAssigner.Invoke(Sentinel0812.Invoke(DataGridViewFactory.Invoke(My.Forms.ItemListForm)), values)
        Next
        ' This runs once, after all rows have been handed over. The last argument is True exactly
        ' when the read value is non-zero.
        Sable2.Invoke(Sentinel098.Invoke(SingletonHolder1092.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(DataGridViewFactory.Invoke(My.Forms.ItemListForm)), PayloadReader.ReadInt32(72692))), PayloadReader.ReadInt32(72696)), PayloadReader.ReadInt32(72700) <> 0)
    End Sub
End Module
End Namespace
