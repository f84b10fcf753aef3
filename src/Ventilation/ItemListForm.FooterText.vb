' Builds the footer and header texts for the active fan's printed document, sets the check states
' and grids when the form loads, and runs small event handlers that keep pairs of controls
' consistent. BuildReportText grows the footer in one running string from the fan's
' Vorgabe.Ausführung settings, then writes it and the header lines into
' AppState.ActiveFan.Kopfdaten before PrintOptionsForm is handed on. OnFormLoad3 fills the shared
' _checkStates array before passing it to ApplyControlStates, so that array must be sized and set
' first.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits Form

    Private Sub BuildReportText(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sFußText, s_Datum As String
        ' Every step below feeds the previous sFußText into the next call, so reordering the steps
        ' can change the finished footer text.
        With AppState.ActiveFan.Vorgabe.Ausführung
            sFußText = .LBA
            sFußText = HandleSlot012.Invoke(sFußText, TextResources.GetResource(6188), .SFVar)
            sFußText = HandleSlot012.Invoke(sFußText, TextResources.GetResource(6188), .EVar)
            sFußText = HandleSlot012.Invoke(sFußText, TextResources.GetResource(6188), .LVRE)
            ' These three flags are tested separately, so any combination of them adds its own
            ' resource text, one after another.
            If .LVRE1x Then sFußText = SelfHolder110.FormatText(sFußText, TextResources.GetResource(10532))
            If .LVRE2x Then sFußText = SelfHolder110.FormatText(sFußText, TextResources.GetResource(10543))
            If .LVRE3x Then sFußText = SelfHolder110.FormatText(sFußText, TextResources.GetResource(10554))
            sFußText = HandleSlot012.Invoke(sFußText, TextResources.GetResource(6188), .AKZ1)
            sFußText = HandleSlot012.Invoke(sFußText, TextResources.GetResource(6188), .AKZ2)
            sFußText = HandleSlot012.Invoke(sFußText, TextResources.GetResource(6188), .AKZ3)
            If .LVSR1 Then sFußText = SelfHolder110.FormatText(sFußText, TextResources.GetResource(10565))
            If .LVSR2 Then sFußText = SelfHolder110.FormatText(sFußText, TextResources.GetResource(10574))
            ' Masking both sides with &HFFFFFFFFL after CLng turns the two Int32 values into their
            ' unsigned 32-bit forms, so a negative result compares as a large number, not a small
            ' one.
            If (CLng(SingletonHolder0102.Invoke(.VL, "", PayloadReader.ReadInt32(43280) <> 0)) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(43284)) And &HFFFFFFFFL) Then
                ' The current sFußText goes into one slot of this array, so the earlier footer is
                ' kept inside the combined result rather than lost. Each index read below must
                ' fall inside the array's length, or an IndexOutOfRangeException is raised.
                Dim parts As String() = New String(PayloadReader.ReadInt32(43288) - 1) {}
                parts(PayloadReader.ReadInt32(43292)) = sFußText
                parts(PayloadReader.ReadInt32(43296)) = TextResources.GetResource(6188)
                parts(PayloadReader.ReadInt32(43300)) = .VL
                parts(PayloadReader.ReadInt32(43304)) = TextResources.GetResource(3101)
                parts(PayloadReader.ReadInt32(43308)) = FallbackHolder20.Invoke(Sentinel0454.Invoke(AppState.ActiveFan.Laufrad.Masse.s_schV, CDec(PayloadReader.ReadInt32(43312))))
                sFußText = Sentinel073.Invoke(parts)
            End If
            ' This step is not guarded by a flag, so the housing reference from Geh_Nr is added on
            ' every call.
            sFußText = HandleSlot012.Invoke(sFußText, TextResources.GetResource(11576), ReferenceReader.Invoke(.Geh_Nr))
            If .Ansaugkasten Then sFußText = HandleSlot012.Invoke(sFußText, TextResources.GetResource(11585), ReferenceReader.Invoke(.AK_Nr))
            If .ATEX = PayloadReader.ReadInt32(43316) Then sFußText = SelfHolder110.FormatText(sFußText, TextResources.GetResource(10583))
            If .FEPA = PayloadReader.ReadInt32(43320) Then sFußText = SelfHolder110.FormatText(sFußText, TextResources.GetResource(10594))
        End With
        ' This flag is read from AppState.PrintOptions, not from the fan, so it is checked after
        ' the With block over Ausführung has ended.
        If AppState.PrintOptions.DocKenn_nM Then sFußText = SelfHolder110.FormatText(sFußText, TextResources.GetResource(10605))
        ' The finished footer and the three Vorgabe values are copied into Kopfdaten here, so
        ' later readers of Kopfdaten do not have to go back to Vorgabe.
        With AppState.ActiveFan.Kopfdaten
            .FussZeile = sFußText
            .Bauform = AppState.ActiveFan.Vorgabe.BAUFORM
            .Typ = AppState.ActiveFan.Vorgabe.TYP
            .Baureihe = AppState.ActiveFan.Vorgabe.BAUREIHE

            ' ReDim without Preserve throws away the old header lines. The empty-string
            ' assignments then make sure the listed slots hold "" and not Nothing.
            ReDim .Kopftext(PayloadReader.ReadInt32(43324) - 1)
            .Kopftext(PayloadReader.ReadInt32(43328)) = ""
            .Kopftext(PayloadReader.ReadInt32(43332)) = ""
            .Kopftext(PayloadReader.ReadInt32(43336)) = ""
            .Kopftext(PayloadReader.ReadInt32(43340)) = ""
            .Kopftext(PayloadReader.ReadInt32(43344)) = ""
            .Kopftext(PayloadReader.ReadInt32(43348)) = ""
            .Kopftext(PayloadReader.ReadInt32(43352)) = ""
            .Kopftext(PayloadReader.ReadInt32(43356)) = ""
            .Kopftext(PayloadReader.ReadInt32(43360)) = ""
            .Kopftext(PayloadReader.ReadInt32(43364)) = ""

            ReDim .BPtext(PayloadReader.ReadInt32(43368) - 1)
            .BPtext(PayloadReader.ReadInt32(43372)) = ""
            .BPtext(PayloadReader.ReadInt32(43376)) = ""
            .BPtext(PayloadReader.ReadInt32(43380)) = ""
            .BPtext(PayloadReader.ReadInt32(43384)) = ""
            .BPtext(PayloadReader.ReadInt32(43388)) = ""
            .BPtext(PayloadReader.ReadInt32(43392)) = ""
            ' If resource 6208 is found in the user text past the threshold position, s_Datum gets
            ' a part of the text worked out from its length minus that position. If it is not
            ' found, the whole user text is used. UserText.Apply(My.User) is called again for each
            ' use instead of being stored.
            If TextPositionFinder.Invoke(UserText.Apply(My.User), TextResources.GetResource(6208), CType(PayloadReader.ReadInt32(43396), CompareMethod)) > PayloadReader.ReadInt32(43400) Then
                s_Datum = Sentinel053.Invoke(UserText.Apply(My.User), SingletonHolder1232.Invoke(UserText.Apply(My.User)) - TextPositionFinder.Invoke(UserText.Apply(My.User), TextResources.GetResource(6208), CType(PayloadReader.ReadInt32(43404), CompareMethod)))
            Else
                s_Datum = UserText.Apply(My.User)
            End If
            .Kopftext(PayloadReader.ReadInt32(43408)) = HandleSlot012.Invoke(ObjectConverter.Invoke(CObj(Sentinel091.Invoke()), TextResources.GetResource(6607)), TextResources.GetResource(6610), s_Datum)
            ' The header line joins Bauform with the part of TYP that Sentinel053 returns for a
            ' length equal to TYP's length minus the value read.
            .Kopftext(PayloadReader.ReadInt32(43412)) = SelfHolder110.FormatText(.Bauform, Sentinel053.Invoke(AppState.ActiveFan.Vorgabe.TYP, SingletonHolder1232.Invoke(AppState.ActiveFan.Vorgabe.TYP) - PayloadReader.ReadInt32(43416)))
        End With
        ' This call comes after every Kopfdaten field is set, so whatever the form reads from
        ' Kopfdaten is already filled in.
        InstanceHolder078.Apply(My.Forms.PrintOptionsForm)
    End Sub

    Private Sub OnFormLoad3(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Each load reallocates _checkStates, so check states from an earlier load are not kept.
        ReDim _checkStates(PayloadReader.ReadInt32(43420) - 1)

        ' HandleSlot118 is called here and again at the end with a different value, which brackets
        ' all of the loading work.
        HandleSlot118.Apply(FormRef.Apply(Me), Sentinel0923.Invoke())

        Dim i As Integer = PayloadReader.ReadInt32(43424)
        ' Because this is Do…Loop While, the body runs at least once, even if the starting index
        ' is already past the end value.
        Do
            _checkStates(i) = PayloadReader.ReadInt32(43428) <> 0
            i = i + PayloadReader.ReadInt32(43432)
        Loop While i <= PayloadReader.ReadInt32(43436)
        _checkStates(PayloadReader.ReadInt32(43440)) = PayloadReader.ReadInt32(43444) <> 0
        _checkStates(PayloadReader.ReadInt32(43448)) = PayloadReader.ReadInt32(43452) <> 0
        _checkStates(PayloadReader.ReadInt32(43456)) = PayloadReader.ReadInt32(43460) <> 0
        _checkStates(PayloadReader.ReadInt32(43464)) = PayloadReader.ReadInt32(43468) <> 0
        _checkStates(PayloadReader.ReadInt32(43472)) = PayloadReader.ReadInt32(43476) <> 0
        ' Material defaults are applied to AppState.CompareFan between the fixed assignments and
        ' before ApplyControlStates reads the array.
        ConsoleMaterials.ApplyMaterialDefaults(AppState.CompareFan)
        _checkStates(PayloadReader.ReadInt32(43480)) = PayloadReader.ReadInt32(43484) <> 0
        ApplyControlStates(_checkStates)
        ' The grid is configured and then refreshed only while AppState.IsValid is True. Otherwise
        ' the grid is left as it was.
        If AppState.IsValid Then
            ConsoleMaterials.ConfigureGrid()
            ConsoleMaterials.RefreshGrid()
        End If
        InstanceHolder041.Invoke(Talon.Invoke(Me), PayloadReader.ReadInt32(43488))
        HandleSlot118.Apply(FormRef.Apply(Me), HandleSlot146.Invoke())
    End Sub

    Private Sub UpdatePrimaryStatus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' SentinelHolder030's Boolean becomes 0 or 1. If that is above the masked threshold, the
        ' inner If gives 1, which is negated to -1 and added to the offset. That sum is subtracted
        ' from the base, masked to unsigned 32 bits, and compared, and the Boolean result is
        ' written back to the same control.
        SingletonHolder1262.Apply(Sentinel113.Apply(Me), (CLng(PayloadReader.ReadInt32(43492) - (-If(CLng(If(SentinelHolder030.Apply(Sentinel113.Apply(Me)), 1, 0)) > (CLng(PayloadReader.ReadInt32(43496)) And &HFFFFFFFFL), 1, 0) + PayloadReader.ReadInt32(43500))) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(43504)) And &HFFFFFFFFL))
    End Sub

    Private Sub UpdateSecondaryStatus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This uses the same arithmetic as UpdatePrimaryStatus, but reads and writes the control
        ' from HandleSlot119 and its own set of values.
        SingletonHolder1262.Apply(HandleSlot119.Apply(Me), (CLng(PayloadReader.ReadInt32(43508) - (-If(CLng(If(SentinelHolder030.Apply(HandleSlot119.Apply(Me)), 1, 0)) > (CLng(PayloadReader.ReadInt32(43512)) And &HFFFFFFFFL), 1, 0) + PayloadReader.ReadInt32(43516))) And &HFFFFFFFFL) > (CLng(PayloadReader.ReadInt32(43520)) And &HFFFFFFFFL))
    End Sub

    Private Sub SyncFieldAFromB(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This copies the value from the control behind Sentinel1102 into the one behind Orchid2.
        ' SyncFieldBFromA does the same copy in the other direction.
        InstanceHolder1142.Apply(Orchid2.Apply(Me), Sentinel023.Apply(Sentinel1102.Apply(Me)))
    End Sub

    Private Sub SyncFieldBFromA(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InstanceHolder1142.Apply(Sentinel1102.Apply(Me), Sentinel023.Apply(Orchid2.Apply(Me)))
    End Sub

    Private Sub OnPlaceholderClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OnCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InstanceHolder078.Apply(My.Forms.FrmEingabe)
    End Sub

    Private Sub OnFirstCheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Nothing happens when this check reads False. Only the True state pushes fixed values to
        ' the two controls.
        If BoolValueReader.Apply(Sentinel052.Apply(Me)) Then
            SentinelHolder111.Apply(OnyxAnchor.Apply(Me), PayloadReader.ReadInt32(43524) <> 0)
            SentinelHolder111.Apply(TxtLrd2sAccessor.Apply(Me), PayloadReader.ReadInt32(43528) <> 0)
        End If
    End Sub

    Private Sub OnSecondCheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' OnFirstCheckChanged writes to these same two controls, so whichever handler runs last
        ' decides their state.
        If BoolValueReader.Apply(Gulf.Apply(Me)) Then
            SentinelHolder111.Apply(OnyxAnchor.Apply(Me), PayloadReader.ReadInt32(43532) <> 0)
            SentinelHolder111.Apply(TxtLrd2sAccessor.Apply(Me), PayloadReader.ReadInt32(43536) <> 0)
        End If
    End Sub
End Class
End Namespace
