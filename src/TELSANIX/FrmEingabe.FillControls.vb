' Fills the entry form's controls from the stored record _bpDefaults(nr). It decides which
' controls get which payload-read flags from the record's Medium, lf_selected, ptot, Freiansaug
' and SS values. It selects list entries whose text matches the stored unit abbreviations and
' writes formatted numbers into text controls. Several steps read back a check-box state set
' earlier in the same method (Staub, Diffusor and the selection boxes) to drive dependent
' controls, so those writes must stay ahead of their readers. _flagState1 is assigned at the start
' and again at the end, around all updates, and Einheitenausschreiben(nr) runs last with the same
' record index.
Imports Ventilation

Namespace TELSANIX
    Partial Public Class FrmEingabe
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' nr must be a valid index into _bpDefaults, because every dot-prefixed member in the body
        ''' refers to that record. The MStaub value and the Diffusor data are the exception: they
        ''' come from the record at a payload-given index instead.
        ''' </summary>
        Private Sub PopulateEntryControls(ByVal nr As Integer)
            With _bpDefaults(nr)
                ' _flagState1 is assigned here and again after all control writes, so anything
                ' that reads it while the controls below change sees this first value.
                _flagState1 = PayloadReader.ReadInt32(48224) <> 0
                ' Medium picks one of three branches: the first two compare it with payload values
                ' and the else branch takes any other value. The else branch repeats the second
                ' branch's calls on the same controls in the same order, each with its own
                ' payload-read flag.
                If .Medium = PayloadReader.ReadInt32(48228) Then
                    ' The first branch passes a flag to seven controls; IrisMarker is among them
                    ' and later also gets a check state from Rho_sel.
                    ControlChecker.Invoke(InstanceHolder014.Invoke(Me), PayloadReader.ReadInt32(48232) <> 0)
                    ControlChecker.Invoke(SentinelHolder148.Invoke(Me), PayloadReader.ReadInt32(48236) <> 0)
                    ControlChecker.Invoke(InstanceHolder372.Invoke(Me), PayloadReader.ReadInt32(48240) <> 0)
                    ControlChecker.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(48244) <> 0)
                    ControlChecker.Invoke(JasperSignal.Invoke(Me), PayloadReader.ReadInt32(48248) <> 0)
                    ControlChecker.Invoke(InstanceHolder0552.Invoke(Me), PayloadReader.ReadInt32(48252) <> 0)
                    ControlChecker.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(48256) <> 0)
                    ' lf_selected picks which of JasperSignal, InstanceHolder0552 or
                    ' SingletonHolder022, each just given a flag above, is also passed to
                    ' Sentinel0953. The three calls that follow in each arm hit the same controls
                    ' with separate payload flags.
                    If .lf_selected = PayloadReader.ReadInt32(48260) Then
                        Sentinel0953.Invoke(JasperSignal.Invoke(Me), PayloadReader.ReadInt32(48264) <> 0)
                        ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(48268) <> 0)
                        ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(48272) <> 0)
                        ControlChecker.Invoke(FieldHolder01.Invoke(Me), PayloadReader.ReadInt32(48276) <> 0)
                    ElseIf .lf_selected = PayloadReader.ReadInt32(48280) Then
                        Sentinel0953.Invoke(InstanceHolder0552.Invoke(Me), PayloadReader.ReadInt32(48284) <> 0)
                        ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(48288) <> 0)
                        ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(48292) <> 0)
                        ControlChecker.Invoke(FieldHolder01.Invoke(Me), PayloadReader.ReadInt32(48296) <> 0)
                    Else
                        ' The else arm takes any lf_selected not equal to either payload value, so
                        ' SingletonHolder022 is the fallback target.
                        Sentinel0953.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(48300) <> 0)
                        ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(48304) <> 0)
                        ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(48308) <> 0)
                        ControlChecker.Invoke(FieldHolder01.Invoke(Me), PayloadReader.ReadInt32(48312) <> 0)
                    End If
                ElseIf .Medium = PayloadReader.ReadInt32(48316) Then
                    ControlChecker.Invoke(InstanceHolder014.Invoke(Me), PayloadReader.ReadInt32(48320) <> 0)
                    ControlChecker.Invoke(SentinelHolder148.Invoke(Me), PayloadReader.ReadInt32(48324) <> 0)
                    ControlChecker.Invoke(InstanceHolder372.Invoke(Me), PayloadReader.ReadInt32(48328) <> 0)
                    ' Sentinel0953 gets these three controls first, and ControlChecker gets the
                    ' same three a few lines down, so each control receives both calls in this
                    ' branch.
                    Sentinel0953.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(48332) <> 0)
                    Sentinel0953.Invoke(JasperSignal.Invoke(Me), PayloadReader.ReadInt32(48336) <> 0)
                    Sentinel0953.Invoke(InstanceHolder0552.Invoke(Me), PayloadReader.ReadInt32(48340) <> 0)
                    ControlChecker.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(48344) <> 0)
                    ControlChecker.Invoke(JasperSignal.Invoke(Me), PayloadReader.ReadInt32(48348) <> 0)
                    ControlChecker.Invoke(InstanceHolder0552.Invoke(Me), PayloadReader.ReadInt32(48352) <> 0)
                    ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(48356) <> 0)
                    ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(48360) <> 0)
                    ControlChecker.Invoke(FieldHolder01.Invoke(Me), PayloadReader.ReadInt32(48364) <> 0)
                    ControlChecker.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(48368) <> 0)
                Else
                    ' The calls match the previous branch one for one; only the payload offsets
                    ' the flags are read from differ.
                    ControlChecker.Invoke(InstanceHolder014.Invoke(Me), PayloadReader.ReadInt32(48372) <> 0)
                    ControlChecker.Invoke(SentinelHolder148.Invoke(Me), PayloadReader.ReadInt32(48376) <> 0)
                    ControlChecker.Invoke(InstanceHolder372.Invoke(Me), PayloadReader.ReadInt32(48380) <> 0)
                    Sentinel0953.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(48384) <> 0)
                    Sentinel0953.Invoke(JasperSignal.Invoke(Me), PayloadReader.ReadInt32(48388) <> 0)
                    Sentinel0953.Invoke(InstanceHolder0552.Invoke(Me), PayloadReader.ReadInt32(48392) <> 0)
                    ControlChecker.Invoke(SingletonHolder022.Invoke(Me), PayloadReader.ReadInt32(48396) <> 0)
                    ControlChecker.Invoke(JasperSignal.Invoke(Me), PayloadReader.ReadInt32(48400) <> 0)
                    ControlChecker.Invoke(InstanceHolder0552.Invoke(Me), PayloadReader.ReadInt32(48404) <> 0)
                    ControlChecker.Invoke(SingletonHolder012.Invoke(Me), PayloadReader.ReadInt32(48408) <> 0)
                    ControlChecker.Invoke(Sentinel1482.Invoke(Me), PayloadReader.ReadInt32(48412) <> 0)
                    ControlChecker.Invoke(FieldHolder01.Invoke(Me), PayloadReader.ReadInt32(48416) <> 0)
                    ControlChecker.Invoke(IrisMarker.Invoke(Me), PayloadReader.ReadInt32(48420) <> 0)
                End If
                ' Runs after the Medium branch whichever arm was taken. It passes the raw Medium
                ' value to InstanceHolder1142, the same setter the unit loops below call with a
                ' matched item index.
                InstanceHolder1142.Invoke(SingletonHolder1122.Invoke(Me), .Medium)

                ' Each of the eight loops walks one list control's items and compares each item
                ' with the Kürzel of one EinheitSel entry via StringHelper.Apply. No loop exits
                ' early, so if several items match, each is passed to InstanceHolder1142 in turn
                ' and the last match is applied last.
                Dim b As Integer
                ' Start, step and the offset subtracted from the item count are read from the
                ' payload. VB evaluates the To bound once at loop entry, so the item count is
                ' taken before any selection is made.
                For b = PayloadReader.ReadInt32(48428) To InstanceHolder262.Invoke(Sentinel0372.Invoke(SentinelHolder004.Invoke(Me))) - PayloadReader.ReadInt32(48424) Step PayloadReader.ReadInt32(48440)
                    If StringHelper.Apply(_bpDefaults(nr).EinheitSel(PayloadReader.ReadInt32(48432)).Kürzel, Sentinel1294.Invoke(Sentinel0372.Invoke(SentinelHolder004.Invoke(Me)), b), PayloadReader.ReadInt32(48436) <> 0) Then InstanceHolder1142.Invoke(SentinelHolder004.Invoke(Me), b)
                Next
                For b = PayloadReader.ReadInt32(48448) To InstanceHolder262.Invoke(Sentinel0372.Invoke(FieldHolder02.Invoke(Me))) - PayloadReader.ReadInt32(48444) Step PayloadReader.ReadInt32(48460)
                    If StringHelper.Apply(_bpDefaults(nr).EinheitSel(PayloadReader.ReadInt32(48452)).Kürzel, Sentinel1294.Invoke(Sentinel0372.Invoke(FieldHolder02.Invoke(Me)), b), PayloadReader.ReadInt32(48456) <> 0) Then InstanceHolder1142.Invoke(FieldHolder02.Invoke(Me), b)
                Next
                For b = PayloadReader.ReadInt32(48468) To InstanceHolder262.Invoke(Sentinel0372.Invoke(FieldHolder03.Invoke(Me))) - PayloadReader.ReadInt32(48464) Step PayloadReader.ReadInt32(48480)
                    If StringHelper.Apply(_bpDefaults(nr).EinheitSel(PayloadReader.ReadInt32(48472)).Kürzel, Sentinel1294.Invoke(Sentinel0372.Invoke(FieldHolder03.Invoke(Me)), b), PayloadReader.ReadInt32(48476) <> 0) Then InstanceHolder1142.Invoke(FieldHolder03.Invoke(Me), b)
                Next
                For b = PayloadReader.ReadInt32(48488) To InstanceHolder262.Invoke(Sentinel0372.Invoke(FieldHolder04.Invoke(Me))) - PayloadReader.ReadInt32(48484) Step PayloadReader.ReadInt32(48500)
                    If StringHelper.Apply(_bpDefaults(nr).EinheitSel(PayloadReader.ReadInt32(48492)).Kürzel, Sentinel1294.Invoke(Sentinel0372.Invoke(FieldHolder04.Invoke(Me)), b), PayloadReader.ReadInt32(48496) <> 0) Then InstanceHolder1142.Invoke(FieldHolder04.Invoke(Me), b)
                Next
                For b = PayloadReader.ReadInt32(48508) To InstanceHolder262.Invoke(Sentinel0372.Invoke(FieldHolder05.Invoke(Me))) - PayloadReader.ReadInt32(48504) Step PayloadReader.ReadInt32(48520)
                    If StringHelper.Apply(_bpDefaults(nr).EinheitSel(PayloadReader.ReadInt32(48512)).Kürzel, Sentinel1294.Invoke(Sentinel0372.Invoke(FieldHolder05.Invoke(Me)), b), PayloadReader.ReadInt32(48516) <> 0) Then InstanceHolder1142.Invoke(FieldHolder05.Invoke(Me), b)
                Next
                For b = PayloadReader.ReadInt32(48528) To InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel0522.Invoke(Me))) - PayloadReader.ReadInt32(48524) Step PayloadReader.ReadInt32(48540)
                    If StringHelper.Apply(_bpDefaults(nr).EinheitSel(PayloadReader.ReadInt32(48532)).Kürzel, Sentinel1294.Invoke(Sentinel0372.Invoke(Sentinel0522.Invoke(Me)), b), PayloadReader.ReadInt32(48536) <> 0) Then InstanceHolder1142.Invoke(Sentinel0522.Invoke(Me), b)
                Next
                For b = PayloadReader.ReadInt32(48548) To InstanceHolder262.Invoke(Sentinel0372.Invoke(Sentinel0702.Invoke(Me))) - PayloadReader.ReadInt32(48544) Step PayloadReader.ReadInt32(48560)
                    If StringHelper.Apply(_bpDefaults(nr).EinheitSel(PayloadReader.ReadInt32(48552)).Kürzel, Sentinel1294.Invoke(Sentinel0372.Invoke(Sentinel0702.Invoke(Me)), b), PayloadReader.ReadInt32(48556) <> 0) Then InstanceHolder1142.Invoke(Sentinel0702.Invoke(Me), b)
                Next
                For b = PayloadReader.ReadInt32(48568) To InstanceHolder262.Invoke(Sentinel0372.Invoke(Juniper2.Invoke(Me))) - PayloadReader.ReadInt32(48564) Step PayloadReader.ReadInt32(48580)
                    If StringHelper.Apply(_bpDefaults(nr).EinheitSel(PayloadReader.ReadInt32(48572)).Kürzel, Sentinel1294.Invoke(Sentinel0372.Invoke(Juniper2.Invoke(Me)), b), PayloadReader.ReadInt32(48576) <> 0) Then InstanceHolder1142.Invoke(Juniper2.Invoke(Me), b)
                Next

                ' Placed after the loops so the text read from FieldHolder02 and FieldHolder04
                ' reflects the entries just matched there.
                TextSetter.Invoke(Sentinel0733.Invoke(Me), ControlTextReader.Invoke(FieldHolder02.Invoke(Me)))
                TextSetter.Invoke(SingletonHolder063.Invoke(Me), ControlTextReader.Invoke(FieldHolder04.Invoke(Me)))

                ' ptot picks which of two controls goes to Sentinel0953; the other one is not
                ' passed to it here.
                If .ptot Then
                    Sentinel0953.Invoke(Sentinel0724.Invoke(Me), PayloadReader.ReadInt32(48584) <> 0)
                Else
                    Sentinel0953.Invoke(AmberVault.Invoke(Me), PayloadReader.ReadInt32(48588) <> 0)
                End If

                ' Freiansaug works the same way: one of two controls goes to Sentinel0953 and the
                ' other is left out.
                If .Freiansaug Then
                    Sentinel0953.Invoke(GaleRelay.Invoke(Me), PayloadReader.ReadInt32(48592) <> 0)
                Else
                    Sentinel0953.Invoke(FieldHolder07.Invoke(Me), PayloadReader.ReadInt32(48596) <> 0)
                End If

                ' SS is compared as a Single by exact equality with two payload values. Only the
                ' else arm writes the formatted SS into InstanceHolder1262, so for the two matched
                ' values that text control is not written here.
                If .SS = PayloadReader.ReadSingle(48600) Then
                    Sentinel0953.Invoke(SingletonHolder0592.Invoke(Me), PayloadReader.ReadInt32(48604) <> 0)
                    Hub.Invoke(InstanceHolder1262.Invoke(Me), PayloadReader.ReadInt32(48608) <> 0)
                    Hub.Invoke(FieldHolder06.Invoke(Me), PayloadReader.ReadInt32(48612) <> 0)
                ElseIf .SS = PayloadReader.ReadSingle(48616) Then
                    Sentinel0953.Invoke(FlintAnchor.Invoke(Me), PayloadReader.ReadInt32(48620) <> 0)
                    Hub.Invoke(InstanceHolder1262.Invoke(Me), PayloadReader.ReadInt32(48624) <> 0)
                    Hub.Invoke(FieldHolder06.Invoke(Me), PayloadReader.ReadInt32(48628) <> 0)
                Else
                    Sentinel0953.Invoke(Sentinel0772.Invoke(Me), PayloadReader.ReadInt32(48632) <> 0)
                    Hub.Invoke(InstanceHolder1262.Invoke(Me), PayloadReader.ReadInt32(48636) <> 0)
                    Hub.Invoke(FieldHolder06.Invoke(Me), PayloadReader.ReadInt32(48640) <> 0)
                    ' The Hub flags for InstanceHolder1262 and FieldHolder06 are set first in
                    ' every arm, and only this arm adds the text.
                    HandleSlot139.Invoke(InstanceHolder1262.Invoke(Me), FloatFormatter.Apply(.SS))
                End If

                'Staub
                If .Staub > PayloadReader.ReadSingle(48644) Then
                    ' When Staub exceeds the payload threshold, the record's Staub, PStaub and
                    ' TStaub fill the three fields. Otherwise the two text fields are cleared to
                    ' empty strings and FieldHolder08 gets a payload flag instead of PStaub.
                    SingletonHolder1262.Invoke(Sentinel0373.Invoke(Me), PayloadReader.ReadInt32(48648) <> 0)
                    HandleSlot139.Invoke(SelfHolder050.Invoke(Me), FloatFormatter.Apply(.Staub))
                    SingletonHolder1262.Invoke(FieldHolder08.Invoke(Me), .PStaub)
                    InstanceHolder50.Invoke(SentinelHolder107.Invoke(Me), .TStaub)
                Else
                    SingletonHolder1262.Invoke(Sentinel0373.Invoke(Me), PayloadReader.ReadInt32(48652) <> 0)
                    HandleSlot139.Invoke(SelfHolder050.Invoke(Me), "")
                    SingletonHolder1262.Invoke(FieldHolder08.Invoke(Me), PayloadReader.ReadInt32(48656) <> 0)
                    InstanceHolder50.Invoke(SentinelHolder107.Invoke(Me), "")
                End If
                ' MStaub is read from the record at a payload-given index, not from nr, so the
                ' same value goes into FieldHolder09 for every nr.
                InstanceHolder1142.Invoke(FieldHolder09.Invoke(Me), _bpDefaults(PayloadReader.ReadInt32(48660)).MStaub)
                ' These four calls read back the Sentinel0373 state set in the Staub branch, so
                ' they must stay after it; each dependent field follows that check box.
                ControlChecker.Invoke(SelfHolder050.Invoke(Me), SentinelHolder030.Invoke(Sentinel0373.Invoke(Me)))
                ControlChecker.Invoke(FieldHolder09.Invoke(Me), SentinelHolder030.Invoke(Sentinel0373.Invoke(Me)))
                ControlChecker.Invoke(SentinelHolder107.Invoke(Me), SentinelHolder030.Invoke(Sentinel0373.Invoke(Me)))
                ControlChecker.Invoke(FieldHolder08.Invoke(Me), SentinelHolder030.Invoke(Sentinel0373.Invoke(Me)))

                ' Comes after the dependent-state calls so that, for nr above the payload
                ' threshold, this flag replaces the one FieldHolder09 just got from Sentinel0373.
                If nr > PayloadReader.ReadInt32(48664) Then ControlChecker.Invoke(FieldHolder09.Invoke(Me), PayloadReader.ReadInt32(48668) <> 0)

                ' The Freq choice and the Diffusor caption are handled only when nr equals this
                ' payload value; for any other nr those controls are not written.
                If nr = PayloadReader.ReadInt32(48672) Then
                    If .Freq = PayloadReader.ReadInt32(48676) Then
                        ' Freq equal to the payload value sends InstanceHolder1183 to
                        ' Sentinel0953; any other Freq sends SelfHolder041 instead.
                        Sentinel0953.Invoke(InstanceHolder1183.Invoke(Me), PayloadReader.ReadInt32(48680) <> 0)
                    Else
                        Sentinel0953.Invoke(SelfHolder041.Invoke(Me), PayloadReader.ReadInt32(48684) <> 0)
                    End If

                    'Diffusor
                    SingletonHolder1262.Invoke(ChkBox6Accessor.Invoke(Me), .Diff_Selected)
                    ' Reads back the state just set from Diff_Selected, so the caption follows the
                    ' check box rather than the record field directly.
                    If SentinelHolder030.Invoke(ChkBox6Accessor.Invoke(Me)) Then
                        With _bpDefaults(PayloadReader.ReadInt32(48688)).Diffusor
                            ' When Nr is above the threshold, the caption joins two caption-table
                            ' entries, two copies of one resource string and the formatted Nr.
                            ' Otherwise it lists B1i, B2i and L, each scaled by a payload factor,
                            ' between resource strings.
                            If .Nr > PayloadReader.ReadInt32(48692) Then
                                Dim target As CheckBox = ChkBox6Accessor.Invoke(Me)
                                ' The array size and every slot index come from the payload.
                                ' Sentinel073.Apply receives the filled array, and its result
                                ' becomes the check box content through Velvet.SetContent.
                                Dim parts As String() = New String(PayloadReader.ReadInt32(48696) - 1) {}
                                parts(PayloadReader.ReadInt32(48700)) = AppState.CaptionTable.capt(PayloadReader.ReadInt32(48704))
                                parts(PayloadReader.ReadInt32(48708)) = TextResources.GetResource(6188)
                                parts(PayloadReader.ReadInt32(48712)) = AppState.CaptionTable.capt(PayloadReader.ReadInt32(48716))
                                parts(PayloadReader.ReadInt32(48720)) = TextResources.GetResource(6188)
                                parts(PayloadReader.ReadInt32(48724)) = TextFormatter.Apply(SingletonHolder133.Apply(.Nr))
                                Velvet.SetContent(target, Sentinel073.Apply(parts))
                            Else
                                Dim target As CheckBox = ChkBox6Accessor.Invoke(Me)
                                Dim parts As String() = New String(PayloadReader.ReadInt32(48728) - 1) {}
                                parts(PayloadReader.ReadInt32(48732)) = AppState.CaptionTable.capt(PayloadReader.ReadInt32(48736))
                                parts(PayloadReader.ReadInt32(48740)) = TextResources.GetResource(24407)
                                ' Each dimension is multiplied by its own payload factor before
                                ' formatting, so the displayed numbers are scaled copies of B1i,
                                ' B2i and L, not the stored values.
                                parts(PayloadReader.ReadInt32(48744)) = TextFormatter.Apply(FloatFormatter.Apply(.B1i * PayloadReader.ReadSingle(48748)))
                                parts(PayloadReader.ReadInt32(48752)) = TextResources.GetResource(24418)
                                parts(PayloadReader.ReadInt32(48756)) = TextFormatter.Apply(FloatFormatter.Apply(.B2i * PayloadReader.ReadSingle(48760)))
                                parts(PayloadReader.ReadInt32(48764)) = TextResources.GetResource(24433)
                                parts(PayloadReader.ReadInt32(48768)) = TextFormatter.Apply(FloatFormatter.Apply(.L * PayloadReader.ReadSingle(48772)))
                                parts(PayloadReader.ReadInt32(48776)) = TextResources.GetResource(1650)
                                Velvet.SetContent(target, Sentinel073.Apply(parts))
                            End If
                        End With
                    Else
                        ' With no diffuser selected, the check box shows a single caption-table
                        ' entry.
                        Velvet.SetContent(ChkBox6Accessor.Invoke(Me), AppState.CaptionTable.capt(PayloadReader.ReadInt32(48780)))
                    End If
                End If

                ' The comparison result becomes a CheckState: CShort(True) is -1, negated to 1
                ' (Checked), and False gives 0 (Unchecked). When the record flag is False the left
                ' side is 0, which is never greater than an unsigned value, so the box is
                ' Unchecked. When it is True the box is Checked only if the payload value is 0,
                ' because 1 > u holds only for u = 0. The Long mask keeps a negative Int32 from
                ' overflowing CUInt.
                Rosemary.Invoke(IrisMarker.Invoke(Me), CType(-CShort(If(.Rho_sel, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(48784) And &HFFFFFFFFL)), CheckState))
                Rosemary.Invoke(SingletonHolder079.Invoke(Me), CType(-CShort(If(.T_sel, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(48788) And &HFFFFFFFFL)), CheckState))
                Rosemary.Invoke(SingletonHolder0192.Invoke(Me), CType(-CShort(If(.P_sel, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(48792) And &HFFFFFFFFL)), CheckState))
                Rosemary.Invoke(FieldHolder10.Invoke(Me), CType(-CShort(If(.H_sel, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(48796) And &HFFFFFFFFL)), CheckState))
                Rosemary.Invoke(SelfHolder126.Invoke(Me), CType(-CShort(If(.Kreisprozess, 1UI, 0UI) > CUInt(PayloadReader.ReadInt32(48800) And &HFFFFFFFFL)), CheckState))
                ' Each call reads back one check box set just above (IrisMarker,
                ' SingletonHolder079, SingletonHolder0192, FieldHolder10) and passes its state to
                ' the matching value field, so these must follow the Rosemary calls.
                ControlChecker.Invoke(SingletonHolder048.Invoke(Me), SentinelHolder030.Invoke(IrisMarker.Invoke(Me)))
                ControlChecker.Invoke(Pike.Invoke(Me), SentinelHolder030.Invoke(SingletonHolder079.Invoke(Me)))
                ControlChecker.Invoke(Verbena.Invoke(Me), SentinelHolder030.Invoke(SingletonHolder0192.Invoke(Me)))
                ControlChecker.Invoke(SingletonHolder0172.Invoke(Me), SentinelHolder030.Invoke(FieldHolder10.Invoke(Me)))

                ' The physical values are written only after every enabling and selection step, so
                ' each text control already has its final flags when its content changes.
                HandleSlot139.Invoke(InstanceHolder014.Invoke(Me), FloatFormatter.Apply(.R))
                HandleSlot139.Invoke(SentinelHolder148.Invoke(Me), FloatFormatter.Apply(.Kappa))
                ' Sentinel004 gets the BPval and the Dezimal of EinheitSel entries chosen by two
                ' payload indices, and NumberFormatter formats the result; BPval2 on the second
                ' field below is handled the same way.
                HandleSlot139.Invoke(SingletonHolder012.Invoke(Me), NumberFormatter.Apply(Sentinel004.Apply(.EinheitSel(PayloadReader.ReadInt32(48804)).BPval, .EinheitSel(PayloadReader.ReadInt32(48808)).Dezimal)))
                ' lf_rel is multiplied by a payload Single and a payload Double is added, so the
                ' sum is a Double. It then passes through Gorse2 and AppState.Normalize before
                ' formatting.
                HandleSlot139.Invoke(Sentinel1482.Invoke(Me), FloatFormatter.Apply(AppState.Normalize(Gorse2.Apply(.lf_rel * PayloadReader.ReadSingle(48812) + PayloadReader.ReadDouble(48816)))))
                HandleSlot139.Invoke(FieldHolder01.Invoke(Me), NumberFormatter.Apply(Sentinel004.Apply(.EinheitSel(PayloadReader.ReadInt32(48824)).BPval2, .EinheitSel(PayloadReader.ReadInt32(48828)).Dezimal)))
                ' These six fields show BPval of six EinheitSel entries formatted by
                ' FloatFormatter, without the Dezimal step used for SingletonHolder012 and
                ' FieldHolder01.
                HandleSlot139.Invoke(FieldHolder11.Invoke(Me), FloatFormatter.Apply(.EinheitSel(PayloadReader.ReadInt32(48832)).BPval))
                HandleSlot139.Invoke(InstanceHolder1272.Invoke(Me), FloatFormatter.Apply(.EinheitSel(PayloadReader.ReadInt32(48836)).BPval))
                HandleSlot139.Invoke(SingletonHolder048.Invoke(Me), FloatFormatter.Apply(.EinheitSel(PayloadReader.ReadInt32(48840)).BPval))
                HandleSlot139.Invoke(Pike.Invoke(Me), FloatFormatter.Apply(.EinheitSel(PayloadReader.ReadInt32(48844)).BPval))
                HandleSlot139.Invoke(Verbena.Invoke(Me), FloatFormatter.Apply(.EinheitSel(PayloadReader.ReadInt32(48848)).BPval))
                HandleSlot139.Invoke(SingletonHolder0172.Invoke(Me), FloatFormatter.Apply(.EinheitSel(PayloadReader.ReadInt32(48852)).BPval))
                HandleSlot139.Invoke(HandleSlot005.Invoke(Me), FloatFormatter.Apply(.dp_Zuschlag))
                HandleSlot139.Invoke(JasperToken.Invoke(Me), FloatFormatter.Apply(.dpv1_Zeta))
                HandleSlot139.Invoke(Sentinel0963.Invoke(Me), FloatFormatter.Apply(.EinheitSel(PayloadReader.ReadInt32(48856)).BPval2))
                ' Passes the state of SelfHolder126, set from Kreisprozess by Rosemary above,
                ' together with the form to InstanceHolder0122.Apply, so it must follow that call.
                InstanceHolder0122.Apply(Me, SentinelHolder030.Invoke(SelfHolder126.Invoke(Me)))
                ' The second assignment of _flagState1 comes after every control write, and
                ' Einheitenausschreiben(nr) runs after it with the same record index.
                _flagState1 = PayloadReader.ReadInt32(48860) <> 0

                'Die Einheiten werden ausgeschrieben
                Einheitenausschreiben(nr)
            End With
        End Sub
    End Class
End Namespace
