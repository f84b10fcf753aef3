' Stand-in. The original build read its literal numbers from an encrypted payload that this
' project does not have. This reader returns, for each offset, the value of the plain table
' PayloadValues.txt shipped beside the program (one "offset value" line each, sorted by offset),
' and 0 where the table has none. The values are chosen from the call sites; they are a
' stand-in's data, not the original.
Imports System.Globalization
Imports System.IO

Namespace Ventilation
Friend NotInheritable Class PayloadReader
    Private Shared _values As Dictionary(Of Integer, Double)

    Friend Shared Function ReadInt32(ByVal offset As Integer) As Integer
        Return CInt(Lookup(offset))
    End Function

    Friend Shared Function ReadSingle(ByVal offset As Integer) As Single
        Return CSng(Lookup(offset))
    End Function

    Friend Shared Function ReadDouble(ByVal offset As Integer) As Double
        Return Lookup(offset)
    End Function

    Private Shared Function Lookup(ByVal offset As Integer) As Double
        If _values Is Nothing Then
            Dim table As New Dictionary(Of Integer, Double)
            For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PayloadValues.txt"))
                Dim parts() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                If parts.Length = 2 Then table(Integer.Parse(parts(0))) = Double.Parse(parts(1), CultureInfo.InvariantCulture)
            Next
            _values = table
        End If
        Dim value As Double
        _values.TryGetValue(offset, value)
        Return value
    End Function
End Class
End Namespace
