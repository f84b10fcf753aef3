Imports RVent2.MConstantes

Namespace Ventilation
Partial Module ConsoleMaterials

    ''' <summary>
    ''' Fills the results grid of the design form (name, value, unit; ConfigureGrid sets its three
    ''' columns first) with the compare fan's type, operating data and the masses of its parts, and
    ''' ends with the weight rows (see RefreshTotals).
    ''' </summary>
    Public Sub RefreshGrid()
        Cedar.Invoke(My.Forms.ItemListForm).Rows.Clear()
        With AppState.CompareFan
            AddFormattedColumn(AppState.Settings.capt(900), .Vorgabe.TYP)
            AddFormattedColumn(AppState.Settings.capt(901), Zahl(.Vorgabe.V1 * 3600D), "m³/h")
            AddFormattedColumn(AppState.Settings.capt(902), Zahl(.Vorgabe.dPt), "Pa")
            AddFormattedColumn(AppState.Settings.capt(903), Zahl(.Vorgabe.Nb), "1/min")
            AddFormattedColumn(AppState.Settings.capt(904), Zahl(.LufttechnischeDaten.PM), "kW")
            AddFormattedColumn(AppState.Settings.capt(905), Zahl(.Laufrad.Gewicht.m_Lr), "kg")
            AddFormattedColumn(AppState.Settings.capt(906), Zahl(.Laufrad.Gewicht.I_Lr), "kg m²")
            AddFormattedColumn(AppState.Settings.capt(907), Zahl(.Welle.m), "kg")
            AddFormattedColumn(AppState.Settings.capt(908), Zahl(.Gehäuse.Gewicht.m_Geh), "kg")
            AddFormattedColumn(AppState.Settings.capt(909), Zahl(.Ansaugkasten.Masse.m), "kg")
            AddFormattedColumn(AppState.Settings.capt(910), Zahl(Konsolenmasse(AppState.CompareFan)), "kg")
            AddFormattedColumn(AppState.Settings.capt(911), Zahl(CDec(.Motor.Gewicht)), "kg")
        End With
        AddWeightRows()
    End Sub

    ''' <summary>
    ''' Renews the two weight rows at the end of the results grid: the entered weight
    ''' (Vorgabe.Gewicht) and the total mass of the fan with it. A grid without them is filled
    ''' whole.
    ''' </summary>
    Public Sub RefreshTotals()
        Dim grid As DataGridView = Cedar.Invoke(My.Forms.ItemListForm)
        If grid.Rows.Count < 2 Then
            RefreshGrid()
            Return
        End If
        grid.Rows.RemoveAt(grid.Rows.Count - 1)
        grid.Rows.RemoveAt(grid.Rows.Count - 1)
        AddWeightRows()
    End Sub

    ''' <summary>
    ''' Shows the results of the curves the fan was calculated with: the results grid.
    ''' </summary>
    Public Sub select_courbes()
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Reads the materials and types of the console table (FillWeightReport) back from the
    ''' report grid into CompareFan.Konsole, as LoadMaterials does for the impeller and
    ''' LoadMaterials2 for the housing.
    ''' </summary>
    Public Sub ApplyMaterialNames()
        Dim grid As DataGridView = SentinelHolder051.Invoke(My.Forms.ItemListForm)
        With AppState.CompareFan.Konsole.Gewicht
            .Mat_Kon = KonsolenText(grid, SZ_EX_Config02, SZ_EX_ConfigGew)
            .Mat_GRahmen = KonsolenText(grid, SZ_EX_Config05, SZ_EX_ConfigGew)
            .Typ_GRahmen = KonsolenText(grid, SZ_EX_Config05, SZ_EX_ConfigQu)
            .Mat_ZGRahmen = KonsolenText(grid, SZ_EX_Config06, SZ_EX_ConfigGew)
            .Typ_ZGRahmen = KonsolenText(grid, SZ_EX_Config06, SZ_EX_ConfigQu)
            .Mat_KonFL = KonsolenText(grid, SZ_EX_Config07, SZ_EX_ConfigGew)
            .Typ_KonFL = KonsolenText(grid, SZ_EX_Config07, SZ_EX_ConfigQu)
            .Mat_VerstFL = KonsolenText(grid, SZ_EX_Config08, SZ_EX_ConfigGew)
            .Typ_VerstFL = KonsolenText(grid, SZ_EX_Config08, SZ_EX_ConfigQu)
            .Mat_MotorRa = KonsolenText(grid, SZ_EX_Config09, SZ_EX_ConfigGew)
            .Typ_MotorRa = KonsolenText(grid, SZ_EX_Config09, SZ_EX_ConfigQu)
            .Mat_LagerKonFL = KonsolenText(grid, SZ_EX_Config11, SZ_EX_ConfigGew)
            .Typ_LagerKonFL = KonsolenText(grid, SZ_EX_Config11, SZ_EX_ConfigQu)
            .Mat_KonLL = KonsolenText(grid, SZ_EX_Config18, SZ_EX_ConfigGew)
            .Typ_KonLL = KonsolenText(grid, SZ_EX_Config18, SZ_EX_ConfigQu)
            .Mat_VerstLL = KonsolenText(grid, SZ_EX_Config19, SZ_EX_ConfigGew)
            .Typ_VerstLL = KonsolenText(grid, SZ_EX_Config19, SZ_EX_ConfigQu)
            .Mat_LagerKonLL = KonsolenText(grid, SZ_EX_Config20, SZ_EX_ConfigGew)
            .Typ_LagerKonLL = KonsolenText(grid, SZ_EX_Config20, SZ_EX_ConfigQu)
        End With
    End Sub

    ' The entered weight and the total mass (parts, motor and entered weight), the total
    ' highlighted.
    Private Sub AddWeightRows()
        With AppState.CompareFan
            Dim total As Decimal = .Laufrad.Gewicht.m_Lr + .Welle.m + .Gehäuse.Gewicht.m_Geh + .Ansaugkasten.Masse.m +
                Konsolenmasse(AppState.CompareFan) + CDec(.Motor.Gewicht) + .Vorgabe.Gewicht
            AddFormattedColumn(AppState.Settings.capt(912), Zahl(.Vorgabe.Gewicht), "kg")
            AddFormattedColumn(AppState.Settings.capt(913), Zahl(total), "kg", 1)
        End With
    End Sub

    ' The console and base-frame parts of FillWeightReport added up.
    Private Function Konsolenmasse(ByVal fan As RVent2.obj_Ventilator) As Decimal
        With fan.Konsole
            Return .Gewicht.m_Kon + .Gewicht.m_GRahmen + .Gewicht.m_ZGRahmen + .Gewicht.m_KonFL + .Gewicht.m_VerstFL +
                .Gewicht.m_MotorRa + .Gewicht.m_LagerKonFL + .Gewicht.m_KScheibe + .Gewicht.m_KonLL + .Gewicht.m_VerstLL +
                .Gewicht.m_LagerKonLL + .Masse.MotorUnterlage.Gew + .Masse.LagerUnterlage.Gew + .Masse.Festlager.Gew +
                .Masse.Loslager.Gew + .Masse.Kupplung.Gew + .Masse.Riemenantrieb.Gew + .Masse.Spannschiene.Gew
        End With
    End Function

    ' One cell of the console table: entry i of FillWeightReport is row i - 1 of the grid.
    Private Function KonsolenText(ByVal grid As DataGridView, ByVal entry As Integer, ByVal column As Integer) As String
        Return CStr(grid.Rows(entry - 1).Cells(column).Value)
    End Function

    Private Function Zahl(ByVal value As Decimal) As String
        Return value.ToString("0.###")
    End Function

End Module
End Namespace
