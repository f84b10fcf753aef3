' Stand-in. The original build hid its strings in an encrypted payload that this project does
' not have. Each reader returns the id written as digits (GetResource(6545) gives "6545"), never
' the hidden text. Tables, columns, files and resources that the code looks up by such an id
' carry that id as their name in the shipped data.
Namespace Ventilation
Friend NotInheritable Class TextResources

    Friend Shared Function GetResource(ByVal id As Integer) As String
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
