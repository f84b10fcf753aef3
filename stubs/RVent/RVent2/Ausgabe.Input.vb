' Stand-in for the maker's RVent2 library, written from its callers: the members of the output
' service that the operating-point input (FrmEingabe) and the gas mixture dialog use. They work
' on the shipped catalogue (Katalog.xml, merged into the catalogue data set at start-up).

Namespace RVent2
Partial Public Class Ausgabe

    ''' <summary>
    ''' A temperature between degrees Celsius and the chosen unit with its factor: toUnit gives
    ''' value * factor, otherwise value / factor.
    ''' </summary>
    Public Function ConvertUnit(ByVal value As Single, ByVal faktor As Single, ByVal toUnit As Boolean) As Single
        If toUnit Then Return value * faktor
        If faktor = 0 Then Return value
        Return value / faktor
    End Function

    ''' <summary>
    ''' The share by which dust raises the pressure loss: the dust load (kg of dust per kg of gas)
    ''' of a dust content staub in g/m³ carried by gas of the density dichte in kg/m³. The dust
    ''' kind and the volume flow do not change the share.
    ''' </summary>
    Public Function Konz(ByVal staub As Single, ByVal staubArt As Integer, ByVal vol As Single, ByRef dichte As Single) As Single
        If dichte <= 0 Then Return 0
        Return staub / 1000 / dichte
    End Function

    ''' <summary>
    ''' Reads the gas list (table Gase of the catalogue: gas, remark, molar mass in kg/kmol, gas
    ''' constant in J/(kg K)). Entry 0 stays empty; the gases are entries 1 to n.
    ''' </summary>
    Public Sub GaslisteLaden(ByRef liste() As obj_Gasliste, ByVal daten As DataSet)
        Dim rows As DataRowCollection = Nothing
        If daten IsNot Nothing AndAlso daten.Tables.Contains("Gase") Then rows = daten.Tables("Gase").Rows
        Dim n As Integer = 0
        If rows IsNot Nothing Then n = rows.Count
        ReDim liste(n)
        For i As Integer = 1 To n
            Dim row As DataRow = rows(i - 1)
            liste(i).Gas = CStr(row("Gas"))
            liste(i).Bemerkung = CStr(row("Bemerkung"))
            liste(i).Molmasse = CSng(row("Molmasse"))
            liste(i).Gaskonstante = CSng(row("Gaskonstante"))
        Next
    End Sub

    ''' <summary>
    ''' The designs (Bauform) the catalogue has for the series of points(0), each once in catalogue
    ''' order. Designs of types not released count only for administrators and users with the
    ''' right for them.
    ''' </summary>
    Public Sub VariantenAuflisten(ByRef liste() As String, ByVal points() As obj_BPVorgabe, ByVal admin As Boolean, ByVal unreleasedRight As Boolean, ByVal catalog As DataTable)
        Dim designs As New List(Of String)
        For Each row As DataRow In Zeilen(points, admin, unreleasedRight, catalog)
            Dim design As String = CStr(row("Bauform"))
            If Not designs.Contains(design) Then designs.Add(design)
        Next
        liste = designs.ToArray()
    End Sub

    ''' <summary>
    ''' The option codes of the chosen design (points(0).BAUFORM) of the series: the values of the
    ''' catalogue column Option, where the catalogue has one.
    ''' </summary>
    Public Sub OptionenAuflisten(ByRef optionen() As Integer, ByVal points() As obj_BPVorgabe, ByVal admin As Boolean, ByVal unreleasedRight As Boolean, ByVal catalog As DataTable)
        Dim codes As New List(Of Integer)
        If catalog IsNot Nothing AndAlso catalog.Columns.Contains("Option") Then
            For Each row As DataRow In Zeilen(points, admin, unreleasedRight, catalog)
                If CStr(row("Bauform")) = points(0).BAUFORM AndAlso Not IsDBNull(row("Option")) Then codes.Add(CInt(row("Option")))
            Next
        End If
        optionen = codes.ToArray()
    End Sub

    ' The catalogue rows of the series of points(0) that the user may see.
    Private Shared Function Zeilen(ByVal points() As obj_BPVorgabe, ByVal admin As Boolean, ByVal unreleasedRight As Boolean, ByVal catalog As DataTable) As List(Of DataRow)
        Dim rows As New List(Of DataRow)
        If catalog Is Nothing OrElse points Is Nothing OrElse points.Length = 0 Then Return rows
        For Each row As DataRow In catalog.Rows
            If CStr(row("Baureihe")) <> points(0).BAUREIHE Then Continue For
            If Not (admin OrElse unreleasedRight OrElse CBool(row("Freigabe"))) Then Continue For
            rows.Add(row)
        Next
        Return rows
    End Function

End Class

''' <summary>Fixed texts of the library.</summary>
Public Module Texte
    ' The name of the "no series" entry: entry 0 of the series names, which is empty.
    Public Const TXT_kein_Text As String = ""
End Module
End Namespace
