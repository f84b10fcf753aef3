' Stand-in. The original build hid its strings in an encrypted payload that this project does
' not have. Each reader returns the id written as digits (GetResource(6545) gives "6545"), never
' the hidden text. Tables, columns, files and resources that the code looks up by such an id
' carry that id as their name in the shipped data. An id whose digits would break a job (a number
' or date format, a fragment of a motor-table row filter, the one-character separator of a
' project's language list or of a stored speed series, the characters a project number may have,
' the CAD order's housing positions, which the order form matches with Str of a position number,
' the two-character name prefixes of the accessory editor's slots and markers, the path separator
' and the folder part of a project's PDF path, the program part of the command line that starts the
' companion program with a saved project: its digits and the separator before the argument, the
' value that a run-time counter fallen below zero is set to, which stays run out) gets a neutral
' value of the needed kind in the small table below instead.
Namespace Ventilation
Friend NotInheritable Class TextResources
    Private Shared ReadOnly NeutralValues As New Dictionary(Of Integer, String) From {
        {3032, "'"}, {3087, " AND "}, {3159, " = '"}, {3164, ""}, {3197, ""}, {3994, "0.00"},
        {10197, " 10197"}, {10202, " 10202"}, {10207, " 10207"}, {10214, " 10214"}, {10221, " 10221"}, {10228, " 10228"}, {10235, " 10235"},
        {6208, "/"}, {6607, "yyyy-MM-dd"}, {10484, "0.00"}, {10752, ";"}, {10764, ";"}, {11698, ""}, {24447, "0.0000"},
        {24869, "0.000"}, {26293, "/"}, {27616, "0123456789"}, {28335, "P0"}, {28348, "P1"}, {28618, "0.00"}, {28627, "0.000"}, {28638, "0.000"}, {43132, "0.00"}, {44081, "44081 "}, {43658, "0"}}

    Friend Shared Function GetResource(ByVal id As Integer) As String
        Dim value As String = Nothing
        If NeutralValues.TryGetValue(id, value) Then Return value
        Return id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Friend Shared Function GetString(ByVal id As Integer) As String
        Return GetResource(id)
    End Function

    Friend Shared Function GetText(ByVal id As Integer) As String
        Return GetResource(id)
    End Function
End Class
End Namespace
