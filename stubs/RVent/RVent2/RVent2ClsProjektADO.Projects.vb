' Stand-in for the maker's RVent2 library (class RVent2ClsProjektADO), written from its callers
' in the program: storing the current project. The project store is the DataSet XML file
' Projekte.xml in the program's Data folder: table 6545 holds one row per project (number in
' column 6562, name in column 6589), and the fan record tables carry the project key in column
' 43967.

Namespace RVent2
Partial Public Class RVent2ClsProjektADO

    Private Const ProjektDatei As String = "Projekte.xml"

    ''' <summary>
    ''' Checks the key of the current project (row 0 of table 6545: number and name) and stores the
    ''' row in the project store. An existing project with the same number and name is replaced
    ''' only when ueberschreiben is set. Returns "" when the row was stored, otherwise the
    ''' missing column or the number of the existing project.
    ''' </summary>
    Public Function ProjektSchluesselPruefen(ByVal daten As DataSet, ByVal ueberschreiben As Boolean, ByVal pfade As obj_Daten) As String
        Dim kopf As DataTable = daten.Tables("6545")
        If kopf Is Nothing OrElse kopf.Rows.Count = 0 Then Return "6545"
        Dim nummer As String = Convert.ToString(kopf.Rows(0)("6562")).Trim()
        Dim name As String = Convert.ToString(kopf.Rows(0)("6589")).Trim()
        If nummer = "" Then Return "6562"
        If name = "" Then Return "6589"
        Dim ablage As DataSet = ProjekteLaden()
        Dim liste As DataTable = ablage.Tables("6545")
        If liste IsNot Nothing Then
            For i As Integer = liste.Rows.Count - 1 To 0 Step -1
                Dim zeile As DataRow = liste.Rows(i)
                If Convert.ToString(zeile("6562")).Trim() = nummer AndAlso Convert.ToString(zeile("6589")).Trim() = name Then
                    If Not ueberschreiben Then Return nummer
                    liste.Rows.Remove(zeile)
                End If
            Next
        End If
        Dim neu As DataTable = kopf.Clone()
        neu.ImportRow(kopf.Rows(0))
        ablage.Merge(neu, False, MissingSchemaAction.Add)
        DataFiles.Save(ablage, ProjektDatei)
        Return ""
    End Function

    ''' <summary>
    ''' Stores every table of daten in the project store under the key (their rows carry it in
    ''' column 43967). Rows stored before under the same key are replaced when ersetzen is set;
    ''' otherwise an existing key is not written again. Returns 1 when stored, 0 when not.
    ''' </summary>
    Public Function ProjektSchreiben(ByVal daten As DataSet, ByVal schluessel As String, ByVal ersetzen As Boolean, ByVal pfade As obj_Daten) As Integer
        Try
            Dim ablage As DataSet = ProjekteLaden()
            For Each tabelle As DataTable In daten.Tables
                Dim ziel As DataTable = ablage.Tables(tabelle.TableName)
                If ziel Is Nothing OrElse Not ziel.Columns.Contains("43967") Then Continue For
                For i As Integer = ziel.Rows.Count - 1 To 0 Step -1
                    If Convert.ToString(ziel.Rows(i)("43967")) = schluessel Then
                        If Not ersetzen Then Return 0
                        ziel.Rows.RemoveAt(i)
                    End If
                Next
            Next
            ablage.Merge(daten, False, MissingSchemaAction.Add)
            DataFiles.Save(ablage, ProjektDatei)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ' The project store, or an empty one before the first project is stored.
    Private Shared Function ProjekteLaden() As DataSet
        Return DataFiles.LoadOrNew(ProjektDatei, "Projekte")
    End Function
End Class
End Namespace
