' Stand-in for the maker's RVent1 library (class Laufrad1), written from its caller in the
' program: the batch run over a table of fan specifications (VentilatorForm2). The table is the
' DataSet XML file Berechnungsliste.xml in the program's Data folder (table 13177); each fan is
' kept as a type record like the LRVO coupling's (Laufrad1.Projects.vb, sql_write_Typen).
Imports RVent2

Namespace RVent1
Partial Public Class Laufrad1

    Private Const Berechnungsliste As String = "Berechnungsliste.xml"

    ''' <summary>Reads the batch table into daten; returns its number of rows.</summary>
    Public Function DAT_TABELLE_Lesen(ByVal daten As DataSet, ByVal pfade As obj_Daten) As Integer
        daten.ReadXml(DataFiles.FullName(Berechnungsliste), XmlReadMode.ReadSchema)
        Return daten.Tables("13177").Rows.Count
    End Function

    ''' <summary>Prepares the empty fan record table of daten (as FillSelectedData).</summary>
    Public Sub DAT_TABELLE_Aufbereitung(ByVal daten As DataSet, ByVal zuordnung(,) As String, ByVal pfade As obj_Daten)
        FillSelectedData(daten, zuordnung, pfade)
    End Sub

    ''' <summary>Adds the fan's record to daten (as FillDataTable).</summary>
    Public Sub DAT_Ventilator_Speichern(ByVal daten As DataSet, ByRef ventilator As obj_Ventilator, ByVal zuordnung(,) As String, ByVal benutzer As String)
        FillDataTable(daten, ventilator, zuordnung, benutzer)
    End Sub

    ''' <summary>
    ''' Writes the last fan record of daten into the type list (as sql_write_Typen): 0 written,
    ''' 4 a record of that ID exists and is kept, 5 not written.
    ''' </summary>
    Public Function DAT_TABELLE_Aktualisieren(ByVal daten As DataSet, ByVal id As String, ByVal ueberschreiben As Boolean, ByVal pfade As obj_Daten) As Integer
        Return sql_write_Typen(daten, id, ueberschreiben, pfade)
    End Function
End Class
End Namespace
