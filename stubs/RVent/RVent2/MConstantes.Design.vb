' Stand-in for the maker's RVent2 library, written from its callers: the constants and small
' format helpers of the console and base-frame table (ConsoleMaterials.FillWeightReport) that the
' program takes from RVent2.MConstantes. The values fit their use as row, column and caption
' indices of the design form's report grid; they are not the original ones.
Namespace RVent2
Partial Public Module MConstantes

    ' Rows of the console table. The report grid keeps its first SZ_EX_Config01 rows (one header
    ' row); entry i of the table goes to row i - 1.
    Public Const SZ_EX_Config01 As Integer = 1
    Public Const SZ_EX_Config02 As Integer = 2
    Public Const SZ_EX_Config03 As Integer = 3
    Public Const SZ_EX_Config04 As Integer = 4
    Public Const SZ_EX_Config05 As Integer = 5
    Public Const SZ_EX_Config06 As Integer = 6
    Public Const SZ_EX_Config07 As Integer = 7
    Public Const SZ_EX_Config08 As Integer = 8
    Public Const SZ_EX_Config09 As Integer = 9
    Public Const SZ_EX_Config10 As Integer = 10
    Public Const SZ_EX_Config11 As Integer = 11
    Public Const SZ_EX_Config12 As Integer = 12
    Public Const SZ_EX_Config13 As Integer = 13
    Public Const SZ_EX_Config14 As Integer = 14
    Public Const SZ_EX_Config15 As Integer = 15
    Public Const SZ_EX_Config16 As Integer = 16
    Public Const SZ_EX_Config17 As Integer = 17
    Public Const SZ_EX_Config18 As Integer = 18
    Public Const SZ_EX_Config19 As Integer = 19
    Public Const SZ_EX_Config20 As Integer = 20
    Public Const SZ_EX_Config21 As Integer = 21
    Public Const SZ_EX_Config22 As Integer = 22

    ' Columns of the console table: part, material, type, thickness, surface, mass.
    Public Const SZ_EX_ConfigLbl As Integer = 0
    Public Const SZ_EX_ConfigGew As Integer = 1
    Public Const SZ_EX_ConfigQu As Integer = 2
    Public Const SZ_EX_ConfigAnz As Integer = 3
    Public Const SZ_EX_ConfigOSch As Integer = 4
    Public Const SZ_EX_ConfigMW As Integer = 5
    ' Upper bound of one row's values.
    Public Const SZ_01EX As Integer = 5

    ' Column ranges of the row post-processing: the thickness (D2, D7) is shown by aq, surface and
    ' mass (D3 to D6) are number-formatted, and zeros in D8 to D9 are blanked.
    Public Const SZ_EX_Config04_D2 As Integer = 3
    Public Const SZ_EX_Config04_D3 As Integer = 4
    Public Const SZ_EX_Config04_D6 As Integer = 5
    Public Const SZ_EX_Config04_D7 As Integer = 3
    Public Const SZ_EX_Config04_D8 As Integer = 4
    Public Const SZ_EX_Config04_D9 As Integer = 5

    ' First highlighted column and first wrapped row; the header row (italic) is three before it.
    Public Const SZ_EX_ConfigColHeaders As Integer = 3
    ' Columns left out at the right edge: of the right alignment and of the highlighting.
    Public Const SZ_EX_ConfigEx_E1 As Integer = 2
    Public Const SZ_EX_ConfigEx_E2 As Integer = 2

    ' Caption indices (Settings.capt) of the console parts.
    Public Const SK_Konti As Integer = 820
    Public Const SK_Kona As Integer = 821
    Public Const SK_Koni As Integer = 822
    Public Const SK_KRahmen As Integer = 823
    Public Const SK_ZKRahmen As Integer = 824
    Public Const SK_Kon As Integer = 825
    Public Const SK_FL As Integer = 826
    Public Const SK_LL As Integer = 827
    Public Const SK_Verst As Integer = 828
    Public Const SK_MotorRa As Integer = 829
    Public Const SK_Unterlage As Integer = 830
    Public Const SK_Motor As Integer = 831
    Public Const SK_LagerKon As Integer = 832
    Public Const SK_Festlager As Integer = 833
    Public Const SK_Loslager As Integer = 834
    Public Const SK_KScheibe As Integer = 835
    Public Const SK_Faltenbalg As Integer = 836
    Public Const SK_Riemenantrieb As Integer = 837
    Public Const SK_Spannschiene As Integer = 838

    ' Number of bearing underlays at which the loose-side row shows the underlay.
    Public Const G_NO As Integer = 2

    ''' <summary>A number as text with three decimals.</summary>
    Public Function f3(ByVal value As Decimal) As String
        Return value.ToString("0.000")
    End Function

    ''' <summary>A thickness in millimetres as whole-number text; empty for 0.</summary>
    Public Function aq(ByVal value As Double) As String
        If value = 0 Then Return ""
        Return Math.Round(value).ToString("0")
    End Function

End Module
End Namespace
