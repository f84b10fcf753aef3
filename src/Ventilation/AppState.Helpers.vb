Namespace Ventilation
Partial Module AppState

    ''' <summary>
    ''' Text to Single in the current culture, the inverse of Format: LoadUserData formats the gas
    ''' constant and reads it back through this.
    ''' </summary>
    Friend Function ParseSingle(ByVal text As String) As Single
        Return CSng(text)
    End Function

End Module
End Namespace
