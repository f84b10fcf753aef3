' Fills an input form's item lists and control captions from the shared settings in
' AppState.Settings, in one pass with no return value. Each list is handed to InstanceHolder0832
' first and then filled item by item through ItemAdder. Unit entries from Einheiten are sorted
' into eight different lists by testing each entry's Einheit text. Captions come from the
' settings' capt table, indexed by integers read through PayloadReader, and are applied through
' LumenToken, Velvet.SetContent or TextSetter depending on the target.
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

#Region "Methoden"
    ''' <summary>
    ''' Works only through the With block on AppState.Settings, so every unqualified .capt below
    ''' reads that settings object. Controls are reached through accessor delegates that take the
    ''' form itself.
    ''' </summary>
    Private Sub LoadSettingsIntoForm()
        ' Loop index into AppState.Settings.Einheiten, used only by the For loop below.
        Dim a As Integer
        With AppState.Settings
            ' Every list is first passed to InstanceHolder0832 and only then given items. Repeated
            ' calls therefore depend on that step to avoid stacking items from an earlier load.
            Call InstanceHolder0832.Invoke(Sentinel0372.Invoke(SingletonHolder1122.Invoke(Me)))
            ' The capt index is read at run time from PayloadReader, not written as a literal.
            ' Consecutive reads here use offsets that step by four (50368, 50372, 50376), one slot
            ' per value.
            Call ItemAdder.Invoke(Sentinel0372.Invoke(SingletonHolder1122.Invoke(Me)), .capt(PayloadReader.ReadInt32(50368)))
            Call ItemAdder.Invoke(Sentinel0372.Invoke(SingletonHolder1122.Invoke(Me)), .capt(PayloadReader.ReadInt32(50372)))
            Call ItemAdder.Invoke(Sentinel0372.Invoke(SingletonHolder1122.Invoke(Me)), .capt(PayloadReader.ReadInt32(50376)))
            ' Two of the lists the loop fills below are prepared here, before the loop adds any
            ' unit symbols to them.
            Call InstanceHolder0832.Invoke(Sentinel0372.Invoke(SentinelHolder004.Invoke(Me)))
            Call InstanceHolder0832.Invoke(Sentinel0372.Invoke(FieldHolder02.Invoke(Me)))

            ' The start index, end bound and step are all read at run time. The end bound is
            ' worked out by SentinelHolder141 from the Einheiten collection itself, so the number
            ' of visited entries follows the size of the settings data.
            For a = PayloadReader.ReadInt32(50384) To SentinelHolder141.Evaluate(AppState.Settings.Einheiten, PayloadReader.ReadInt32(50380)) Step PayloadReader.ReadInt32(50452)
                With AppState.Settings.Einheiten(a)
                    ' Each branch compares the entry's Einheit with a resource text through
                    ' SingletonHolder0102 and checks the result against a stored number. Because
                    ' the tests form an ElseIf chain, an entry is added to at most one list. For
                    ' example, an entry that passes the second test lands only in the
                    ' FieldHolder02 list, and the third through eighth tests are never evaluated
                    ' for it.
                    If SingletonHolder0102.Evaluate(.Einheit, TextResources.GetResource(24592), PayloadReader.ReadInt32(50388) <> 0) = PayloadReader.ReadInt32(50392) Then
                        ' Kürzel, not Einheit, is what the user sees in the list.
                        Call ItemAdder.Invoke(Sentinel0372.Invoke(SentinelHolder004.Invoke(Me)), .Kürzel)
                    ElseIf SingletonHolder0102.Evaluate(.Einheit, TextResources.GetResource(24607), PayloadReader.ReadInt32(50396) <> 0) = PayloadReader.ReadInt32(50400) Then
                        Call ItemAdder.Invoke(Sentinel0372.Invoke(FieldHolder02.Invoke(Me)), .Kürzel)
                    ElseIf SingletonHolder0102.Evaluate(.Einheit, TextResources.GetResource(24618), PayloadReader.ReadInt32(50404) <> 0) = PayloadReader.ReadInt32(50408) Then
                        Call ItemAdder.Invoke(Sentinel0372.Invoke(FieldHolder03.Invoke(Me)), .Kürzel)
                    ElseIf SingletonHolder0102.Evaluate(.Einheit, TextResources.GetResource(17159), PayloadReader.ReadInt32(50412) <> 0) = PayloadReader.ReadInt32(50416) Then
                        Call ItemAdder.Invoke(Sentinel0372.Invoke(FieldHolder04.Invoke(Me)), .Kürzel)
                    ElseIf SingletonHolder0102.Evaluate(.Einheit, TextResources.GetResource(24631), PayloadReader.ReadInt32(50420) <> 0) = PayloadReader.ReadInt32(50424) Then
                        Call ItemAdder.Invoke(Sentinel0372.Invoke(FieldHolder05.Invoke(Me)), .Kürzel)
                    ElseIf SingletonHolder0102.Evaluate(.Einheit, TextResources.GetResource(24650), PayloadReader.ReadInt32(50428) <> 0) = PayloadReader.ReadInt32(50432) Then
                        Call ItemAdder.Invoke(Sentinel0372.Invoke(Sentinel0522.Invoke(Me)), .Kürzel)
                    ElseIf SingletonHolder0102.Evaluate(.Einheit, TextResources.GetResource(24659), PayloadReader.ReadInt32(50436) <> 0) = PayloadReader.ReadInt32(50440) Then
                        Call ItemAdder.Invoke(Sentinel0372.Invoke(Sentinel0702.Invoke(Me)), .Kürzel)
                    ElseIf SingletonHolder0102.Evaluate(.Einheit, TextResources.GetResource(2263), PayloadReader.ReadInt32(50444) <> 0) = PayloadReader.ReadInt32(50448) Then
                        ' This is the last test in the chain. An entry that passes none of the
                        ' eight tests is skipped and appears in no list.
                        Call ItemAdder.Invoke(Sentinel0372.Invoke(Juniper2.Invoke(Me)), .Kürzel)
                    End If
                End With
            Next

            ' This list gets four fixed entries from text resources rather than from Einheiten.
            ' Each entry is passed through AppState.TranslateText before it is added.
            Call InstanceHolder0832.Invoke(Sentinel0372.Invoke(FieldHolder09.Invoke(Me)))
            Call ItemAdder.Invoke(Sentinel0372.Invoke(FieldHolder09.Invoke(Me)), AppState.TranslateText(TextResources.GetResource(24692)))
            Call ItemAdder.Invoke(Sentinel0372.Invoke(FieldHolder09.Invoke(Me)), AppState.TranslateText(TextResources.GetResource(24701)))
            Call ItemAdder.Invoke(Sentinel0372.Invoke(FieldHolder09.Invoke(Me)), AppState.TranslateText(TextResources.GetResource(24718)))
            Call ItemAdder.Invoke(Sentinel0372.Invoke(FieldHolder09.Invoke(Me)), AppState.TranslateText(TextResources.GetResource(24735)))

            ' Sets the form's own title from capt, before any of the child control captions are
            ' assigned.
            Call LumenToken.SetFormText(Me, .capt(PayloadReader.ReadInt32(50456)))
            ' The Velvet.SetContent calls and the TextSetter calls below both take a control and a
            ' caption. Which helper applies depends on the target control. Capt offsets keep
            ' rising by four across both series, up to 50632.
            Call Velvet.SetContent(IrisMarker.Invoke(Me), .capt(PayloadReader.ReadInt32(50460)))
            Call Velvet.SetContent(SingletonHolder079.Invoke(Me), .capt(PayloadReader.ReadInt32(50464)))
            Call Velvet.SetContent(SingletonHolder0192.Invoke(Me), .capt(PayloadReader.ReadInt32(50468)))
            Call Velvet.SetContent(FieldHolder10.Invoke(Me), .capt(PayloadReader.ReadInt32(50472)))
            Call Velvet.SetContent(SelfHolder126.Invoke(Me), .capt(PayloadReader.ReadInt32(50476)))
            Call Velvet.SetContent(ChkBox6Accessor.Invoke(Me), .capt(PayloadReader.ReadInt32(50480)))
            Call Velvet.SetContent(Sentinel0373.Invoke(Me), .capt(PayloadReader.ReadInt32(50484)))
            Call Velvet.SetContent(FieldHolder08.Invoke(Me), .capt(PayloadReader.ReadInt32(50488)))
            Call Velvet.SetContent(SingletonHolder022.Invoke(Me), .capt(PayloadReader.ReadInt32(50492)))
            Call Velvet.SetContent(JasperSignal.Invoke(Me), .capt(PayloadReader.ReadInt32(50496)))
            Call Velvet.SetContent(InstanceHolder0552.Invoke(Me), .capt(PayloadReader.ReadInt32(50500)))
            Call Velvet.SetContent(Sentinel0724.Invoke(Me), .capt(PayloadReader.ReadInt32(50504)))
            Call Velvet.SetContent(AmberVault.Invoke(Me), .capt(PayloadReader.ReadInt32(50508)))
            Call Velvet.SetContent(GaleRelay.Invoke(Me), .capt(PayloadReader.ReadInt32(50512)))
            Call Velvet.SetContent(FieldHolder07.Invoke(Me), .capt(PayloadReader.ReadInt32(50516)))
            Call Velvet.SetContent(SingletonHolder0592.Invoke(Me), .capt(PayloadReader.ReadInt32(50520)))
            Call Velvet.SetContent(FlintAnchor.Invoke(Me), .capt(PayloadReader.ReadInt32(50524)))
            Call Velvet.SetContent(Sentinel0772.Invoke(Me), .capt(PayloadReader.ReadInt32(50528)))
            Call Velvet.SetContent(InstanceHolder1183.Invoke(Me), .capt(PayloadReader.ReadInt32(50532)))
            Call Velvet.SetContent(SelfHolder041.Invoke(Me), .capt(PayloadReader.ReadInt32(50536)))
            Call Velvet.SetContent(OBox13Accessor.Invoke(Me), .capt(PayloadReader.ReadInt32(50540)))
            Call Velvet.SetContent(SelfHolder139.Invoke(Me), .capt(PayloadReader.ReadInt32(50544)))
            Call Velvet.SetContent(InstanceHolder059.Invoke(Me), .capt(PayloadReader.ReadInt32(50548)))
            ' From here through the next block, captions are applied with TextSetter instead of
            ' Velvet.SetContent.
            Call TextSetter.Invoke(SelfHolder062.Invoke(Me), .capt(PayloadReader.ReadInt32(50552)))
            Call TextSetter.Invoke(Sentinel0514.Invoke(Me), .capt(PayloadReader.ReadInt32(50556)))
            Call TextSetter.Invoke(BasaltTide.Invoke(Me), .capt(PayloadReader.ReadInt32(50560)))
            Call TextSetter.Invoke(SentinelHolder104.Invoke(Me), .capt(PayloadReader.ReadInt32(50564)))
            Call TextSetter.Invoke(HandleSlot124.Invoke(Me), .capt(PayloadReader.ReadInt32(50568)))
            Call TextSetter.Invoke(SingletonHolder063.Invoke(Me), .capt(PayloadReader.ReadInt32(50572)))
            Call TextSetter.Invoke(SentinelHolder118.Invoke(Me), .capt(PayloadReader.ReadInt32(50576)))
            Call TextSetter.Invoke(SentinelHolder048.Invoke(Me), .capt(PayloadReader.ReadInt32(50580)))
            Call TextSetter.Invoke(InstanceHolder109.Invoke(Me), .capt(PayloadReader.ReadInt32(50584)))
            Call TextSetter.Invoke(ControlProxyI.Invoke(Me), .capt(PayloadReader.ReadInt32(50588)))
            Call TextSetter.Invoke(ControlProxyJ.Invoke(Me), .capt(PayloadReader.ReadInt32(50592)))
            Call TextSetter.Invoke(ControlProxyK.Invoke(Me), .capt(PayloadReader.ReadInt32(50596)))
            Call TextSetter.Invoke(Sentinel026.Invoke(Me), .capt(PayloadReader.ReadInt32(50600)))
            Call TextSetter.Invoke(CedarRelay.Invoke(Me), .capt(PayloadReader.ReadInt32(50604)))
            Call TextSetter.Invoke(SingletonHolder0892.Invoke(Me), .capt(PayloadReader.ReadInt32(50608)))
            Call TextSetter.Invoke(KelpAnchor.Invoke(Me), .capt(PayloadReader.ReadInt32(50612)))
            ' This one caption is the only one that comes straight from TextResources rather than
            ' from the capt table. It also skips AppState.TranslateText and does not use a
            ' PayloadReader offset.
            Call TextSetter.Invoke(Sentinel0434.Invoke(Me), TextResources.GetResource(3343))
            Call TextSetter.Invoke(ControlProxyL.Invoke(Me), .capt(PayloadReader.ReadInt32(50616)))
            Call TextSetter.Invoke(SelfHolder128.Invoke(Me), .capt(PayloadReader.ReadInt32(50620)))
            Call TextSetter.Invoke(SentinelHolder044.Invoke(Me), .capt(PayloadReader.ReadInt32(50624)))
            ' The last two captions switch back to Velvet.SetContent and continue the capt offset
            ' sequence.
            Call Velvet.SetContent(ControlProxyM.Invoke(Me), .capt(PayloadReader.ReadInt32(50628)))
            Call Velvet.SetContent(SentinelHolder046.Invoke(Me), .capt(PayloadReader.ReadInt32(50632)))
        End With
    End Sub
#End Region

End Class
End Namespace
