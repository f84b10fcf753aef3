Namespace Ventilation
Partial Module AppState

''' <summary>
''' Plain value structure holding six integer settings and two texts.
''' </summary>
Friend Structure PrintOptions2
    Dim Setting1 As Integer
    Dim Setting2 As Integer
    Dim Setting3 As Integer
    Dim Setting4 As Integer
    Dim Setting5 As Integer
    Dim Setting6 As Integer
    Dim Text1 As String
    Dim Text2 As String


End Structure
End Module
End Namespace
