' Handlers for a UserControl, with the standard (sender, EventArgs) event signature, that position
' and size its child objects. Every object is fetched through a Host(Me) call and changed only
' through static helpers, with values from PayloadReader at fixed offsets. OnViewerLoad does
' one-time setup. OnViewerResize recomputes each object from the control's extents and from
' objects it has already updated, so the order of its blocks matters. It then configures
' InstanceHolder070 and Sentinel1463 by how far the image dimensions exceed them, and finishes
' with LayoutPictureBox.
Imports System.Windows.Forms

Namespace Ventilation
Partial Friend Class ImageSelector
    Inherits System.Windows.Forms.UserControl

    Private Sub OnViewerLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ResizeZone is assigned before any child object is configured, from the int read at
        ' offset 764.
        ResizeZone = PayloadReader.ReadInt32(764)

        With Sentinel135.Host(Me)
            Sentinel1313.Host(Sentinel135.Host(Me), New Drawing.Point(PayloadReader.ReadInt32(768), PayloadReader.ReadInt32(772)))
            TextSetter.Host(Sentinel135.Host(Me), "")
            Sentinel019.Host(Sentinel135.Host(Me), SelfHolder116.Apply())
            ' The payload int becomes a Boolean by a nonzero test; any value other than 0 gives
            ' True.
            SelfHolder010.Host(Sentinel135.Host(Me), PayloadReader.ReadInt32(776) <> 0)

        End With

        With PanelLocator.Host(Me)
            Sentinel0823.Host(PanelLocator.Host(Me), NectarSignal.Host(Me))
            Sentinel019.Host(PanelLocator.Host(Me), FallbackHolder13.Apply())
            SelfHolder104.Host(PanelLocator.Host(Me), PayloadReader.ReadInt32(780))
            LeftSetter.Host(PanelLocator.Host(Me), PayloadReader.ReadInt32(784))
            ' DualHolder01 here copies Sentinel0023's HandleSlot092 value, so Sentinel0023 must
            ' already hold its value when the control loads.
            DualHolder01.Host(PanelLocator.Host(Me), HandleSlot092.Host(Sentinel0023.Host(Me)))

        End With

        With CheckBoxLocator.Host(Me)
            Sentinel0823.Host(CheckBoxLocator.Host(Me), NectarSignal.Host(Me))
            InstanceHolder133.Host(CheckBoxLocator.Host(Me), FallbackHolder13.Apply())
            SelfHolder104.Host(CheckBoxLocator.Host(Me), PayloadReader.ReadInt32(788))
            InstanceHolder035.Host(CheckBoxLocator.Host(Me))
        End With

        ' This runs after the Sentinel135 block, so the object handed to Sentinel0503 has already
        ' been set up.
        Sentinel0503.Host(Sentinel0872.Host(InstanceHolder136.Host(Me)), Sentinel135.Host(Me))

    End Sub

    Private Sub OnViewerResize(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With FlintBeacon.Host(Me)
            LeftSetter.Host(FlintBeacon.Host(Me), PayloadReader.ReadInt32(792))
            ' The value is taken from the far side of the control: with Me at 400 and FlintBeacon
            ' at 30, SelfHolder104 gets 370.
            SelfHolder104.Host(FlintBeacon.Host(Me), HandleSlot092.Apply(Me) - HandleSlot092.Host(FlintBeacon.Host(Me)))

        End With

        With OnyxLedger.Host(Me)
            ' OnyxLedger copies values from FlintBeacon, so this block must follow the FlintBeacon
            ' block above.
            SelfHolder104.Host(OnyxLedger.Host(Me), Fennel2.Host(FlintBeacon.Host(Me)))
            DualHolder01.Host(OnyxLedger.Host(Me), HandleSlot092.Host(FlintBeacon.Host(Me)))
            WidthSetter.Host(OnyxLedger.Host(Me), SingletonHolder0992.Host(Sentinel1463.Host(Me)))
            LeftSetter.Host(OnyxLedger.Host(Me), SingletonHolder0992.Apply(Me) - SingletonHolder0992.Host(OnyxLedger.Host(Me)))

        End With

        With InstanceHolder070.Host(Me)
            SelfHolder104.Host(InstanceHolder070.Host(Me), HandleSlot092.Apply(Me) - HandleSlot092.Host(InstanceHolder070.Host(Me)))
            LeftSetter.Host(InstanceHolder070.Host(Me), SingletonHolder0992.Host(FlintBeacon.Host(Me)))
            ' The width is the space left over. If Me is 500, FlintBeacon 120 and OnyxLedger 20,
            ' WidthSetter gets 360.
            WidthSetter.Host(InstanceHolder070.Host(Me), SingletonHolder0992.Apply(Me) - SingletonHolder0992.Host(FlintBeacon.Host(Me)) - SingletonHolder0992.Host(OnyxLedger.Host(Me)))

        End With

        With SentinelHolder023.Host(Me)
            ' This reads InstanceHolder070's HandleSlot092 after the update above, and subtracts
            ' SentinelHolder023's own value as well.
            SelfHolder104.Host(SentinelHolder023.Host(Me), HandleSlot092.Apply(Me) - HandleSlot092.Host(InstanceHolder070.Host(Me)) - HandleSlot092.Host(SentinelHolder023.Host(Me)))
            ' Half of the gap is not assumed. The gap (InstanceHolder070 minus SentinelHolder023,
            ' for example 300 − 80 = 220) is divided by the payload double, added to FlintBeacon's
            ' value, passed through SingletonHolder1222.Apply, and converted by CInt, which rounds
            ' halves to even.
            LeftSetter.Host(SentinelHolder023.Host(Me), CInt(SingletonHolder1222.Apply(SingletonHolder0992.Host(FlintBeacon.Host(Me)) + (SingletonHolder0992.Host(InstanceHolder070.Host(Me)) - SingletonHolder0992.Host(SentinelHolder023.Host(Me))) / PayloadReader.ReadDouble(796))))

        End With

        With Sentinel1463.Host(Me)
            SelfHolder104.Host(Sentinel1463.Host(Me), PayloadReader.ReadInt32(804))
            LeftSetter.Host(Sentinel1463.Host(Me), SingletonHolder0992.Apply(Me) - SingletonHolder0992.Host(Sentinel1463.Host(Me)))
            DualHolder01.Host(Sentinel1463.Host(Me), HandleSlot092.Apply(Me) - HandleSlot092.Host(FlintBeacon.Host(Me)))
        End With

        With Sentinel1472.Host(Me)
            ' The difference between Sentinel1463 and Sentinel1472 is scaled by the double at
            ' offset 808 and rounded by CInt, the same way as the SentinelHolder023 offset.
            SelfHolder104.Host(Sentinel1472.Host(Me), CInt(SingletonHolder1222.Apply((HandleSlot092.Host(Sentinel1463.Host(Me)) - HandleSlot092.Host(Sentinel1472.Host(Me))) / PayloadReader.ReadDouble(808))))
            LeftSetter.Host(Sentinel1472.Host(Me), PayloadReader.ReadInt32(816))
        End With

        With HandleSlot106.Host(Me)
            SelfHolder104.Host(HandleSlot106.Host(Me), PayloadReader.ReadInt32(820))
            LeftSetter.Host(HandleSlot106.Host(Me), PayloadReader.ReadInt32(824))
            DualHolder01.Host(HandleSlot106.Host(Me), HandleSlot092.Host(Sentinel1463.Host(Me)))
            WidthSetter.Host(HandleSlot106.Host(Me), SingletonHolder0992.Host(Sentinel1472.Host(Me)))

        End With

        With PictureLocator6.Host(Me)
            ' PictureLocator6 takes its values from SentinelHolder023 and InstanceHolder070, so
            ' both must already be updated in this pass.
            SelfHolder104.Host(PictureLocator6.Host(Me), Fennel2.Host(SentinelHolder023.Host(Me)))
            LeftSetter.Host(PictureLocator6.Host(Me), SingletonHolder0412.Host(InstanceHolder070.Host(Me)))
            DualHolder01.Host(PictureLocator6.Host(Me), HandleSlot092.Host(SentinelHolder023.Host(Me)))
            WidthSetter.Host(PictureLocator6.Host(Me), SingletonHolder0992.Host(InstanceHolder070.Host(Me)))

        End With

        With SelfHolder136.Host(Me)
            LeftSetter.Host(SelfHolder136.Host(Me), SingletonHolder0992.Host(Sentinel1472.Host(Me)))
            WidthSetter.Host(SelfHolder136.Host(Me), SingletonHolder0992.Host(FlintBeacon.Host(Me)) - SingletonHolder0992.Host(Sentinel1472.Host(Me)))

        End With

        With ControlHeightAccessor.Host(Me)
            SelfHolder104.Host(ControlHeightAccessor.Host(Me), Fennel2.Host(FlintBeacon.Host(Me)))
            ' This is FlintBeacon's value less SentinelHolder023 and InstanceHolder070. For
            ' example, 400 − 50 − 300 gives 50.
            DualHolder01.Host(ControlHeightAccessor.Host(Me), HandleSlot092.Host(FlintBeacon.Host(Me)) - HandleSlot092.Host(SentinelHolder023.Host(Me)) - HandleSlot092.Host(InstanceHolder070.Host(Me)))

        End With
        ' The excess is the image width less InstanceHolder070's extent. With a width of 800 and
        ' an extent of 360, the excess of 440 is compared with the threshold at offset 828.
        If (_imageWidth - SingletonHolder0992.Host(InstanceHolder070.Host(Me))) > PayloadReader.ReadInt32(828) Then
            ControlEnabler.Host(InstanceHolder070.Host(Me), PayloadReader.ReadInt32(832) <> 0)
            ScrollValueSetter.Host(InstanceHolder070.Host(Me), (_imageWidth - SingletonHolder0992.Host(InstanceHolder070.Host(Me))))
            Sentinel0894.Host(InstanceHolder070.Host(Me), PayloadReader.ReadInt32(836))

            ' Yard gets GaleAnchor divided by a payload double, passed through Gorse2 and then
            ' offset by another payload double, and CInt makes the result an integer.
            Yard.Host(InstanceHolder070.Host(Me), CInt(SingletonHolder1222.Apply(Gorse2.Apply(GaleAnchor.Host(InstanceHolder070.Host(Me)) / PayloadReader.ReadDouble(840)) + PayloadReader.ReadDouble(848))))
            ' This runs after Yard is set. It reads GaleAnchor and SentinelHolder078 again, less
            ' the int at offset 856.
            ScrollValueSetter.Host(InstanceHolder070.Host(Me), GaleAnchor.Host(InstanceHolder070.Host(Me)) + SentinelHolder078.Host(InstanceHolder070.Host(Me)) - PayloadReader.ReadInt32(856))
        Else
            SingletonHolder025.Host(InstanceHolder070.Host(Me), PayloadReader.ReadInt32(860))
            ControlEnabler.Host(InstanceHolder070.Host(Me), PayloadReader.ReadInt32(864) <> 0)
        End If
        ' This is placed after the If so that it uses InstanceHolder070's SingletonHolder0042 and
        ' SingletonHolder0412 from whichever branch ran.
        LeftSetter.Host(InstanceHolder136.Host(Me), PayloadReader.ReadInt32(868) - SingletonHolder0042.Host(InstanceHolder070.Host(Me)) + SingletonHolder0412.Host(InstanceHolder070.Host(Me)))
        LeftSetter.Host(ControlHeightAccessor.Host(Me), PayloadReader.ReadInt32(872) - SingletonHolder0042.Host(InstanceHolder070.Host(Me)) + SingletonHolder0412.Host(InstanceHolder070.Host(Me)))
        ' This is the vertical counterpart of the width test above. It uses _imageHeight and
        ' Sentinel1463, with its own thresholds and constants.
        If (_imageHeight - HandleSlot092.Host(Sentinel1463.Host(Me))) > PayloadReader.ReadInt32(876) Then
            ControlEnabler.Host(Sentinel1463.Host(Me), PayloadReader.ReadInt32(880) <> 0)
            ScrollValueSetter.Host(Sentinel1463.Host(Me), (_imageHeight - HandleSlot092.Host(Sentinel1463.Host(Me))))
            Sentinel0894.Host(Sentinel1463.Host(Me), PayloadReader.ReadInt32(884))

            Yard.Host(Sentinel1463.Host(Me), CInt(SingletonHolder1222.Apply(Gorse2.Apply(GaleAnchor.Host(Sentinel1463.Host(Me)) / PayloadReader.ReadDouble(888)) + PayloadReader.ReadDouble(896))))
            ScrollValueSetter.Host(Sentinel1463.Host(Me), GaleAnchor.Host(Sentinel1463.Host(Me)) + SentinelHolder078.Host(Sentinel1463.Host(Me)) - PayloadReader.ReadInt32(904))
        Else
            SingletonHolder025.Host(Sentinel1463.Host(Me), PayloadReader.ReadInt32(908))
            ControlEnabler.Host(Sentinel1463.Host(Me), PayloadReader.ReadInt32(912) <> 0)
        End If

        ' This follows the height branch for the same reason: it uses Sentinel1463's final
        ' SingletonHolder0042 and Fennel2 values.
        SelfHolder104.Host(InstanceHolder136.Host(Me), PayloadReader.ReadInt32(916) - SingletonHolder0042.Host(Sentinel1463.Host(Me)) + Fennel2.Host(Sentinel1463.Host(Me)))
        SelfHolder104.Host(SelfHolder136.Host(Me), PayloadReader.ReadInt32(920) - SingletonHolder0042.Host(Sentinel1463.Host(Me)) + Fennel2.Host(Sentinel1463.Host(Me)))
        ' LayoutPictureBox runs last, once every child object has its recomputed values.
        LayoutPictureBox()
    End Sub

End Class
End Namespace
