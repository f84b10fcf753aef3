' Stand-in. The original build hid these strings in an encrypted payload that this project does
' not have, read through two more readers besides TextResources. Each returns the id written as
' digits through TextResources (with its small table of neutral values), never the hidden text.
Namespace Ventilation
''' <summary>The string reader of the design calculation (PrintOptionsForm.FanRecalculation).</summary>
Friend NotInheritable Class ResourceStrings
    Friend Shared Function GetString2(ByVal id As Integer) As String
        Return TextResources.GetResource(id)
    End Function
End Class

''' <summary>The print text reader of the footer (PrintOptionsForm.DocumentDialogs).</summary>
Friend NotInheritable Class MyTRANSi
    Friend Shared Function TRANSI(ByVal id As Integer) As String
        Return TextResources.GetResource(id)
    End Function
End Class
End Namespace
