' Fills the captions of ItemListForm and its controls from the caption table in AppState.Settings.
' The one method, ApplyResources, looks up each text through .capt, using an index that
' PayloadReader.ReadInt32 returns for a fixed argument. It hands that text to a setter class
' chosen for each group of controls, and it gets each control by calling GetControl(Me) on a
' holder. Some captions are first combined with TextResources.GetResource entries through
' FormatText helpers. The method keeps no fields of its own; everything it sets goes through the
' setter classes.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits Form

#Region "Form- und Steuerelementtexte setzen"

    ''' <summary>
    ''' Runs its calls from top to bottom. The arguments passed to PayloadReader.ReadInt32 rise by
    ''' four from one call to the next, from 38828 at the start to 39248 at the end, and no argument
    ''' appears twice.
    ''' </summary>
    Private Sub ApplyResources()
        ' With evaluates AppState.Settings once, so every .capt lookup below uses the value read
        ' at this point rather than fetching the settings again for each caption.
        With AppState.Settings

            ' The form text is set here and set again further down with a different caption index.
            ' Where both calls write the same property, the later call decides what remains.
            LumenToken.SetFormText(Me, .capt(PayloadReader.ReadInt32(38828)))

            ' Plain captions: each control gets the looked-up text as it is, with no formatting or
            ' extra resources.
            TextSetter.SetText(SingletonHolder039.GetControl(Me), .capt(PayloadReader.ReadInt32(38832)))
            TextSetter.SetText(InstanceHolder282.GetControl(Me), .capt(PayloadReader.ReadInt32(38836)))
            TextSetter.SetText(EmberMarker.GetControl(Me), .capt(PayloadReader.ReadInt32(38840)))
            TextSetter.SetText(InstanceHolder1032.GetControl(Me), .capt(PayloadReader.ReadInt32(38844)))
            TextSetter.SetText(InstanceHolder86.GetControl(Me), .capt(PayloadReader.ReadInt32(38848)))
            TextSetter.SetText(CaptionTarget01.GetControl(Me), .capt(PayloadReader.ReadInt32(38852)))
            TextSetter.SetText(Sentinel084.GetControl(Me), .capt(PayloadReader.ReadInt32(38856)))

            TextSetter.SetText(CaptionTarget02.GetControl(Me), .capt(PayloadReader.ReadInt32(38860)))
            TextSetter.SetText(AmberLantern.GetControl(Me), .capt(PayloadReader.ReadInt32(38864)))
            TextSetter.SetText(Sentinel0982.GetControl(Me), .capt(PayloadReader.ReadInt32(38868)))
            TextSetter.SetText(SentinelHolder108.GetControl(Me), .capt(PayloadReader.ReadInt32(38872)))

            TextSetter.SetText(SentinelHolder151.GetControl(Me), .capt(PayloadReader.ReadInt32(38876)))
            TextSetter.SetText(CaptionTarget03.GetControl(Me), .capt(PayloadReader.ReadInt32(38880)))
            TextSetter.SetText(InstanceHolder0610.GetControl(Me), .capt(PayloadReader.ReadInt32(38884)))
            TextSetter.SetText(DriftBeacon.GetControl(Me), .capt(PayloadReader.ReadInt32(38888)))
            TextSetter.SetText(Label16Accessor.GetControl(Me), .capt(PayloadReader.ReadInt32(38892)))
            TextSetter.SetText(Label17Accessor.GetControl(Me), .capt(PayloadReader.ReadInt32(38896)))
            TextSetter.SetText(InstanceHolder05.GetControl(Me), .capt(PayloadReader.ReadInt32(38900)))
            TextSetter.SetText(Sentinel0234.GetControl(Me), .capt(PayloadReader.ReadInt32(38904)))
            TextSetter.SetText(CaptionTarget04.GetControl(Me), .capt(PayloadReader.ReadInt32(38908)))
            TextSetter.SetText(InstanceHolder67.GetControl(Me), .capt(PayloadReader.ReadInt32(38912)))
            TextSetter.SetText(Pier.GetControl(Me), .capt(PayloadReader.ReadInt32(38916)))
            TextSetter.SetText(CaptionTarget05.GetControl(Me), .capt(PayloadReader.ReadInt32(38920)))
            TextSetter.SetText(Sentinel0532.GetControl(Me), .capt(PayloadReader.ReadInt32(38924)))
            TextSetter.SetText(CaptionTarget06.GetControl(Me), .capt(PayloadReader.ReadInt32(38928)))
            TextSetter.SetText(LumenAnchor.GetControl(Me), .capt(PayloadReader.ReadInt32(38932)))
            TextSetter.SetText(InstanceHolder1073.GetControl(Me), .capt(PayloadReader.ReadInt32(38936)))
            TextSetter.SetText(Amaryllis.GetControl(Me), .capt(PayloadReader.ReadInt32(38940)))
            TextSetter.SetText(CaptionTarget07.GetControl(Me), .capt(PayloadReader.ReadInt32(38944)))
            TextSetter.SetText(SelfHolder020.GetControl(Me), .capt(PayloadReader.ReadInt32(38948)))
            TextSetter.SetText(Sentinel1494.GetControl(Me), .capt(PayloadReader.ReadInt32(38952)))
            TextSetter.SetText(Sentinel0703.GetControl(Me), .capt(PayloadReader.ReadInt32(38956)))
            TextSetter.SetText(CaptionTarget08.GetControl(Me), .capt(PayloadReader.ReadInt32(38960)))
            TextSetter.SetText(SelfHolder035.GetControl(Me), .capt(PayloadReader.ReadInt32(38964)))
            TextSetter.SetText(Narcissus.GetControl(Me), .capt(PayloadReader.ReadInt32(38968)))
            TextSetter.SetText(InstanceHolder1322.GetControl(Me), .capt(PayloadReader.ReadInt32(38972)))
            TextSetter.SetText(Maple.GetControl(Me), .capt(PayloadReader.ReadInt32(38976)))
            TextSetter.SetText(SingletonHolder0282.GetControl(Me), .capt(PayloadReader.ReadInt32(38980)))
            TextSetter.SetText(Sentinel0784.GetControl(Me), .capt(PayloadReader.ReadInt32(38984)))
            TextSetter.SetText(CaptionTarget09.GetControl(Me), .capt(PayloadReader.ReadInt32(38988)))
            TextSetter.SetText(Sentinel086.GetControl(Me), .capt(PayloadReader.ReadInt32(38992)))
            TextSetter.SetText(Elm.GetControl(Me), .capt(PayloadReader.ReadInt32(38996)))
            TextSetter.SetText(Sentinel0442.GetControl(Me), .capt(PayloadReader.ReadInt32(39000)))
            TextSetter.SetText(HandleSlot095.GetControl(Me), .capt(PayloadReader.ReadInt32(39004)))
            TextSetter.SetText(BasaltRelay.GetControl(Me), .capt(PayloadReader.ReadInt32(39008)))
            TextSetter.SetText(SentinelHolder122.GetControl(Me), .capt(PayloadReader.ReadInt32(39012)))
            TextSetter.SetText(Sentinel1022.GetControl(Me), .capt(PayloadReader.ReadInt32(39016)))
            TextSetter.SetText(CaptionTarget10.GetControl(Me), .capt(PayloadReader.ReadInt32(39020)))
            TextSetter.SetText(Nasturtium.GetControl(Me), .capt(PayloadReader.ReadInt32(39024)))
            TextSetter.SetText(CaptionTarget11.GetControl(Me), .capt(PayloadReader.ReadInt32(39028)))
            ' These two captions pass through SelfHolder110.FormatText with a TextResources entry,
            ' caption first and resource second. The text that is set is built from both rather
            ' than taken as it is.
            TextSetter.SetText(AmberLedger.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(39032)), TextResources.GetResource(6258)))
            TextSetter.SetText(Sentinel1113.GetControl(Me), SelfHolder110.FormatText(.capt(PayloadReader.ReadInt32(39036)), TextResources.GetResource(22110)))
            ' Second form-text call; see the first one at the top of the method.
            LumenToken.SetFormText(Me, .capt(PayloadReader.ReadInt32(39040)))
            ' From here the calls switch to Velvet.SetContent, then GaleVault.SetLabelText and
            ' ControlEnabler.SetEnabled. Each still takes one caption string from the same table
            ' for each control.
            Velvet.SetContent(SentinelHolder058.GetControl(Me), .capt(PayloadReader.ReadInt32(39044)))
            Velvet.SetContent(SecondCheckBoxRef.GetControl(Me), .capt(PayloadReader.ReadInt32(39048)))
            Velvet.SetContent(BasaltLedger.GetControl(Me), .capt(PayloadReader.ReadInt32(39052)))
            Velvet.SetContent(FourthCheckBoxRef.GetControl(Me), .capt(PayloadReader.ReadInt32(39056)))
            Velvet.SetContent(FifthCheckBoxRef.GetControl(Me), .capt(PayloadReader.ReadInt32(39060)))
            Velvet.SetContent(Sentinel113.GetControl(Me), .capt(PayloadReader.ReadInt32(39064)))
            Velvet.SetContent(HandleSlot119.GetControl(Me), .capt(PayloadReader.ReadInt32(39068)))
            Velvet.SetContent(Sentinel1484.GetControl(Me), .capt(PayloadReader.ReadInt32(39072)))
            Velvet.SetContent(SelfHolder063.GetControl(Me), .capt(PayloadReader.ReadInt32(39076)))
            Velvet.SetContent(HandleSlot097.GetControl(Me), .capt(PayloadReader.ReadInt32(39080)))
            Velvet.SetContent(Jib.GetControl(Me), .capt(PayloadReader.ReadInt32(39084)))
            Velvet.SetContent(InstanceHolder092.GetControl(Me), .capt(PayloadReader.ReadInt32(39088)))
            Velvet.SetContent(Reef.GetControl(Me), .capt(PayloadReader.ReadInt32(39092)))
            Velvet.SetContent(Sentinel0863.GetControl(Me), .capt(PayloadReader.ReadInt32(39096)))
            Velvet.SetContent(Eaves.GetControl(Me), .capt(PayloadReader.ReadInt32(39100)))
            GaleVault.SetLabelText(Pine2.GetControl(Me), .capt(PayloadReader.ReadInt32(39104)))
            GaleVault.SetLabelText(InstanceHolder0982.GetControl(Me), .capt(PayloadReader.ReadInt32(39108)))
            GaleVault.SetLabelText(Sage.GetControl(Me), .capt(PayloadReader.ReadInt32(39112)))
            GaleVault.SetLabelText(CaptionTarget12.GetControl(Me), .capt(PayloadReader.ReadInt32(39116)))
            GaleVault.SetLabelText(InstanceHolder0752.GetControl(Me), .capt(PayloadReader.ReadInt32(39120)))
            GaleVault.SetLabelText(Sentinel1114.GetControl(Me), .capt(PayloadReader.ReadInt32(39124)))
            GaleVault.SetLabelText(InstanceHolder066.GetControl(Me), .capt(PayloadReader.ReadInt32(39128)))
            ' SetEnabled receives a caption string from .capt just like the text setters above. It
            ' is not given a separately computed value.
            ControlEnabler.SetEnabled(Fern.GetControl(Me), .capt(PayloadReader.ReadInt32(39132)))
            ControlEnabler.SetEnabled(HandleSlot147.GetControl(Me), .capt(PayloadReader.ReadInt32(39136)))
            ControlEnabler.SetEnabled(CaptionTarget13.GetControl(Me), .capt(PayloadReader.ReadInt32(39140)))
            ' Both controls get resource 6188, then the caption, then resource 22121, joined by
            ' HandleSlot012.FormatText. The same wrapping comes back for Sentinel0644 and, split
            ' into an array, for the two tab pages below.
            Sentinel082.SetText(Sentinel072.GetControl(Me), HandleSlot012.FormatText(TextResources.GetResource(6188), .capt(PayloadReader.ReadInt32(39144)), TextResources.GetResource(22121)))
            Sentinel082.SetText(Sentinel0854.GetControl(Me), HandleSlot012.FormatText(TextResources.GetResource(6188), .capt(PayloadReader.ReadInt32(39148)), TextResources.GetResource(22121)))
            ' The first tab page is built from five parts, so it uses an array and
            ' Sentinel073.FormatText instead of a fixed-argument helper.
            Dim firstPage As TabPage = CaptionTarget14.GetControl(Me)
            ' A VB array declaration gives the upper bound, so subtracting one makes the array
            ' hold exactly the count read here; a count of n gives slots 0 to n-1. If any index
            ' read below falls outside that range, an IndexOutOfRangeException stops the method
            ' and leaves every later control unset. Any slot that is not assigned stays Nothing.
            Dim firstParts As String() = New String(PayloadReader.ReadInt32(39152) - 1) {}
            ' Each part goes to the index read for it, so the order of the finished text comes
            ' from those indices and not from the order of these lines. The parts placed are
            ' resource 6188, a caption, resource 3101, a second caption, and resource 22121.
            firstParts(PayloadReader.ReadInt32(39156)) = TextResources.GetResource(6188)
            firstParts(PayloadReader.ReadInt32(39160)) = .capt(PayloadReader.ReadInt32(39164))
            firstParts(PayloadReader.ReadInt32(39168)) = TextResources.GetResource(3101)
            firstParts(PayloadReader.ReadInt32(39172)) = .capt(PayloadReader.ReadInt32(39176))
            firstParts(PayloadReader.ReadInt32(39180)) = TextResources.GetResource(22121)
            ' Sentinel073.FormatText takes the whole array, so a single call joins all the parts
            ' for the first tab page.
            Sentinel082.SetText(firstPage, Sentinel073.FormatText(firstParts))
            ' Same three-part wrapping as the two controls above the first tab page.
            Sentinel082.SetText(Sentinel0644.GetControl(Me), HandleSlot012.FormatText(TextResources.GetResource(6188), .capt(PayloadReader.ReadInt32(39184)), TextResources.GetResource(22121)))
            ' Same five-part build as the first tab page, with its own array length, slot indices
            ' and two caption indices.
            Dim secondPage As TabPage = CaptionTarget15.GetControl(Me)
            Dim secondParts As String() = New String(PayloadReader.ReadInt32(39188) - 1) {}
            secondParts(PayloadReader.ReadInt32(39192)) = TextResources.GetResource(6188)
            secondParts(PayloadReader.ReadInt32(39196)) = .capt(PayloadReader.ReadInt32(39200))
            secondParts(PayloadReader.ReadInt32(39204)) = TextResources.GetResource(3101)
            secondParts(PayloadReader.ReadInt32(39208)) = .capt(PayloadReader.ReadInt32(39212))
            secondParts(PayloadReader.ReadInt32(39216)) = TextResources.GetResource(22121)
            Sentinel082.SetText(secondPage, Sentinel073.FormatText(secondParts))
            ' Built like the tab pages but with four parts through HandleSlot133.FormatText:
            ' resource 6188, a caption, resource 3101 and a second caption, without the closing
            ' resource 22121.
            Sentinel082.SetText(Vista.GetControl(Me), HandleSlot133.FormatText(TextResources.GetResource(6188), .capt(PayloadReader.ReadInt32(39220)), TextResources.GetResource(3101), .capt(PayloadReader.ReadInt32(39224))))

            ' The last group goes back to Velvet.SetContent with plain captions. These are the
            ' final reads, ending at argument 39248.
            Velvet.SetContent(Jetty2.GetControl(Me), .capt(PayloadReader.ReadInt32(39228)))
            Velvet.SetContent(Zelkova.GetControl(Me), .capt(PayloadReader.ReadInt32(39232)))
            Velvet.SetContent(Orbit2.GetControl(Me), .capt(PayloadReader.ReadInt32(39236)))
            Velvet.SetContent(CaptionTarget16.GetControl(Me), .capt(PayloadReader.ReadInt32(39240)))
            Velvet.SetContent(CaptionTarget17.GetControl(Me), .capt(PayloadReader.ReadInt32(39244)))
            Velvet.SetContent(Sentinel0134.GetControl(Me), .capt(PayloadReader.ReadInt32(39248)))

        End With

    End Sub

#End Region

End Class
End Namespace
