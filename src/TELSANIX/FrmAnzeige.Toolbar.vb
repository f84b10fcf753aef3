' Builds the tool strip of this form and holds handlers that open other forms and act on the
' result. TollStrip_Init fetches a tool strip and a first item from the form, sizes and flags that
' item, then hands it and every later item to the same target taken from that first item through
' SingletonHolder0922. Every number and flag in it comes from PayloadReader at a fixed offset. The
' event handlers pass a default form instance to InstanceHolder078 and then follow up:
' DisplayPanel processing, a caption rebuild, or, for admin users only, the item list form.
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmAnzeige

    Inherits System.Windows.Forms.Form
#Region "Declarations"
#End Region
#Region "ToolStrip initialization"
    ''' <summary>
    ''' Each read here uses an offset no other read in this method uses. Offsets rise by 4 after
    ''' each ReadInt32 and by 8 after each ReadDouble, so a read inserted later must not reuse or
    ''' overlap an existing offset.
    ''' </summary>
    Public Sub TollStrip_Init()
        ' tlStrip is used only in the next call, alongside SingletonHolder092(Me). It is cleared
        ' at the end of the method.
        Dim tlStrip As ToolStrip = SingletonHolder0362.Invoke(Me)
        InstanceHolder58.Invoke(tlStrip, SingletonHolder092.Invoke(Me))
        ' The Int32 becomes a Boolean through "<> 0": any non-zero value gives True and zero gives
        ' False. The enabled and checked reads below follow the same rule.
        InstanceHolder1502.Invoke(SentinelHolder056.Invoke(Me), PayloadReader.ReadInt32(8936) <> 0)
        ' VB "/" is floating-point division and binds tighter than "-", so this is (value / first
        ' double) - second double, passed through SingletonHolder1222.Run. Fix then truncates
        ' toward zero, so 187.9 becomes 187 and -3.6 becomes -3. CInt throws OverflowException if
        ' the result falls outside the Int32 range.
        ToolStripItemWidthSetter.Invoke(SentinelHolder056.Invoke(Me), CInt(Fix(SingletonHolder1222.Run(HandleSlot092.Invoke(InstanceHolder192.Invoke(Me)) / PayloadReader.ReadDouble(8940) - PayloadReader.ReadDouble(8948)))))
        ' Every ItemAdder call in this method uses this same target. The first item is added to
        ' the target derived from itself, so the order of these calls is the order in which items
        ' reach it.
        ItemAdder.Invoke(SentinelHolder056.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(SentinelHolder056.Invoke(Me), PayloadReader.ReadInt32(8956))
        ControlEnabler.SetEnabled(SentinelHolder056.Invoke(Me), "")
        EnabledSetter.Invoke(SentinelHolder056.Invoke(Me), PayloadReader.ReadInt32(8960) <> 0)
        CheckedSetter.Invoke(SentinelHolder056.Invoke(Me), PayloadReader.ReadInt32(8964) <> 0)

        ' These four items get only an Int32 through HandleSlot031, with no enabled or checked
        ' flags.
        ItemAdder.Invoke(SingletonHolder0082.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        HandleSlot031.Invoke(SingletonHolder0082.Invoke(Me), PayloadReader.ReadInt32(8968))
        ItemAdder.Invoke(Sentinel1004.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        HandleSlot031.Invoke(Sentinel1004.Invoke(Me), PayloadReader.ReadInt32(8972))
        ItemAdder.Invoke(HandleSlot010.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        HandleSlot031.Invoke(HandleSlot010.Invoke(Me), PayloadReader.ReadInt32(8976))
        ItemAdder.Invoke(Sentinel1262.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        HandleSlot031.Invoke(Sentinel1262.Invoke(Me), PayloadReader.ReadInt32(8980))

        ' From here on each item follows one pattern: add it, pass an Int32 through
        ' SingletonHolder093, call ControlEnabler.SetEnabled with an empty string, then set its
        ' enabled and checked flags.
        ItemAdder.Invoke(OnyxMarker.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(OnyxMarker.Invoke(Me), PayloadReader.ReadInt32(8984))
        ControlEnabler.SetEnabled(OnyxMarker.Invoke(Me), "")
        EnabledSetter.Invoke(OnyxMarker.Invoke(Me), PayloadReader.ReadInt32(8988) <> 0)
        CheckedSetter.Invoke(OnyxMarker.Invoke(Me), PayloadReader.ReadInt32(8992) <> 0)

        ItemAdder.Invoke(Sentinel0183.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(Sentinel0183.Invoke(Me), PayloadReader.ReadInt32(8996))
        ControlEnabler.SetEnabled(Sentinel0183.Invoke(Me), "")
        EnabledSetter.Invoke(Sentinel0183.Invoke(Me), PayloadReader.ReadInt32(9000) <> 0)
        CheckedSetter.Invoke(Sentinel0183.Invoke(Me), PayloadReader.ReadInt32(9004) <> 0)

        ItemAdder.Invoke(SelfHolder036.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(SelfHolder036.Invoke(Me), PayloadReader.ReadInt32(9008))
        ControlEnabler.SetEnabled(SelfHolder036.Invoke(Me), "")
        EnabledSetter.Invoke(SelfHolder036.Invoke(Me), PayloadReader.ReadInt32(9012) <> 0)
        CheckedSetter.Invoke(SelfHolder036.Invoke(Me), PayloadReader.ReadInt32(9016) <> 0)

        ItemAdder.Invoke(InstanceHolder0722.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(InstanceHolder0722.Invoke(Me), PayloadReader.ReadInt32(9020))
        ControlEnabler.SetEnabled(InstanceHolder0722.Invoke(Me), "")
        EnabledSetter.Invoke(InstanceHolder0722.Invoke(Me), PayloadReader.ReadInt32(9024) <> 0)
        CheckedSetter.Invoke(InstanceHolder0722.Invoke(Me), PayloadReader.ReadInt32(9028) <> 0)

        ItemAdder.Invoke(Sentinel0122.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(Sentinel0122.Invoke(Me), PayloadReader.ReadInt32(9032))
        ControlEnabler.SetEnabled(Sentinel0122.Invoke(Me), "")
        EnabledSetter.Invoke(Sentinel0122.Invoke(Me), PayloadReader.ReadInt32(9036) <> 0)
        CheckedSetter.Invoke(Sentinel0122.Invoke(Me), PayloadReader.ReadInt32(9040) <> 0)

        ItemAdder.Invoke(InstanceHolder07.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(InstanceHolder07.Invoke(Me), PayloadReader.ReadInt32(9044))
        ControlEnabler.SetEnabled(InstanceHolder07.Invoke(Me), "")
        EnabledSetter.Invoke(InstanceHolder07.Invoke(Me), PayloadReader.ReadInt32(9048) <> 0)
        CheckedSetter.Invoke(InstanceHolder07.Invoke(Me), PayloadReader.ReadInt32(9052) <> 0)

        ItemAdder.Invoke(Gale.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(Gale.Invoke(Me), PayloadReader.ReadInt32(9056))
        ControlEnabler.SetEnabled(Gale.Invoke(Me), "")
        EnabledSetter.Invoke(Gale.Invoke(Me), PayloadReader.ReadInt32(9060) <> 0)
        CheckedSetter.Invoke(Gale.Invoke(Me), PayloadReader.ReadInt32(9064) <> 0)

        ItemAdder.Invoke(ValueLocator.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(ValueLocator.Invoke(Me), PayloadReader.ReadInt32(9068))
        ControlEnabler.SetEnabled(ValueLocator.Invoke(Me), "")
        EnabledSetter.Invoke(ValueLocator.Invoke(Me), PayloadReader.ReadInt32(9072) <> 0)
        CheckedSetter.Invoke(ValueLocator.Invoke(Me), PayloadReader.ReadInt32(9076) <> 0)

        ItemAdder.Invoke(InstanceHolder125.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(InstanceHolder125.Invoke(Me), PayloadReader.ReadInt32(9080))
        ControlEnabler.SetEnabled(InstanceHolder125.Invoke(Me), "")
        EnabledSetter.Invoke(InstanceHolder125.Invoke(Me), PayloadReader.ReadInt32(9084) <> 0)
        CheckedSetter.Invoke(InstanceHolder125.Invoke(Me), PayloadReader.ReadInt32(9088) <> 0)

        ItemAdder.Invoke(Wicket.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        SingletonHolder093.Invoke(Wicket.Invoke(Me), PayloadReader.ReadInt32(9092))
        ' Unlike the items above, this one gets no ControlEnabler.SetEnabled call before its
        ' enabled and checked flags are set.
        EnabledSetter.Invoke(Wicket.Invoke(Me), PayloadReader.ReadInt32(9096) <> 0)
        CheckedSetter.Invoke(Wicket.Invoke(Me), PayloadReader.ReadInt32(9100) <> 0)

        ' The last item is only added; none of its values are set here.
        ItemAdder.Invoke(ExtraLocator.Invoke(Me), SingletonHolder0922.Invoke(SentinelHolder056.Invoke(Me)))
        ' Only clears this local. Nothing after this line uses tlStrip.
        tlStrip = Nothing
    End Sub
#End Region
#Region "Events"
    ''' <summary>
    ''' InstanceHolder019 receives this form before SentinelHolder149 runs, and that order is kept.
    ''' </summary>
    Private Sub OnCloseClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        InstanceHolder019.Run(Me)
        SentinelHolder149.Run()
    End Sub
    Private Sub ShowOutputDialog()
        InstanceHolder078.Invoke(My.Forms.PrintOptionsForm)

        ' DisplayPanel is processed only when this check passes, and then with two values in a
        ' fixed order.
        If Sentinel1474.Invoke(Sentinel0292.Invoke(DisplayPanel)) Then
            DisplayPanel.Process(PayloadReader.ReadInt32(9104))
            DisplayPanel.Process(PayloadReader.ReadInt32(9108))
        End If

    End Sub
    Private Sub ShowInputForm()
        InstanceHolder078.Invoke(My.Forms.FrmEingabe)

        ' The caption is rebuilt only after InstanceHolder078.Invoke returns for the input form.
        BuildWindowCaption()
    End Sub
    Private Sub ValidateCalculationType()
        ' The item list form can open only when all three checks hold: admin rights, the
        ' calculation type equal to the value read at offset 9112, and the test below.
        If AppState.HasAdminRights Then
            If AppState.ActiveFan.Vorgabe.Rechenart = PayloadReader.ReadInt32(9112) Then
                ' An equal result does nothing. Any other result passes ItemListForm to
                ' InstanceHolder078.
                If SingletonHolder0102.Run(AppState.ActiveFan.Vorgabe.BAUFORM, TextResources.GetResource(3248), PayloadReader.ReadInt32(9116) <> 0) = PayloadReader.ReadInt32(9120) Then
                Else
                    Dim h As DialogResult = InstanceHolder078.Invoke(My.Forms.ItemListForm)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' It has no body, so calling it has no effect.
    ''' </summary>
    Private Sub EmptyHandlerOne()
    End Sub

    ''' <summary>
    ''' It has no body, so calling it has no effect.
    ''' </summary>
    Private Sub EmptyHandlerTwo()
    End Sub
#End Region
End Class
End Namespace
