' Stand-in. The program reads four strings of a resource file Resource1 (My.Resources.Resource1)
' that is missing from the tree: a program file name, a document name and the texts of a notice.
' Their values are hidden; each property returns its own resource name, never a guess of the text.
Namespace My.Resources
Friend Module Resource1
    Friend ReadOnly Property String3 As String
        Get
            Return "String3"
        End Get
    End Property

    Friend ReadOnly Property String7 As String
        Get
            Return "String7"
        End Get
    End Property

    Friend ReadOnly Property String13 As String
        Get
            Return "String13"
        End Get
    End Property

    Friend ReadOnly Property String49 As String
        Get
            Return "String49"
        End Get
    End Property
End Module
End Namespace
