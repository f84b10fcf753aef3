Namespace Ventilation
Partial Module AppState

''' <summary>
''' The eight design options of a print job: six integer settings and the two AKZ codes.
''' </summary>
Friend Structure PrintOptions2
    Dim Dreh As Integer
    Dim Stell As Integer
    Dim StellMotor As Integer
    Dim ATEX As Integer
    Dim FEPA As Integer
    Dim Blocklager As Integer
    Dim AKZ1 As String
    Dim AKZ2 As String


End Structure
End Module
End Namespace
