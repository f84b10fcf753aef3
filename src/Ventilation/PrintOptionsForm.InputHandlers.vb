' Event handlers for a print-options form that move values between its controls and the active fan
' held in AppState. Motor fields are matched to controls in MotorPanel by comparing each control's
' Tag with resource strings. They are written to the controls with Format and read back with
' TextToDouble. Other handlers open further dialogs, and a change of the motor's article number
' triggers a recalculation through the characteristic editor and a refill of the parameter rows.
Namespace Ventilation
Partial Friend Class PrintOptionsForm
    Inherits System.Windows.Forms.Form

#Region " Menüleiste "
    ''' <summary>
    ''' Selects the installed printer whose name exactly equals SecondComboBox.Text. If no name
    ''' matches, the PrinterSettings object keeps its default printer.
    ''' </summary>
    Private Sub SelectDefaultPrinter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objPrint As New System.Drawing.Printing.PrinterSettings
        Dim Druckername As String
        For Each Druckername In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            If Druckername = SecondComboBox.Text Then
                objPrint.PrinterName = Druckername
                Exit For
            End If
        Next Druckername
        If objPrint.IsValid Then
            Dim Auflösung As System.Drawing.Printing.PrinterResolution
            Dim Seitengröße As System.Drawing.Printing.PaperSize
            With objPrint
                For Each Auflösung In .PrinterResolutions
                Next Auflösung
                For Each Seitengröße In .PaperSizes
                Next Seitengröße
            End With
        End If
    End Sub

    Private Sub UpdateRotationSpeed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Does nothing until _isInitialized is True.
        If _isInitialized = True Then
            ' When checked, MainForm3 is shown modally. When unchecked, nDrehz of the operating
            ' point indexed by BP1 is set to 10.
            If KennNReiheCheck.Checked Then
                My.Forms.MainForm3.ShowDialog()
            Else
                AppState.ActiveFan.BP(AppState.ActiveFan.BP1).Kennlinienwerte.KennlinienwerteNReihe.nDrehz = 10
            End If
        End If
    End Sub

    Private Sub OnConfirmClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Shows SettingsForm modally, so the handler returns only after that dialog closes.
        Dim tid As DialogResult = My.Forms.SettingsForm.ShowDialog()
    End Sub

#End Region

    Private Sub OnArticleNumberChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only when an article number is set. It is saved before VentilatorForm opens so that
        ' a change made in that dialog can be detected afterwards.
        If AppState.ActiveFan.Motor.Artikelnr <> "" Then
            Dim aktMotor As String = AppState.ActiveFan.Motor.Artikelnr
            My.Forms.VentilatorForm.ShowDialog()
            ' On a change, IsFirstRun is cleared and the editor recalculates before the parameter
            ' rows are refilled.
            If aktMotor <> AppState.ActiveFan.Motor.Artikelnr Then
                AppState.IsFirstRun = False
                _characteristicEditor.OnRecalculate(Nothing, Nothing)
                FillParameterRows()
            End If
        End If
    End Sub

    Private Sub UpdateEnabledState(ByVal sender As Object, ByVal e As System.EventArgs)
        ' SecondComboBox is usable only while PrinterChoiceCheck is checked.
        SecondComboBox.Enabled = PrinterChoiceCheck.Checked
    End Sub

    Private Sub ReadMotorValuesFromControls(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim FreigabeKontrollrechnungFenster As Control
        ' Resource strings 11440, 11455 and 11470 act as Tag keys for power, rated speed and
        ' weight. A control whose Tag matches none of them is left unchanged.
        For Each FreigabeKontrollrechnungFenster In MotorPanel.Controls
            If CStr(FreigabeKontrollrechnungFenster.Tag) = TextResources.GetResource(11440) Then
                FreigabeKontrollrechnungFenster.Text = Format(AppState.ActiveFan.Motor.Leistung, TextResources.GetResource(10484))
            ElseIf CStr(FreigabeKontrollrechnungFenster.Tag) = TextResources.GetResource(11455) Then
                FreigabeKontrollrechnungFenster.Text = Format(AppState.ActiveFan.Motor.Nenndrehzahl, TextResources.GetResource(561))
            ElseIf CStr(FreigabeKontrollrechnungFenster.Tag) = TextResources.GetResource(11470) Then
                FreigabeKontrollrechnungFenster.Text = Format(AppState.ActiveFan.Motor.Gewicht, TextResources.GetResource(561))
            End If
        Next FreigabeKontrollrechnungFenster
    End Sub

    Private Sub ApplyControlsToMotor(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim FreigabeKontrollrechnungFenster As Control
        ' Reverses ReadMotorValuesFromControls with the same Tag keys, parsing each matched
        ' control's text with TextToDouble.
        For Each FreigabeKontrollrechnungFenster In MotorPanel.Controls
            If CStr(FreigabeKontrollrechnungFenster.Tag) = TextResources.GetResource(11440) Then
                AppState.ActiveFan.Motor.Leistung = AppState.TextToDouble(FreigabeKontrollrechnungFenster.Text)
            ElseIf CStr(FreigabeKontrollrechnungFenster.Tag) = TextResources.GetResource(11455) Then
                AppState.ActiveFan.Motor.Nenndrehzahl = AppState.TextToDouble(FreigabeKontrollrechnungFenster.Text)
            ElseIf CStr(FreigabeKontrollrechnungFenster.Tag) = TextResources.GetResource(11470) Then
                AppState.ActiveFan.Motor.Gewicht = AppState.TextToDouble(FreigabeKontrollrechnungFenster.Text)
            End If
        Next FreigabeKontrollrechnungFenster
    End Sub

    Public Sub LoadMotor(ByRef obj_Motor As RVent2.obj_Motor, ByVal strFiliale As String)
        ' Builds the article number by placing strFiliale between two resource strings. The
        ' looked-up motor replaces the caller's reference through the ByRef parameter.
        Dim strArtikelnr As String = TextResources.GetResource(11485) & strFiliale & TextResources.GetResource(3032)
        Dim obj As RVent2.obj_Motor = Nothing
        AppState.OutputService.GetMotorNachArtikelnr(obj, strArtikelnr, AppState.PathSettings)
        obj_Motor = obj
    End Sub

    Private Sub FillBPData(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim BP_Zähler As Integer
        ' Each operating point from 1 to PointCount gets the same four input values, and
        ' BerechneBP runs for that point right after its data are set. If PointCount is below 1,
        ' no point changes.
        For BP_Zähler = 1 To AppState.PointCount
            With AppState.ActiveFan.BP(BP_Zähler).Daten
                .dL_BP = AppState.TextToDouble(Input1TextBox.Text)
                .dL_Rho = AppState.TextToDouble(Input2TextBox.Text)
                .dL_N = AppState.TextToDouble(Input3TextBox.Text)
                .dL_Dr = AppState.TextToDouble(Input4TextBox.Text)
                AppState.OutputService.BerechneBP(AppState.ActiveFan, BP_Zähler)
            End With
        Next BP_Zähler
        ' Refreshes the controls once, after all points have been recalculated.
        Call FillControlValues()
    End Sub

End Class
End Namespace
