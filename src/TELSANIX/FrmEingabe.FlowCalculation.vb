' Calculates the operating volume flow, pressure losses and gas density for the selected entry of
' _bpDefaults from the values typed into the form. The selected units are converted to base units,
' and the ideal gas law or the standard-atmosphere barometric formula fills in whichever of
' pressure, temperature, density or altitude is not entered. When dust loading is active, the
' calculation repeats so that the dust pressure loss can use the flow and density from the pass
' before. The results are written back to the unit slots, the text boxes and four result labels.
Imports Ventilation

Namespace TELSANIX
Partial Class FrmEingabe
    Inherits System.Windows.Forms.Form

    ' Unit slots of the values used below (the order of the unit table).
    Private Const c14Geschw_Vol_Strom As Integer = 0
    Private Const c30Druck_ref As Integer = 0
    Private Const c8Druckdifferenz As Integer = 1
    Private Const c5Druckverlust1 As Integer = 1
    Private Const c6Druckverlust2 As Integer = 1
    Private Const c16Dichte As Integer = 2
    Private Const c15Temperatur As Integer = 3
    Private Const c12ABSDruck As Integer = 4
    Private Const c2Höhe As Integer = 5

    Private Sub Volumenstrom_Berechnen_Normal(ByVal i As Integer) 'Berechnung Standard
        Dim dP As Single
        Dim dPStaub As Single
        Dim dP_SS_dPStaub As Single
        Dim dPEinheitString As String = ""
        ' The flag is cleared on each call; it is set inside the loop to stop the iteration.
        _flagState2 = False
        Dim i1 As Integer
        Dim i2 As Integer
        With _bpDefaults(i)
            ' With dust enabled there are up to 21 passes (0 to 20); without dust there is exactly
            ' one.
            If .PStaub Then i2 = 20 Else i2 = 0
            For i1 = 0 To i2
                ' The dust loss is cleared on every pass, so pass 0 always runs without dust.
                .dpv2 = 0       'wert aus setzen
                If i1 > 0 Then 'Staubkonzentration berücksichtigen
                    ' From pass 1 on, Konz gets the Vol and dPStaub computed in the previous pass,
                    ' which is what makes the loop an iteration.
                    dP = AppState.OutputService.Konz(.Staub, .MStaub, .Vol, dPStaub)
                    .dpv2 = (.EinheitSel(c5Druckverlust1).BPval + .EinheitSel(c6Druckverlust2).BPval2) * dP
                End If
                ' Dividing by Faktor turns the displayed unit into the base unit; multiplying by
                ' it, as below, converts back for display.
                .dP = .EinheitSel(c8Druckdifferenz).BPval / .EinheitSel(c8Druckdifferenz).Faktor
                .dpv1 = .EinheitSel(c5Druckverlust1).BPval2 / .EinheitSel(c5Druckverlust1).Faktor
                .dpv2 = .dpv2 / .EinheitSel(c6Druckverlust2).Faktor    'Druckverluste in Pa
                .Rho = .EinheitSel(c16Dichte).BPval / .EinheitSel(c16Dichte).Faktor
                ' Temperature goes through ConvertUnit rather than a plain division; False
                ' converts from the display unit and True (further down) converts back.
                .T = AppState.OutputService.ConvertUnit(.EinheitSel(c15Temperatur).BPval, .EinheitSel(c15Temperatur).Faktor, False)
                .P = .EinheitSel(c12ABSDruck).BPval / .EinheitSel(c12ABSDruck).Faktor
                .h = .EinheitSel(c2Höhe).BPval / .EinheitSel(c2Höhe).Faktor

                ' In mode 0 the density is always derived from P and T. Pressure comes from
                ' altitude only when the temperature and altitude boxes are enabled; otherwise
                ' altitude is forced to 0.
                If CBox1.SelectedIndex = 0 Then
                    If TBox14.Enabled = True And TBox16.Enabled = True Then
                        ' Standard-atmosphere barometric formula in hPa, then times 100 for Pa;
                        ' for example, h = 1000 m gives about 898.7 hPa, that is 89875 Pa.
                        .P = 1013.25 * ((288.15 - 6.5 * .h / 1000) / 288.15) ^ 5.255 * 100
                        .EinheitSel(c12ABSDruck).BPval = .P * .EinheitSel(c12ABSDruck).Faktor
                        TBox15.Text = CStr(Math.Round(.P * .EinheitSel(c12ABSDruck).Faktor, .EinheitSel(c12ABSDruck).Dezimal))
                    Else
                        .h = 0
                        .EinheitSel(c2Höhe).BPval = .h * .EinheitSel(c2Höhe).Faktor
                        TBox16.Text = CStr(CSng(.h))
                    End If
                    .Rho = .P / (.R * (273.15F + .T))
                    .EinheitSel(c16Dichte).BPval = .Rho * .EinheitSel(c16Dichte).Faktor
                    TBox11.Text = CStr(Math.Round(.Rho * .EinheitSel(c16Dichte).Faktor, .EinheitSel(c16Dichte).Dezimal))
                Else
                    ' Which pair of boxes is enabled decides which quantity is derived; the first
                    ' matching pair wins.
                    If TBox11.Enabled = True And TBox14.Enabled = True Then      'Rho Direkt 
                        .h = 0
                        .EinheitSel(c2Höhe).BPval = .h * .EinheitSel(c2Höhe).Faktor
                        TBox16.Text = CStr(CSng(.h))
                        .P = .Rho * .R * (273.15F + .T)
                        .EinheitSel(c12ABSDruck).BPval = .P * .EinheitSel(c12ABSDruck).Faktor
                        TBox15.Text = CStr(Math.Round(.P * .EinheitSel(c12ABSDruck).Faktor, .EinheitSel(c12ABSDruck).Dezimal))
                    ElseIf TBox11.Enabled = True And TBox15.Enabled = True Then
                        .h = 0
                        .EinheitSel(c2Höhe).BPval = .h * .EinheitSel(c2Höhe).Faktor
                        TBox16.Text = CStr(CSng(.h))
                        .T = .P / (.Rho * .R) - 273.15F
                        .EinheitSel(c15Temperatur).BPval = AppState.OutputService.ConvertUnit(.T, .EinheitSel(c15Temperatur).Faktor, True)
                        TBox14.Text = CStr(Math.Round(.EinheitSel(c15Temperatur).BPval, .EinheitSel(c15Temperatur).Dezimal))
                    ElseIf TBox14.Enabled = True And TBox15.Enabled = True Then      'Temp. Direkt
                        .h = 0
                        .EinheitSel(c2Höhe).BPval = .h * .EinheitSel(c2Höhe).Faktor
                        TBox16.Text = CStr(CSng(.h))
                        .Rho = .P / (.R * (273.15F + .T))
                        .EinheitSel(c16Dichte).BPval = .Rho * .EinheitSel(c16Dichte).Faktor
                        TBox11.Text = CStr(Math.Round(.Rho * .EinheitSel(c16Dichte).Faktor, .EinheitSel(c16Dichte).Dezimal))
                    ElseIf TBox14.Enabled = True And TBox16.Enabled = True Then
                        .P = 1013.25 * ((288.15 - 6.5 * .h / 1000) / 288.15) ^ 5.255 * 100
                        .EinheitSel(c12ABSDruck).BPval = .P * .EinheitSel(c12ABSDruck).Faktor
                        TBox15.Text = CStr(Math.Round(.P * .EinheitSel(c12ABSDruck).Faktor, .EinheitSel(c12ABSDruck).Dezimal))
                        .Rho = .P / (.R * (273.15F + .T))
                        .EinheitSel(c16Dichte).BPval = .Rho * .EinheitSel(c16Dichte).Faktor
                        TBox11.Text = CStr(Math.Round(.Rho * .EinheitSel(c16Dichte).Faktor, .EinheitSel(c16Dichte).Dezimal))
                    End If
                End If
                ' This is the density at 101325 Pa and 0 °C with the entry's gas constant, used as
                ' the reference for "Nm³" units.
                Dim Luftdichte As Single = 101325 / .R / 273.15F 'Luftdichte berechnen für den Staubdruck weiter unten
                If .PStaub Then
                    ' The run is stopped when the net pressure is zero or negative, or when the
                    ' summed losses exceed 250.
                    If (.P - .SS / 100 * (.dP + .dpv2) - .dpv1 <= 0) Or (.dP + .dpv2 + .dpv1 > 250) Then _flagState2 = True
                End If
                dP_SS_dPStaub = .P - .SS / 100 * (.dP + .dpv2) - .dpv1   'hier SS zufügen

                ' dPStaub is the operating density: net pressure divided by R times the absolute
                ' temperature.
                dPStaub = dP_SS_dPStaub / (.R * (273.15F + .T))
                ' Standard volume units are scaled by reference density over operating density;
                ' "mÄq" values are divided by the operating density; other units are taken as
                ' entered.
                If InStr(.EinheitSel(c14Geschw_Vol_Strom).Kürzel, "Nm³") > 0 Then
                    .Vol = .EinheitSel(c14Geschw_Vol_Strom).BPval * Luftdichte / dPStaub   'Geschwindigkeit aus Standartdruck umrechnen
                ElseIf InStr(.EinheitSel(c14Geschw_Vol_Strom).Kürzel, "mÄq") > 0 Then
                    .Vol = .EinheitSel(c14Geschw_Vol_Strom).BPval / dPStaub
                Else
                    .Vol = .EinheitSel(c14Geschw_Vol_Strom).BPval
                End If
                .Vol = .Vol / .EinheitSel(c14Geschw_Vol_Strom).Faktor
                ' The loop ends once the formatted density repeats between passes, which is
                ' treated as converged.
                If dPEinheitString = Format(dPStaub, "mmWs") Then Exit For
                dPEinheitString = Format(dPStaub, "mmWs")
                If _flagState2 Then Exit For
            Next i1
            ' Flow is shown per hour (×3600) and rounded to two decimals.
            LblErg1.Text = "" & Trim(Str(Int(.Vol * 3600 * 100 + 0.5) / 100)) & ""
            ' Losses in Pa are shown in hPa with one decimal.
            LblErg2.Text = "" & Trim(Str(Int((.dP + .dpv2) / 100 * 10 + 0.5) / 10)) & ""
            LblErg3.Text = "" & Trim(Str(Int(dPStaub * 1000 + 0.5) / 1000)) & ""
            ' Net pressure is rounded to whole Pa, then divided by 100, so it is shown in hPa with
            ' two decimals.
            LblErg4.Text = "" & Trim(Str(Int(dP_SS_dPStaub + 0.5) / 100)) & ""
        End With
        CmdCalc.Enabled = True        'button für Berechnung aktivieren
    End Sub

End Class
End Namespace
