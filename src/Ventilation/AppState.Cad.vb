Namespace Ventilation
Partial Module AppState

    ''' <summary>A control's index (its Tag) as an Integer.</summary>
    Friend Function ToIndex(ByVal value As Object) As Integer
        Return Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(value)
    End Function

    ''' <summary>The number that an entry's text starts with, as text (the insulation thickness).</summary>
    Friend Function AdrText(ByVal text As String) As String
        Return CStr(Conversion.Val(text))
    End Function
End Module
End Namespace
