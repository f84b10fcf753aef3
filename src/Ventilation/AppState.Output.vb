Namespace Ventilation
Partial Module AppState

    ''' <summary>
    ''' The number in an input text (decimal point or comma); text without a number gives 0.
    ''' </summary>
    Friend Function TextToDouble(ByVal text As String) As Double
        Return Conversion.Val(Replace(text, ",", "."))
    End Function

End Module
End Namespace
