' Recalculates three linked values (lf_abs, lf_rel and lf_tau) of one _bpDefaults entry from its T
' and P, then writes them to the form's text boxes. Which of OBox1, OBox2 or OBox3 is checked
' decides which value is taken as the input; the other two are derived from it. Every constant
' comes from PayloadReader at fixed offsets, and every label comes from AppState.Settings.capt or
' TextResources, so the code here fixes only the shape of each formula. Once the input branch
' finishes, lf_tau is rebuilt from lf_abs through a piecewise linear table, and R is derived from
' lf_abs.
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    ''' <summary>
    ''' iEnt selects the _bpDefaults entry. All reads and writes go through the With block on that
    ''' entry, so the caller must have stored the edited unit value in its EinheitSel before
    ''' calling.
    ''' </summary>
    Private Sub StatikVorgaben(ByVal iEnt As Integer)
        Dim f As Single
        ' The caption is read once up front and reused as the title of the limit warning in both
        ' the OBox1 and OBox3 branches.
        Dim Titel As String = AppState.Settings.capt(PayloadReader.ReadInt32(51828))
        With _bpDefaults(iEnt)
            ' Below this pressure threshold nothing is recalculated, and the text boxes keep their
            ' current contents.
            If .P > PayloadReader.ReadSingle(51832) Then
                ' f depends only on T. The OBox3 branch later computes a separate ft from lf_tau
                ' but still uses this f for lf_rel.
                f = InterpolateValue(.T)
                If OBox1.Checked Then
                    ' In the OBox1 branch lf_abs is the input. It is the stored unit value divided
                    ' by the unit's Faktor and a constant. The write-back below multiplies by the
                    ' same two terms in reverse.
                    .lf_abs = .EinheitSel(PayloadReader.ReadInt32(51844)).BPval / .EinheitSel(PayloadReader.ReadInt32(51848)).Faktor / PayloadReader.ReadSingle(51852)
                    ' lf_rel = lf_abs*P/c/(f*(k+lf_abs)) has the same algebraic form as the lf_abs
                    ' formulas further down, solved for the other variable.
                    .lf_rel = .lf_abs * .P / PayloadReader.ReadSingle(51856) / (f * (PayloadReader.ReadDouble(51860) + .lf_abs))
                    ' When f reaches P scaled by a constant, lf_rel is not shown as a number.
                    ' TBox4 receives a fixed resource text instead, and lf_abs is only
                    ' reformatted.
                    If f >= .P / PayloadReader.ReadSingle(51868) Then
                        .EinheitSel(PayloadReader.ReadInt32(51876)).BPval = .lf_abs * .EinheitSel(PayloadReader.ReadInt32(51880)).Faktor * PayloadReader.ReadSingle(51884)
                        TBox3.Text = FormatNumber(.EinheitSel(PayloadReader.ReadInt32(51888)).BPval, .EinheitSel(PayloadReader.ReadInt32(51892)).Dezimal)
                        TBox4.Text = TextResources.GetResource(24862)
                    Else
                        ' lf_rel above the limit triggers a warning. lf_rel is then forced to a
                        ' fixed value, lf_abs is recomputed from it, and lf_tau is set equal to T.
                        If .lf_rel > PayloadReader.ReadSingle(51896) Then
                            Dim caption As String = AppState.Settings.capt(PayloadReader.ReadInt32(51900))
                            Dim message As String = AppState.Settings.capt(PayloadReader.ReadInt32(51904))
                            Dim res As MsgBoxResult = MsgBox(caption & TextResources.GetResource(11756) & message, CType(PayloadReader.ReadInt32(51908), MsgBoxStyle), Titel)
                            .lf_rel = PayloadReader.ReadSingle(51912)
                            .lf_abs = PayloadReader.ReadDouble(51916) * f * .lf_rel / (.P / PayloadReader.ReadSingle(51924) - .lf_rel * f)
                            .lf_tau = .T
                            .EinheitSel(PayloadReader.ReadInt32(51928)).BPval = .lf_abs * .EinheitSel(PayloadReader.ReadInt32(51932)).Faktor * PayloadReader.ReadSingle(51936)
                            TBox3.Text = FormatNumber(.EinheitSel(PayloadReader.ReadInt32(51940)).BPval, .EinheitSel(PayloadReader.ReadInt32(51944)).Dezimal)
                        End If
                        ' The percentage-style display multiplies, adds an offset and truncates
                        ' with Int, so the shown figure is rounded by the offset rather than by
                        ' FormatNumber.
                        TBox4.Text = CStr(AppState.FormatValue(Int(.lf_rel * PayloadReader.ReadSingle(51948) + PayloadReader.ReadDouble(51952))))
                    End If
                ElseIf OBox2.Checked Then
                    ' In the OBox2 branch lf_rel is the input. It is capped first, and TBox4 is
                    ' rewritten only when the cap applied.
                    If .lf_rel > PayloadReader.ReadSingle(51968) Then
                        .lf_rel = PayloadReader.ReadSingle(51972)
                        TBox4.Text = CStr(AppState.FormatValue(Int(.lf_rel * PayloadReader.ReadSingle(51976) + PayloadReader.ReadDouble(51980))))
                    End If
                    ' This derives lf_abs from the possibly capped lf_rel and f. The denominator
                    ' P/c - lf_rel*f shrinks as lf_rel*f approaches P/c.
                    .lf_abs = PayloadReader.ReadDouble(51988) * f * .lf_rel / (.P / PayloadReader.ReadSingle(51996) - .lf_rel * f)
                    .EinheitSel(PayloadReader.ReadInt32(52000)).BPval = .lf_abs * .EinheitSel(PayloadReader.ReadInt32(52004)).Faktor * PayloadReader.ReadSingle(52008)
                    TBox3.Text = FormatNumber(.EinheitSel(PayloadReader.ReadInt32(52012)).BPval, .EinheitSel(PayloadReader.ReadInt32(52016)).Dezimal)
                ElseIf OBox3.Checked Then
                    ' In the OBox3 branch lf_tau is the input. It is read from BPval2 through
                    ' ConvertUnit with the entry's Faktor and a payload flag, then clamped to a
                    ' fixed range and never allowed above T.
                    .lf_tau = AppState.OutputService.ConvertUnit(.EinheitSel(PayloadReader.ReadInt32(52028)).BPval2, .EinheitSel(PayloadReader.ReadInt32(52032)).Faktor, PayloadReader.ReadInt32(52036) <> 0)
                    If .lf_tau > PayloadReader.ReadSingle(52040) Then .lf_tau = PayloadReader.ReadSingle(52044)
                    If .lf_tau < PayloadReader.ReadSingle(52048) Then .lf_tau = PayloadReader.ReadSingle(52052)
                    If .lf_tau > .T Then .lf_tau = .T
                    Dim ft As Single = InterpolateValue(.lf_tau)
                    ' ft is capped at a multiple of P/c before it enters the lf_abs formula, so
                    ' the denominator there uses the capped value.
                    If ft >= .P / PayloadReader.ReadSingle(52056) Then ft = .P / PayloadReader.ReadSingle(52064) * PayloadReader.ReadDouble(52068)
                    ' Unlike the other branches, the lf_rel factor here is a payload constant
                    ' rather than the stored lf_rel.
                    .lf_abs = PayloadReader.ReadDouble(52076) * ft * PayloadReader.ReadDouble(52084) / (.P / PayloadReader.ReadSingle(52092) - PayloadReader.ReadSingle(52096) * ft)
                    .EinheitSel(PayloadReader.ReadInt32(52100)).BPval = .lf_abs * .EinheitSel(PayloadReader.ReadInt32(52104)).Faktor * PayloadReader.ReadSingle(52108)
                    TBox3.Text = FormatNumber(.EinheitSel(PayloadReader.ReadInt32(52112)).BPval, .EinheitSel(PayloadReader.ReadInt32(52116)).Dezimal)
                    ' lf_rel is derived afterwards from the new lf_abs and the T-based f. It then
                    ' goes through the same threshold and limit handling as in the OBox1 branch.
                    .lf_rel = .lf_abs * .P / PayloadReader.ReadSingle(52120) / (f * (PayloadReader.ReadDouble(52124) + .lf_abs))
                    If f >= .P / PayloadReader.ReadSingle(52132) Then
                        TBox3.Text = FormatNumber(.EinheitSel(PayloadReader.ReadInt32(52140)).BPval, .EinheitSel(PayloadReader.ReadInt32(52144)).Dezimal)
                        TBox4.Text = TextResources.GetResource(24862)
                    Else
                        If .lf_rel > PayloadReader.ReadSingle(52148) Then
                            Dim caption As String = AppState.Settings.capt(PayloadReader.ReadInt32(52152))
                            Dim message As String = AppState.Settings.capt(PayloadReader.ReadInt32(52156))
                            Dim res As MsgBoxResult = MsgBox(caption & TextResources.GetResource(11756) & message, _
                                CType(PayloadReader.ReadInt32(52160), MsgBoxStyle), Titel)
                            .lf_rel = PayloadReader.ReadSingle(52164)
                            .lf_abs = PayloadReader.ReadDouble(52168) * f * .lf_rel / (.P / PayloadReader.ReadSingle(52176) - .lf_rel * f)
                            .lf_tau = .T
                            .EinheitSel(PayloadReader.ReadInt32(52180)).BPval = .lf_abs * .EinheitSel(PayloadReader.ReadInt32(52184)).Faktor * PayloadReader.ReadSingle(52188)
                            TBox3.Text = FormatNumber(.EinheitSel(PayloadReader.ReadInt32(52192)).BPval, .EinheitSel(PayloadReader.ReadInt32(52196)).Dezimal)
                        End If
                        TBox4.Text = CStr(AppState.FormatValue(Int(.lf_rel * PayloadReader.ReadSingle(52200) + PayloadReader.ReadDouble(52204))))
                    End If
                End If
                ' f is reused for a different quantity: lf_abs*P/c/(k+lf_abs), which has no
                ' dependence on T. It is the key for the table that follows.
                f = .lf_abs * .P / PayloadReader.ReadSingle(52212) / (PayloadReader.ReadDouble(52216) + .lf_abs)
                ' The thresholds are tested in ascending order, so the first match wins. Below the
                ' first threshold and at or above the last, lf_tau is a fixed value. In between,
                ' 19 bands each apply (f - a)/b plus or minus c with their own constants. The
                ' first three bands subtract the offset; the rest add it.
                If f < PayloadReader.ReadDouble(52224) Then
                    .lf_tau = PayloadReader.ReadSingle(52232)
                ElseIf f < PayloadReader.ReadDouble(52236) Then
                    .lf_tau = (f - PayloadReader.ReadDouble(52244)) / PayloadReader.ReadDouble(52252) - PayloadReader.ReadDouble(52260)
                ElseIf f < PayloadReader.ReadDouble(52268) Then
                    .lf_tau = (f - PayloadReader.ReadDouble(52276)) / PayloadReader.ReadDouble(52284) - PayloadReader.ReadDouble(52292)
                ElseIf f < PayloadReader.ReadDouble(52300) Then
                    .lf_tau = (f - PayloadReader.ReadDouble(52308)) / PayloadReader.ReadDouble(52316) - PayloadReader.ReadDouble(52324)
                ElseIf f < PayloadReader.ReadDouble(52332) Then
                    .lf_tau = (f - PayloadReader.ReadDouble(52340)) / PayloadReader.ReadDouble(52348) + PayloadReader.ReadDouble(52356)
                ElseIf f < PayloadReader.ReadDouble(52364) Then
                    .lf_tau = (f - PayloadReader.ReadDouble(52372)) / PayloadReader.ReadDouble(52380) + PayloadReader.ReadDouble(52388)
                ElseIf f < PayloadReader.ReadDouble(52396) Then
                    .lf_tau = (f - PayloadReader.ReadDouble(52404)) / PayloadReader.ReadDouble(52412) + PayloadReader.ReadDouble(52420)
                ElseIf f < PayloadReader.ReadSingle(52428) Then
                    .lf_tau = (f - PayloadReader.ReadDouble(52432)) / PayloadReader.ReadDouble(52440) + PayloadReader.ReadDouble(52448)
                ElseIf f < PayloadReader.ReadSingle(52456) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52460)) / PayloadReader.ReadDouble(52464) + PayloadReader.ReadDouble(52472)
                ElseIf f < PayloadReader.ReadSingle(52480) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52484)) / PayloadReader.ReadDouble(52488) + PayloadReader.ReadDouble(52496)
                ElseIf f < PayloadReader.ReadSingle(52504) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52508)) / PayloadReader.ReadDouble(52512) + PayloadReader.ReadDouble(52520)
                ElseIf f < PayloadReader.ReadSingle(52528) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52532)) / PayloadReader.ReadDouble(52536) + PayloadReader.ReadDouble(52544)
                ElseIf f < PayloadReader.ReadSingle(52552) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52556)) / PayloadReader.ReadSingle(52560) + PayloadReader.ReadSingle(52564)
                ElseIf f < PayloadReader.ReadSingle(52568) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52572)) / PayloadReader.ReadDouble(52576) + PayloadReader.ReadDouble(52584)
                ElseIf f < PayloadReader.ReadSingle(52592) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52596)) / PayloadReader.ReadDouble(52600) + PayloadReader.ReadDouble(52608)
                ElseIf f < PayloadReader.ReadSingle(52616) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52620)) / PayloadReader.ReadSingle(52624) + PayloadReader.ReadSingle(52628)
                ElseIf f < PayloadReader.ReadSingle(52632) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52636)) / PayloadReader.ReadSingle(52640) + PayloadReader.ReadSingle(52644)
                ElseIf f < PayloadReader.ReadSingle(52648) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52652)) / PayloadReader.ReadSingle(52656) + PayloadReader.ReadSingle(52660)
                ElseIf f < PayloadReader.ReadSingle(52664) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52668)) / PayloadReader.ReadDouble(52672) + PayloadReader.ReadDouble(52680)
                ElseIf f < PayloadReader.ReadSingle(52688) Then
                    .lf_tau = (f - PayloadReader.ReadSingle(52692)) / PayloadReader.ReadSingle(52696) + PayloadReader.ReadSingle(52700)
                Else
                    .lf_tau = PayloadReader.ReadSingle(52704)
                End If
                ' The table result overwrites BPval2, including the value the user typed in the
                ' OBox3 branch, so the displayed lf_tau always reflects lf_abs.
                .EinheitSel(PayloadReader.ReadInt32(52708)).BPval2 = AppState.OutputService.ConvertUnit(.lf_tau, .EinheitSel(PayloadReader.ReadInt32(52712)).Faktor, PayloadReader.ReadInt32(52716) <> 0)
                ' The displayed lf_tau is formatted from the entry at _selectedIndex using that
                ' entry's Dezimal setting.
                TBox5.Text = FormatNumber(_bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(52720)).BPval2, _bpDefaults(_selectedIndex).EinheitSel(PayloadReader.ReadInt32(52724)).Dezimal)
                ' R is a rational function of lf_abs, (a*lf_abs + b)/(lf_abs + c), with all three
                ' constants from the payload.
                .R = (.lf_abs * PayloadReader.ReadSingle(52728) + PayloadReader.ReadSingle(52732)) / (.lf_abs + PayloadReader.ReadSingle(52736))
                ' R is multiplied, offset, truncated with Int and divided again, which rounds it
                ' to a fixed step before it is formatted into TBox1.
                TBox1.Text = CStr(AppState.FormatValue(Int(.R * PayloadReader.ReadSingle(52740) + PayloadReader.ReadDouble(52744)) / PayloadReader.ReadDouble(52752)))
            End If
        End With
    End Sub
End Class
End Namespace
