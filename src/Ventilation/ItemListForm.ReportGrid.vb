' Lays out a grid on ItemListForm in one of three layouts chosen by _currentIndex, then sizes and
' positions the grid and the items returned by Jetty2, Nasturtium and Orchid2 around it. Every
' number, column index, flag and offset is read from PayloadReader at a fixed position, and
' captions come from AppState.Settings.capt, so a layout change means changing those stored values
' rather than literals here. Control moves in order: header styling, then a per-layout branch that
' sets column widths and headers and asks ConsoleMaterials to fill the grid, then a shared sizing
' pass that comes after that fill.
Namespace Ventilation
    Partial Class ItemListForm
        Inherits Form

        ''' <summary>
        ''' Runs the whole layout in one pass with no arguments; its inputs are _currentIndex,
        ''' AppState and the PayloadReader values, so calling it again after _currentIndex changes
        ''' repeats every step from the caption onward.
        ''' </summary>
        Private Sub InitializeGrid()
            Velvet.SetContent(Jetty2.Invoke(Me), AppState.Settings.capt(PayloadReader.ReadInt32(40508)))
            ' Hub receives a Boolean made by testing a stored Int32 against zero, so any nonzero
            ' stored value means True; the same pattern closes the sizing pass.
            Hub.Invoke(Jetty2.Invoke(Me), PayloadReader.ReadInt32(40512) <> 0)
            Hub.Invoke(SentinelHolder051.Invoke(Me), PayloadReader.ReadInt32(40516) <> 0)
            Hub.Invoke(Jetty2.Invoke(Me), PayloadReader.ReadInt32(40520) <> 0)
            ' gridWidth and gridHeight are locals that start at 0 on each call, which lets the
            ' sizing loops below accumulate from scratch every time.
            Dim index As Integer
            Dim captions As String()
            Dim gridWidth As Integer
            Dim gridHeight As Integer
            ' headerStyle comes from Sentinel090 for the grid; the next lines set its alignment
            ' and font style, and the new font is built from the grid's current HandleSlot128
            ' value plus a stored FontStyle.
            Dim headerStyle As DataGridViewCellStyle = Sentinel090.Invoke(SentinelHolder051.Invoke(Me))
            Sentinel0734.Invoke(headerStyle, SingletonHolder153.Evaluate())
            SelfHolder011.Invoke(headerStyle, Sentinel0782.Evaluate())
            Sentinel097.Invoke(headerStyle, CType(PayloadReader.ReadInt32(40524), DataGridViewContentAlignment))
            SentinelHolder083.Invoke(headerStyle, FontStyleProvider.Evaluate(HandleSlot128.Invoke(SentinelHolder051.Invoke(Me)), CType(PayloadReader.ReadInt32(40528), FontStyle)))
            ' CType turns the stored Int32 into ScrollBars without checking that the number names
            ' a defined member.
            InstanceHolder40.Invoke(SentinelHolder051.Invoke(Me), CType(PayloadReader.ReadInt32(40532), ScrollBars))
            ' At most one of the three branches runs, picked by comparing _currentIndex with three
            ' stored values; if none matches, no columns are set and no fill happens, though the
            ' sizing pass may still run because it tests its own stored values.
            If _currentIndex = PayloadReader.ReadInt32(40536) Then
                ' Each branch passes controls through the same Sentinel0503 call on a collection
                ' reached from Talon, in a fixed order; this branch passes three, while the other
                ' two add FlintLantern's result as a fourth before the grid.
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), Jetty2.Invoke(Me))
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), Sentinel0024.Invoke(Me))
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), SentinelHolder051.Invoke(Me))
                ' VB array bounds are upper indexes, so subtracting 1 makes captions hold exactly
                ' the stored count; a stored count of 0 gives an empty array.
                captions = New String(PayloadReader.ReadInt32(40540) - 1) {}
                Dim grid As DataGridView = SentinelHolder051.Invoke(Me)
                GridSelectionModeSetter.Invoke(grid, PayloadReader.ReadInt32(40544))
                ' Each width is a stored fraction times AppState.ReferenceHeight, passed through
                ' SingletonHolder1222 and CInt, so widths scale linearly and doubling
                ' ReferenceHeight doubles every column. CInt rounds to nearest with ties to even,
                ' so 90.5 would become 90 if a fractional value reaches it.
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40548)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40552) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40556)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40560) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40564)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40568) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40572)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40576) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40580)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40584) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40588)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40592) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40596)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40600) * AppState.ReferenceHeight)))
                ' The first two headers in each branch take a settings caption directly.
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40604)), AppState.Settings.capt(PayloadReader.ReadInt32(40608)))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40612)), AppState.Settings.capt(PayloadReader.ReadInt32(40616)))
                ' These headers join two settings captions with TextResources.GetResource(22318)
                ' through HandleSlot012; every combined header in all three branches uses that
                ' same middle resource.
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40620)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40624)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40628))))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40632)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40636)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40640))))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40644)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40648)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40652))))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40656)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40660)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40664))))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40668)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40672)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40676))))
                ' The fill call comes last so it works on columns whose widths and headers are
                ' already set; the other branches end the same way with BuildMaterialGrid and
                ' FillWeightReport.
                ConsoleMaterials.BuildReport()
            ElseIf _currentIndex = PayloadReader.ReadInt32(40680) Then
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), Jetty2.Invoke(Me))
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), Sentinel0024.Invoke(Me))
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), FlintLantern.Invoke(Me))
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), SentinelHolder051.Invoke(Me))
                ' This branch differs from the first in having six width lines instead of seven,
                ' one blank header, and three combined headers instead of five.
                captions = New String(PayloadReader.ReadInt32(40684) - 1) {}
                Dim grid As DataGridView = SentinelHolder051.Invoke(Me)
                GridSelectionModeSetter.Invoke(grid, PayloadReader.ReadInt32(40688))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40692)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40696) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40700)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40704) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40708)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40712) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40716)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40720) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40724)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40728) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40732)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40736) * AppState.ReferenceHeight)))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40740)), AppState.Settings.capt(PayloadReader.ReadInt32(40744)))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40748)), AppState.Settings.capt(PayloadReader.ReadInt32(40752)))
                ' The empty string leaves this column's header blank.
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40756)), "")
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40760)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40764)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40768))))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40772)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40776)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40780))))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40784)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40788)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40792))))
                ConsoleMaterials.BuildMaterialGrid()
            ElseIf _currentIndex = PayloadReader.ReadInt32(40796) Then
                ' Same control sequence and column shape as the previous branch; only the stored
                ' positions read and the final fill call differ.
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), Jetty2.Invoke(Me))
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), Sentinel0024.Invoke(Me))
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), FlintLantern.Invoke(Me))
                Sentinel0503.Invoke(Sentinel0872.Invoke(SingletonHolder061.Invoke(Talon.Invoke(Me))), SentinelHolder051.Invoke(Me))
                captions = New String(PayloadReader.ReadInt32(40800) - 1) {}
                Dim grid As DataGridView = SentinelHolder051.Invoke(Me)
                GridSelectionModeSetter.Invoke(grid, PayloadReader.ReadInt32(40804))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40808)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40812) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40816)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40820) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40824)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40828) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40832)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40836) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40840)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40844) * AppState.ReferenceHeight)))
                GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40848)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40852) * AppState.ReferenceHeight)))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40856)), AppState.Settings.capt(PayloadReader.ReadInt32(40860)))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40864)), AppState.Settings.capt(PayloadReader.ReadInt32(40868)))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40872)), "")
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40876)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40880)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40884))))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40888)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40892)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40896))))
                GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), PayloadReader.ReadInt32(40900)), HandleSlot012.Evaluate(AppState.Settings.capt(PayloadReader.ReadInt32(40904)), TextResources.GetResource(22318), AppState.Settings.capt(PayloadReader.ReadInt32(40908))))
                ConsoleMaterials.FillWeightReport()
            End If
            ' Or rather than OrElse evaluates all three reads and comparisons even after a match.
            ' These values come from positions separate from the branch tests above, so whether
            ' sizing runs is decided independently of which branch ran.
            If _currentIndex = PayloadReader.ReadInt32(40912) Or _currentIndex = PayloadReader.ReadInt32(40916) Or _currentIndex = PayloadReader.ReadInt32(40920) Then
                Dim grid As DataGridView = SentinelHolder051.Invoke(Me)
                ' Start, step and the amount subtracted from Hawthorn's result are all stored
                ' values; if the start lies past the upper bound with a positive step, the body
                ' never runs and gridWidth stays 0.
                For index = PayloadReader.ReadInt32(40928) To Hawthorn.Invoke(grid) - PayloadReader.ReadInt32(40924) Step PayloadReader.ReadInt32(40936)
                    ' Each visited column adds its Noble value to gridWidth, and the same column
                    ' then gets a stored DataGridViewColumnSortMode.
                    gridWidth = gridWidth + Noble.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), index))
                    InstanceHolder0202.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(grid), index), CType(PayloadReader.ReadInt32(40932), DataGridViewColumnSortMode))
                Next
                ' FormRefresher runs between the column pass and the height sum, so every grid
                ' value read after this point is read after the refresh; keep that order when
                ' moving either loop.
                FormRefresher.Invoke(grid)
                ' gridHeight starts from SingletonHolder1142's value for the grid before any
                ' per-row values are added.
                gridHeight = gridHeight + SingletonHolder1142.Invoke(grid)
                ' The row loop mirrors the column loop, using InstanceHolder153's count and its
                ' own stored bounds; each row reached through Sentinel0812 and HandleSlot048 adds
                ' its InstanceHolder482 value and has a stored DataGridViewTriState applied to
                ' what Sentinel1282 returns for it.
                For index = PayloadReader.ReadInt32(40944) To InstanceHolder153.Invoke(grid) - PayloadReader.ReadInt32(40940) Step PayloadReader.ReadInt32(40952)
                    gridHeight = gridHeight + InstanceHolder482.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(grid), index))
                    SentinelHolder124.Invoke(Sentinel1282.Invoke(HandleSlot048.Invoke(Sentinel0812.Invoke(grid), index)), CType(PayloadReader.ReadInt32(40948), DataGridViewTriState))
                Next
                ' The summed column widths plus an amount derived from InstanceHolder1062 go to
                ' WidthSetter. Both calls rely on the totals above being complete.
                WidthSetter.Invoke(grid, gridWidth + FallbackHolder15.Evaluate(InstanceHolder1062.Invoke(grid)))
                ' Height follows the width pattern, with InstanceHolder147 in place of
                ' FallbackHolder15, both applied to the same InstanceHolder1062 value.
                DualHolder01.Invoke(grid, gridHeight + InstanceHolder147.Evaluate(InstanceHolder1062.Invoke(grid)))
                ' The grid's left is the difference between SingletonHolder0992 of Sentinel072's
                ' result and of the grid, divided by a stored Double; '/' yields a Double, which
                ' SingletonHolder1222 and CInt reduce to an Integer. For instance, a difference of
                ' 300 and a divisor of 4 gives 75.
                LeftSetter.Invoke(grid, CInt(SingletonHolder1222.Evaluate((SingletonHolder0992.Invoke(Sentinel072.Invoke(Me)) - SingletonHolder0992.Invoke(grid)) / PayloadReader.ReadDouble(40956))))
                ' This setting scales with ReferenceHeight in the same way as the column widths.
                SelfHolder104.Invoke(grid, CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(40964) * AppState.ReferenceHeight)))
                ' Jetty2's control is set from two grid values plus a stored offset, so it follows
                ' the grid; these lines must come after the grid's own sizing and placement.
                SelfHolder104.Invoke(Jetty2.Invoke(Me), Fennel2.Invoke(grid) + HandleSlot092.Invoke(grid) + PayloadReader.ReadInt32(40968))
                ' This makes Jetty2's new left plus its SingletonHolder0992 value equal the grid's
                ' SingletonHolder0412 plus SingletonHolder0992; for example 75 + 600 - 120 = 555.
                LeftSetter.Invoke(Jetty2.Invoke(Me), SingletonHolder0412.Invoke(grid) + SingletonHolder0992.Invoke(grid) - SingletonHolder0992.Invoke(Jetty2.Invoke(Me)))
                ' Only one layout also places Nasturtium and Orchid2: Nasturtium's left matches
                ' the grid's SingletonHolder0412, Orchid2 starts at Nasturtium's left plus its
                ' SingletonHolder0992, and both take their vertical setting from Jetty2's Fennel2
                ' value.
                If _currentIndex = PayloadReader.ReadInt32(40972) Then
                    LeftSetter.Invoke(Nasturtium.Invoke(Me), SingletonHolder0412.Invoke(grid))
                    SelfHolder104.Invoke(Nasturtium.Invoke(Me), Fennel2.Invoke(Jetty2.Invoke(Me)) + PayloadReader.ReadInt32(40976))
                    LeftSetter.Invoke(Orchid2.Invoke(Me), SingletonHolder0412.Invoke(Nasturtium.Invoke(Me)) + SingletonHolder0992.Invoke(Nasturtium.Invoke(Me)))
                    SelfHolder104.Invoke(Orchid2.Invoke(Me), Fennel2.Invoke(Jetty2.Invoke(Me)))
                End If
                ' Hub is applied again to Jetty2's control and the grid with fresh stored flags,
                ' after every size and position change above; when the sizing pass is skipped,
                ' these closing calls do not happen.
                Hub.Invoke(Jetty2.Invoke(Me), PayloadReader.ReadInt32(40980) <> 0)
                Hub.Invoke(SentinelHolder051.Invoke(Me), PayloadReader.ReadInt32(40984) <> 0)
            End If
        End Sub

    End Class
End Namespace
