Imports System.Globalization

Namespace Ventilation
Partial Module AppState

    ''' <summary>
    ''' Text to number in the current culture, the inverse of Format and CStr: the material,
    ''' weight and strength tables write their numbers as text and read them back through this.
    ''' An empty or non-numeric cell gives 0.
    ''' </summary>
    Friend Function ParseNumber(ByVal text As String) As Double
        Dim value As Double
        If Double.TryParse(text, NumberStyles.Float, CultureInfo.CurrentCulture, value) Then Return value
        Return 0
    End Function

    ''' <summary>A number or its text as Double (see ParseNumber).</summary>
    Friend Function ToDouble(ByVal value As Object) As Double
        Return ParseNumber(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(value))
    End Function

    ''' <summary>A number or its text as Single (see ParseNumber).</summary>
    Friend Function ToSingle(ByVal value As Object) As Single
        Return CSng(ToDouble(value))
    End Function

    ''' <summary>Text to Single (see ParseNumber).</summary>
    Friend Function ParseValue(ByVal text As String) As Single
        Return CSng(ParseNumber(text))
    End Function

End Module
End Namespace
