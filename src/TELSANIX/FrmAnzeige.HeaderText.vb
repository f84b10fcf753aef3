' Builds the texts this form shows from the shared AppState and places the form on screen.
' BuildWindowCaption sets the form text from one operating point, then composes a label text from
' the point at MaxPointIndex: units, a pressure flag, an inlet flag, the SS value and the medium.
' RestoreWindowLayout writes three FrmInfo entries, then sizes the form and positions it from the
' screen bounds. InitProjectHeader loads project data and creates header objects that AppState
' shares. OnLoadCheckProject calls BuildWindowCaption only when ShowPreview is set, so
' OperatingPoints and MaxPointIndex must already be filled by then.
Imports Ventilation

Namespace TELSANIX
    Partial Public Class FrmAnzeige
        Inherits Form

        ''' <summary>
        ''' Sets two texts. The form text is set at the end of the first With block; the label from
        ''' SingletonHolder050.GetLabel is set only at the very end. The label text is built by
        ''' passing one running string through ReplaceText and FormatText in turn, so the order of
        ''' the steps decides the order of the parts.
        ''' </summary>
        Private Sub BuildWindowCaption()
            DisplayPanel.ArrangeItems(AppState.MaxPointIndex)
            Dim caption As String
            ' This operating point is chosen by a stored index and can differ from the
            ' MaxPointIndex point that the second block and ArrangeItems use.
            With AppState.OperatingPoints(PayloadReader.ReadInt32(9468)).Vorgabe
                ' The array length and every slot index come from PayloadReader. Any slot left
                ' unassigned stays Nothing when the parts are joined.
                Dim headerParts As String() = New String(PayloadReader.ReadInt32(9472) - 1) {}
                headerParts(PayloadReader.ReadInt32(9476)) = AppState.Settings.capt(PayloadReader.ReadInt32(9480))
                headerParts(PayloadReader.ReadInt32(9484)) = TextResources.GetResource(6447)
                headerParts(PayloadReader.ReadInt32(9488)) = .BAUREIHE
                headerParts(PayloadReader.ReadInt32(9492)) = TextResources.GetResource(6188)
                headerParts(PayloadReader.ReadInt32(9496)) = .BAUFORM
                headerParts(PayloadReader.ReadInt32(9500)) = TextResources.GetResource(6188)
                ' Freq is converted before it is formatted, so the title shows the converted value
                ' rather than the raw one.
                headerParts(PayloadReader.ReadInt32(9504)) = TextFormatter.FormatValue(SingletonHolder133.ConvertValue(.Freq))
                headerParts(PayloadReader.ReadInt32(9508)) = TextResources.GetResource(6452)
                LumenToken.SetFormText(Me, Sentinel073.JoinTexts(headerParts))
            End With
            With AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe
                Dim pointParts As String() = New String(PayloadReader.ReadInt32(9512) - 1) {}
                pointParts(PayloadReader.ReadInt32(9516)) = TextResources.GetResource(6188)
                pointParts(PayloadReader.ReadInt32(9520)) = AppState.Settings.capt(PayloadReader.ReadInt32(9524))
                pointParts(PayloadReader.ReadInt32(9528)) = TextResources.GetResource(6188)
                pointParts(PayloadReader.ReadInt32(9532)) = TextFormatter.FormatValue(SingletonHolder133.ConvertValue(AppState.MaxPointIndex))
                pointParts(PayloadReader.ReadInt32(9536)) = TextResources.GetResource(6459)
                caption = Sentinel073.JoinTexts(pointParts)
                caption = HandleSlot012.ReplaceText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9540)), TextResources.GetResource(6464))
                caption = SelfHolder110.FormatText(caption, ObjectConverter.FormatObject(.EinheitSel(PayloadReader.ReadInt32(9544)).BPval, TextResources.GetResource(6471)))
                caption = HandleSlot012.ReplaceText(caption, TextResources.GetResource(6188), AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.EinheitSel(PayloadReader.ReadInt32(9548)).Kürzel)
                caption = SelfHolder110.FormatText(caption, TextResources.GetResource(1224))
                ' ptot only chooses which settings caption is replaced. The rest of the pattern is
                ' the same in both branches.
                If .ptot Then
                    caption = HandleSlot012.ReplaceText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9552)), TextResources.GetResource(6464))
                Else
                    caption = HandleSlot012.ReplaceText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9556)), TextResources.GetResource(6464))
                End If
                caption = SelfHolder110.FormatText(caption, ObjectConverter.FormatObject(.EinheitSel(PayloadReader.ReadInt32(9560)).BPval, TextResources.GetResource(6471)))
                caption = HandleSlot012.ReplaceText(caption, TextResources.GetResource(6188), AppState.OperatingPoints(AppState.MaxPointIndex).Vorgabe.EinheitSel(PayloadReader.ReadInt32(9564)).Kürzel)
                caption = SelfHolder110.FormatText(caption, TextResources.GetResource(1224))
                ' Freiansaug chooses which of two settings captions is appended.
                If .Freiansaug Then
                    caption = SelfHolder110.FormatText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9568)))
                Else
                    caption = SelfHolder110.FormatText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9572)))
                End If
                caption = SelfHolder110.FormatText(caption, TextResources.GetResource(1224))
                ' SS is tested for exact Single equality against two stored values. Any other
                ' value, including one that differs only by rounding, takes the Else branch and is
                ' written out as a number.
                If .SS = PayloadReader.ReadSingle(9576) Then
                    caption = SelfHolder110.FormatText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9580)))
                ElseIf .SS = PayloadReader.ReadSingle(9584) Then
                    caption = SelfHolder110.FormatText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9588)))
                Else
                    Dim sideParts As String() = New String(PayloadReader.ReadInt32(9592) - 1) {}
                    ' The current caption goes into one slot, so the join keeps everything built
                    ' so far and adds the caption, the number and the unit text.
                    sideParts(PayloadReader.ReadInt32(9596)) = caption
                    sideParts(PayloadReader.ReadInt32(9600)) = AppState.Settings.capt(PayloadReader.ReadInt32(9604))
                    sideParts(PayloadReader.ReadInt32(9608)) = TextResources.GetResource(6188)
                    sideParts(PayloadReader.ReadInt32(9612)) = ObjectConverter.FormatObject(.SS, TextResources.GetResource(5109))
                    sideParts(PayloadReader.ReadInt32(9616)) = TextFormatter.FormatValue(AppState.Settings.capt(PayloadReader.ReadInt32(9620)))
                    caption = Sentinel073.JoinTexts(sideParts)
                End If
                caption = SelfHolder110.FormatText(caption, TextResources.GetResource(1224))
                If .Medium = PayloadReader.ReadInt32(9624) Then
                    caption = SelfHolder110.FormatText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9628)))
                ElseIf .Medium = PayloadReader.ReadInt32(9632) Then
                    caption = SelfHolder110.FormatText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9636)))
                ElseIf .Medium = PayloadReader.ReadInt32(9640) Then
                    caption = SelfHolder110.FormatText(caption, AppState.Settings.capt(PayloadReader.ReadInt32(9644)))
                End If
            End With
            ' The label receives the caption only here, after every step above has run.
            GaleVault.SetLabelText(SingletonHolder050.GetLabel(Me), caption)
        End Sub

        Private Sub OnEmptyHandlerOne(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        ''' <summary>
        ''' Overwrites three FrmInfo entries with fixed names and bounds, then applies a window
        ''' state and a size to this form before positioning it.
        ''' </summary>
        Private Sub RestoreWindowLayout(ByVal sender As Object, ByVal e As EventArgs)
            With AppState.Settings.FrmInfo(PayloadReader.ReadInt32(9648))
                .Name = TextResources.GetResource(6480)
                .Top = PayloadReader.ReadInt32(9652)
                .Left = PayloadReader.ReadInt32(9656)
                .Width = PayloadReader.ReadInt32(9660)
                .Height = PayloadReader.ReadInt32(9664)
            End With
            With AppState.Settings.FrmInfo(PayloadReader.ReadInt32(9668))
                .Name = TextResources.GetResource(6501)
                .Top = PayloadReader.ReadInt32(9672)
                .Left = PayloadReader.ReadInt32(9676)
                .Width = PayloadReader.ReadInt32(9680)
                .Height = PayloadReader.ReadInt32(9684)
            End With
            With AppState.Settings.FrmInfo(PayloadReader.ReadInt32(9688))
                .Name = TextResources.GetResource(6516)
                .Top = PayloadReader.ReadInt32(9692)
                .Left = PayloadReader.ReadInt32(9696)
                .Width = PayloadReader.ReadInt32(9700)
                .Height = PayloadReader.ReadInt32(9704)
            End With
            IrisVault.SetWindowState(Me, CType(PayloadReader.ReadInt32(9708), FormWindowState))
            WidthSetter.SetWidth(Me, PayloadReader.ReadInt32(9712))
            DualHolder01.ApplyValue(Me, PayloadReader.ReadInt32(9716))
            Dim area As Rectangle = BoundsReader.GetBounds(SelfHolder147.GetScreen())
            ' Top is (screen area height − form height) divided by a stored double, then rounded
            ' and truncated with Fix. A form taller than the area gives a negative value.
            SelfHolder104.ApplyValue(Me, CInt(Fix(SingletonHolder1222.RoundValue((EmberLantern.GetHeight(area) - HandleSlot092.GetHeight(Me)) / PayloadReader.ReadDouble(9720)))))
            ' The bounds are read again before the horizontal step, which uses the same formula
            ' with the widths.
            area = BoundsReader.GetBounds(SelfHolder147.GetScreen())
            LeftSetter.SetLeft(Me, CInt(Fix(SingletonHolder1222.RoundValue((AreaWidthReader.GetWidth(area) - SingletonHolder0992.GetWidth(Me)) / PayloadReader.ReadDouble(9728)))))
        End Sub

        Private Sub OnEmptyHandlerTwo(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Private Sub OnLoadCheckProject(ByVal sender As Object, ByVal e As EventArgs)
            ' The project list form is activated before either label text is set.
            InstanceHolder078.Activate(My.Forms.ProjectListForm)
            If AppState.ShowPreview Then
                ' The label is built from two columns of one row of a FanDataSet table, with a
                ' resource text between them. The joined result is then converted before it is
                ' shown.
                GaleVault.SetLabelText(Elm2.GetLabel(Me), TextConverter.ConvertText(Sentinel1214.JoinValues(Sentinel1214.JoinValues(RowReader.GetItem(SingletonHolder0582.GetRow(Sentinel1274.GetRows(Gravel.GetTable(SentinelHolder065.GetTables(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(9736)), TextResources.GetResource(6562)), TextResources.GetResource(3343)), RowReader.GetItem(SingletonHolder0582.GetRow(Sentinel1274.GetRows(Gravel.GetTable(SentinelHolder065.GetTables(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(9740)), TextResources.GetResource(6589)))))
                BuildWindowCaption()
            Else
                ' When there is no preview, the label shows only the translated fallback text, and
                ' BuildWindowCaption is not called.
                GaleVault.SetLabelText(Elm2.GetLabel(Me), AppState.TranslateText(TextResources.GetResource(5075)))
            End If
        End Sub

        Private Sub InitProjectHeader(ByVal sender As Object, ByVal e As EventArgs)
            ' Nothing below runs unless LoadProjectData returns True. Otherwise all state stays as
            ' it was.
            If ProjectOperations.LoadProjectData() Then
                AppState.ShowPreview = PayloadReader.ReadInt32(9744) <> 0
                AppState.ActiveFan.Kopfdaten = New RVent2.obj_Kopfdaten
                ' Both text arrays are sized from PayloadReader, and their entries stay Nothing
                ' until they are filled.
                AppState.ActiveFan.Kopfdaten.Kopftext = New String(PayloadReader.ReadInt32(9748) - 1) {}
                AppState.ActiveFan.Kopfdaten.BPtext = New String(PayloadReader.ReadInt32(9752) - 1) {}
                AppState.HeaderData = AppState.ActiveFan.Kopfdaten
                Salvia.LoadHeader(AppState.ProjectService, AppState.FanDataSet, AppState.ActiveSeriesIndex, AppState.CurrentUserData)
                ' This reads the same table that OnLoadCheckProject uses, once LoadHeader has been
                ' given the dataset, series index and user data.
                Dim row As DataRow = SingletonHolder0582.GetRow(Sentinel1274.GetRows(Gravel.GetTable(SentinelHolder065.GetTables(AppState.FanDataSet), TextResources.GetResource(6545))), PayloadReader.ReadInt32(9756))
                ' One column is formatted with a resource format. A resource placeholder in it is
                ' then replaced by the text of a second column.
                AppState.ActiveFan.Kopfdaten.Kopftext(PayloadReader.ReadInt32(9760)) = HandleSlot012.ReplaceText(ObjectConverter.FormatObject(ObjectValueGetter.GetValue(RowReader.GetItem(row, TextResources.GetResource(6596))), TextResources.GetResource(6607)), TextResources.GetResource(6610), CedarLedger.ToText(RowReader.GetItem(row, TextResources.GetResource(6617))))
                row = Nothing
                ' Unlike the non-preview branch of OnLoadCheckProject, this shows the resource
                ' text without passing it through TranslateText.
                GaleVault.SetLabelText(Elm2.GetLabel(Me), TextResources.GetResource(5075))
                ' A new ProjectFan replaces any earlier one each time the project loads.
                AppState.ProjectFan = New RVent2.obj_ProjektVentilator
            End If
        End Sub

    End Class
End Namespace
