' Stand-in for the maker's RVent2 library (class RVent2ClsProjektADO), written from its callers in
' the program: the project browser (ProjectListForm) and the save-project dialog (MainForm4). The
' project store is the DataSet XML file Projekte.xml in the program's Data folder: table 6545 holds
' one row per project (number 6562, name 6589, author 6617, offer flag 10684, languages 10735,
' customer 15499, customer number 27123, date 6596, ...), table Kunden the customers of each
' company (FirmaNr, Kunde, KundenNr); the clerks also come from the user table (Benutzer.xml).
Imports System.IO

Namespace RVent2
Partial Public Class RVent2ClsProjektADO

    ' The columns of the project list, in the order the browser reads them by index: number, name,
    ' languages (the PDFs of a project, one per language), author (the owner), date, customer and
    ' customer number.
    Private Shared ReadOnly ListenSpalten() As String = {"6562", "6589", "10735", "6617", "6596", "15499", "27123"}

    ''' <summary>
    ''' Reads the lists the browser offers for its filter: the clerks (ListeSB: the users of
    ''' Benutzer.xml and the authors of the stored projects) and the customer names (ListeKunden),
    ''' each sorted and without repeats. An empty list holds one entry Nothing, which the browser
    ''' skips.
    ''' </summary>
    Public Sub LadeProjektSettings(ByRef settings As obj_ProjektSettings, ByVal paths As obj_Daten)
        Dim ablage As DataSet = ProjekteLaden()
        settings.ListeSB = Werte(DataFiles.Load("Benutzer.xml").Tables("Benutzer"), "Benutzername", ablage.Tables("6545"), "6617")
        settings.ListeKunden = Werte(ablage.Tables("Kunden"), "Kunde")
    End Sub

    ''' <summary>
    ''' Fills the list table with the stored projects that pass the filter: offers or orders
    ''' (FilterAngebot), the author (FilterSB), the customer (FilterKunde), a part of the customer
    ''' number (FilterKundenNr) and a part of the project number or name (FilterProjekt); text
    ''' comparisons ignore case. The table keeps its identity, so a grid bound to it shows the new
    ''' rows.
    ''' </summary>
    Public Sub LadeProjektListe(ByVal table As DataTable, ByVal filter As obj_ProjektFilter, ByVal paths As obj_Daten)
        table.Rows.Clear()
        For Each spalte As String In ListenSpalten
            If Not table.Columns.Contains(spalte) Then table.Columns.Add(spalte, GetType(String))
        Next
        Dim projekte As DataTable = ProjekteLaden().Tables("6545")
        If projekte Is Nothing Then Return
        For Each zeile As DataRow In projekte.Rows
            If IstAngebot(zeile) <> filter.FilterAngebot Then Continue For
            If filter.FilterSB AndAlso Not Gleich(zeile, "6617", filter.SB) Then Continue For
            If filter.FilterKunde AndAlso Not Gleich(zeile, "15499", filter.Kunde) Then Continue For
            If filter.FilterKundenNr AndAlso Not Enthaelt(zeile, "27123", filter.KundenNr) Then Continue For
            If filter.FilterProjekt AndAlso Not (Enthaelt(zeile, "6562", filter.Projekt) OrElse Enthaelt(zeile, "6589", filter.Projekt)) Then Continue For
            Dim neu As DataRow = table.NewRow()
            For Each spalte As String In ListenSpalten
                neu(spalte) = Text(zeile, spalte)
            Next
            table.Rows.Add(neu)
        Next
    End Sub

    ''' <summary>
    ''' Puts the stored project with this number and name into the table (the current project
    ''' table 6545 of the fan data set) as its only row. Returns False, with the table unchanged,
    ''' when no such project is stored.
    ''' </summary>
    Public Function ProjektLaden(ByVal table As DataTable, ByVal nr As String, ByVal name As String, ByVal paths As obj_Daten) As Boolean
        Dim zeile As DataRow = ProjektSuchen(ProjekteLaden(), nr, name)
        If zeile Is Nothing Then Return False
        table.Rows.Clear()
        Dim neu As DataRow = table.NewRow()
        For Each spalte As DataColumn In table.Columns
            If zeile.Table.Columns.Contains(spalte.ColumnName) AndAlso Not IsDBNull(zeile(spalte.ColumnName)) Then neu(spalte) = zeile(spalte.ColumnName)
        Next
        table.Rows.Add(neu)
        Return True
    End Function

    ''' <summary>
    ''' The browser's button for the selected project (CmdPDel, cmdLoeschen) calls this: it removes
    ''' the stored project with this number and name from the project table. Returns 1 when it was
    ''' removed, 0 when no such project is stored.
    ''' </summary>
    Public Function SaveProject(ByVal nr As String, ByVal name As String, ByVal paths As obj_Daten) As Integer
        Dim ablage As DataSet = ProjekteLaden()
        Dim zeile As DataRow = ProjektSuchen(ablage, nr, name)
        If zeile Is Nothing Then Return 0
        zeile.Table.Rows.Remove(zeile)
        DataFiles.Save(ablage, ProjektDatei)
        Return 1
    End Function

    ''' <summary>Reads the customers of a company (Kunden rows with its FirmaNr).</summary>
    Public Sub LoadCustomers(ByRef customers() As obj_Kunde, ByVal firm As Integer, ByVal paths As obj_Daten)
        Dim liste As New List(Of obj_Kunde)
        Dim kunden As DataTable = ProjekteLaden().Tables("Kunden")
        If kunden IsNot Nothing Then
            For Each zeile As DataRow In kunden.Rows
                If CInt(zeile("FirmaNr")) <> firm Then Continue For
                Dim kunde As obj_Kunde
                kunde.Kunde = Text(zeile, "Kunde")
                kunde.KundenNr = Text(zeile, "KundenNr")
                liste.Add(kunde)
            Next
        End If
        If liste.Count = 0 Then liste.Add(New obj_Kunde With {.Kunde = "", .KundenNr = ""})
        customers = liste.ToArray()
    End Sub

    ''' <summary>
    ''' Tells whether a project with this number and name is stored; if so, author receives its
    ''' author (column 6617).
    ''' </summary>
    Public Function ProjektVorhanden(ByVal nr As String, ByVal name As String, ByVal paths As obj_Daten, ByRef author As String) As Boolean
        Dim zeile As DataRow = ProjektSuchen(ProjekteLaden(), nr, name)
        If zeile Is Nothing Then Return False
        author = Text(zeile, "6617")
        Return True
    End Function

    ''' <summary>
    ''' The next free number for an offer (angebot True) or an order: one above the highest number
    ''' at the end of the stored project numbers of that kind, five digits with leading zeros.
    ''' </summary>
    Public Function NaechsteNummer(ByVal angebot As Boolean, ByVal paths As obj_Daten) As String
        Dim hoechste As Integer = 0
        Dim projekte As DataTable = ProjekteLaden().Tables("6545")
        If projekte IsNot Nothing Then
            For Each zeile As DataRow In projekte.Rows
                If IstAngebot(zeile) <> angebot Then Continue For
                Dim nummer As String = Text(zeile, "6562")
                Dim ziffern As Integer = 0
                Do While ziffern < nummer.Length AndAlso Char.IsDigit(nummer(nummer.Length - 1 - ziffern))
                    ziffern += 1
                Loop
                If ziffern > 0 Then hoechste = Math.Max(hoechste, CInt(nummer.Substring(nummer.Length - Math.Min(ziffern, 9))))
            Next
        End If
        Return (hoechste + 1).ToString("00000")
    End Function

    ' The stored project with this number and name (compared without surrounding blanks).
    Private Shared Function ProjektSuchen(ByVal ablage As DataSet, ByVal nr As String, ByVal name As String) As DataRow
        Dim projekte As DataTable = ablage.Tables("6545")
        If projekte Is Nothing OrElse Trim(nr) = "" Then Return Nothing
        For Each zeile As DataRow In projekte.Rows
            If Text(zeile, "6562").Trim() = Trim(nr) AndAlso Text(zeile, "6589").Trim() = Trim(name) Then Return zeile
        Next
        Return Nothing
    End Function

    ' An order row has the offer flag False; every other row counts as an offer.
    Private Shared Function IstAngebot(ByVal zeile As DataRow) As Boolean
        Dim wert As String = Text(zeile, "10684")
        Return Not String.Equals(wert, "False", StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function Text(ByVal zeile As DataRow, ByVal spalte As String) As String
        If Not zeile.Table.Columns.Contains(spalte) OrElse IsDBNull(zeile(spalte)) Then Return ""
        Return Convert.ToString(zeile(spalte))
    End Function

    Private Shared Function Gleich(ByVal zeile As DataRow, ByVal spalte As String, ByVal wert As String) As Boolean
        Return String.Equals(Text(zeile, spalte).Trim(), Trim(wert), StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function Enthaelt(ByVal zeile As DataRow, ByVal spalte As String, ByVal wert As String) As Boolean
        Return Text(zeile, spalte).IndexOf(Trim(wert), StringComparison.OrdinalIgnoreCase) >= 0
    End Function

    ' The values of the columns (pairs of table and column name), sorted, without repeats and
    ' empty texts.
    Private Shared Function Werte(ByVal ParamArray tabellenUndSpalten() As Object) As String()
        Dim liste As New List(Of String)
        For i As Integer = 0 To UBound(tabellenUndSpalten) - 1 Step 2
            Dim tabelle As DataTable = CType(tabellenUndSpalten(i), DataTable)
            If tabelle Is Nothing Then Continue For
            For Each zeile As DataRow In tabelle.Rows
                Dim wert As String = Text(zeile, CStr(tabellenUndSpalten(i + 1))).Trim()
                If wert <> "" AndAlso Not liste.Contains(wert) Then liste.Add(wert)
            Next
        Next
        liste.Sort(StringComparer.OrdinalIgnoreCase)
        If liste.Count = 0 Then Return New String(0) {}
        Return liste.ToArray()
    End Function
End Class
End Namespace
