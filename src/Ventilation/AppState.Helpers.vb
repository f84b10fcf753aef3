Namespace Ventilation
Partial Module AppState

    ''' <summary>
    ''' Text to Single in the current culture, the inverse of Format: LoadUserData formats the gas
    ''' constant and reads it back through this.
    ''' </summary>
    Friend Function ParseSingle(ByVal text As String) As Single
        Return CSng(text)
    End Function

    ''' <summary>
    ''' Text of an input field to a number in the current culture, the inverse of ToText; text that
    ''' is no number (an empty field) gives 0.
    ''' </summary>
    Friend Function ToNumber(ByVal text As String) As Double
        If IsNumeric(text) Then Return CDbl(text)
        Return 0
    End Function

    ''' <summary>A number as text in the current culture, as ToNumber reads it back.</summary>
    Friend Function FormatValue(ByVal value As Double) As String
        Return CStr(value)
    End Function

    ''' <summary>A number as the Single the input fields hold.</summary>
    Friend Function Normalize(ByVal value As Double) As Single
        Return CSng(value)
    End Function

    ''' <summary>The caption table of the forms: the captions of the settings (Settings.capt).</summary>
    Friend ReadOnly Property CaptionTable As RVent2.obj_Einstellungen
        Get
            Return Settings
        End Get
    End Property

End Module
End Namespace
