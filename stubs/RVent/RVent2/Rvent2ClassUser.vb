' Stand-in for the maker's RVent2 library, written from its callers: the user service, which signs
' the user in from the shipped user table (Benutzer.xml) and encodes the user fields that the
' settings file stores.
Imports System.Text

Namespace RVent2
Partial Public Class Rvent2ClassUser

    ''' <summary>
    ''' Signs a user in. The time base is always set to the current date (as an OLE date) and the
    ''' representatives are read from the user table; with onlyTimeBase nothing else happens.
    ''' Otherwise the user is looked up by the Windows account name (byAccount) or by name and
    ''' password. On success the user record is filled from the table and StatusOk is True;
    ''' Connected stays False, since the user table is a local file and no server answers. On
    ''' failure StatusOk is False and the series and rights lists are empty.
    ''' </summary>
    Public Sub Login(ByRef user As obj_UserData, ByVal paths As obj_Daten, ByRef timeBase As Double, ByRef representatives() As obj_Vertretung, ByVal byAccount As Boolean, ByVal onlyTimeBase As Boolean)
        Dim data As DataSet = DataFiles.Load("Benutzer.xml")
        timeBase = DateTime.Now.ToOADate()

        Dim deputies As DataTable = data.Tables("Vertretungen")
        ReDim representatives(Math.Max(deputies.Rows.Count, 1) - 1)
        For i As Integer = 0 To deputies.Rows.Count - 1
            representatives(i).Benutzername = CStr(deputies.Rows(i)("Benutzername"))
            representatives(i).Vertretung = CStr(deputies.Rows(i)("Vertretung"))
        Next
        If onlyTimeBase Then Return

        Dim rights As DataTable = data.Tables("BenutzerRechte")
        Dim rightCount As Integer = 0
        For Each row As DataRow In rights.Rows
            rightCount = Math.Max(rightCount, CInt(row("Nr")) + 1)
        Next

        ' By account the user is the one whose Konto is the operating-system account; otherwise
        ' name and password must both match.
        Dim found As DataRow = Nothing
        For Each row As DataRow In data.Tables("Benutzer").Rows
            If If(byAccount, CStr(row("Konto")) = Environment.UserName, _
                  String.Equals(CStr(row("Benutzername")), user.Benutzername, StringComparison.OrdinalIgnoreCase) AndAlso CStr(row("Kennwort")) = user.Kennwort) Then
                found = row
                Exit For
            End If
        Next

        user.Connected = False
        ReDim user.UserRechte(Math.Max(rightCount, 1) - 1)
        If found Is Nothing Then
            user.StatusOk = False
            ReDim user.Baureihen(0)
            user.Baureihen(0) = ""
            Return
        End If

        user.StatusOk = True
        user.Benutzername = CStr(found("Benutzername"))
        user.Kennwort = CStr(found("Kennwort"))
        user.Name = CStr(found("Name"))
        user.Abteilung = CStr(found("Abteilung"))
        user.Benutzergruppe = CStr(found("Benutzergruppe"))
        user.Telefon = CStr(found("Telefon"))
        user.Drucker = CStr(found("Drucker"))
        user.Vertretung = CStr(found("Vertretung"))
        user.Firma = CInt(found("Firma"))
        user.Laufzeit = CStr(found("Laufzeit"))

        Dim series As New List(Of String)
        For Each row As DataRow In data.Tables("BenutzerBaureihen").Rows
            If CStr(row("Benutzername")) = user.Benutzername Then series.Add(CStr(row("Baureihe")))
        Next
        If series.Count = 0 Then series.Add("")
        user.Baureihen = series.ToArray()

        For Each row As DataRow In rights.Rows
            If CStr(row("Benutzername")) = user.Benutzername Then user.UserRechte(CInt(row("Nr"))) = CBool(row("Recht"))
        Next
    End Sub

    ''' <summary>
    ''' Encodes (decode False) or decodes (decode True) a text in place with a key: each character
    ''' is combined by exclusive or with the key character at its position (the key repeats) and
    ''' written as four hexadecimal digits, so the encoded text is plain ASCII that the settings
    ''' file stores unchanged. Nothing counts as an empty text.
    ''' </summary>
    Public Sub Codieren(ByRef text As String, ByVal key As String, ByVal decode As Boolean)
        If text Is Nothing Then text = ""
        Dim result As New StringBuilder
        If decode Then
            For i As Integer = 0 To text.Length \ 4 - 1
                Dim code As Integer = Convert.ToInt32(text.Substring(i * 4, 4), 16)
                result.Append(ChrW(code Xor Schluessel(key, i)))
            Next
        Else
            For i As Integer = 0 To text.Length - 1
                result.Append((AscW(text(i)) Xor Schluessel(key, i)).ToString("X4"))
            Next
        End If
        text = result.ToString()
    End Sub

    Private Shared Function Schluessel(ByVal key As String, ByVal position As Integer) As Integer
        If String.IsNullOrEmpty(key) Then Return 0
        Return AscW(key(position Mod key.Length))
    End Function

End Class
End Namespace
