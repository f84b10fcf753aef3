' Stand-in for the maker's RVent2 library (class RVent2ClsProjekt), written from its callers in
' the program: loading the fan of the current project. The project row (table 6545 of the fan
' data set) holds the project's fan in column 11286 as the XML text of an obj_ProjektVentilator
' (System.Xml.Serialization.XmlSerializer).
Imports System.IO
Imports System.Xml.Serialization

Namespace RVent2
Partial Public Class RVent2ClsProjekt

    ''' <summary>
    ''' Reads the project's fan from the project row. Unless einheitenBehalten is set, every
    ''' operating point then shows its values in the current unit settings (einheiten, the unit
    ''' table): each entry of its unit selection is replaced by the first (default) unit of its
    ''' quantity in the table, with the values converted by the factors. Returns False, with the
    ''' fan left as it was, when there is no row or no fan in it.
    ''' </summary>
    Public Function VentilatorLaden(ByVal daten As DataSet, ByRef ventilator As obj_ProjektVentilator, ByVal pfade As obj_Daten, ByVal einheiten() As obj_Einheit, ByVal einheitenBehalten As Boolean) As Boolean
        Dim tabelle As DataTable = daten.Tables("6545")
        If tabelle Is Nothing OrElse tabelle.Rows.Count = 0 OrElse Not tabelle.Columns.Contains("11286") Then Return False
        Dim text As String = Convert.ToString(tabelle.Rows(0)("11286"))
        If text = "" Then Return False
        Dim gelesen As obj_ProjektVentilator
        Using leser As New StringReader(text)
            gelesen = CType(New XmlSerializer(GetType(obj_ProjektVentilator)).Deserialize(leser), obj_ProjektVentilator)
        End Using
        If Not einheitenBehalten AndAlso einheiten IsNot Nothing AndAlso gelesen.Vorgabe IsNot Nothing Then
            For i As Integer = 0 To UBound(gelesen.Vorgabe)
                Dim auswahl() As obj_Einheit = gelesen.Vorgabe(i).EinheitSel
                If auswahl Is Nothing Then Continue For
                For k As Integer = 0 To UBound(auswahl)
                    Dim groesse As String = auswahl(k).Einheit
                    Dim neu As obj_Einheit = Array.Find(einheiten, Function(e) e.Einheit = groesse)
                    If auswahl(k).Faktor <> 0 Then
                        neu.BPval = auswahl(k).BPval / auswahl(k).Faktor * neu.Faktor
                        neu.BPval2 = auswahl(k).BPval2 / auswahl(k).Faktor * neu.Faktor
                    End If
                    auswahl(k) = neu
                Next
            Next
        End If
        ventilator = gelesen
        Return True
    End Function
End Class
End Namespace
