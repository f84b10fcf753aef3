' Stand-in. The program reads four strings of a resource file Resource1 (My.Resources.Resource1)
' that is missing from the tree: a program file name, a document name and the texts of a notice.
' The two names are the plainest that the main window needs: the companion program RDE (its
' stand-in is stubs/Companion) and the help document Hilfe.pdf (a blank placeholder), both beside
' the program. The texts of the notice return their own resource names.
Namespace My.Resources
Friend Module Resource1
    Friend ReadOnly Property String3 As String
        Get
            Return "String3"
        End Get
    End Property

    Friend ReadOnly Property String7 As String
        Get
            Return "RDE"
        End Get
    End Property

    Friend ReadOnly Property String13 As String
        Get
            Return "Hilfe.pdf"
        End Get
    End Property

    Friend ReadOnly Property String49 As String
        Get
            Return "String49"
        End Get
    End Property
End Module
End Namespace
