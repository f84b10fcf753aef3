' Stand-in for the maker's RVent2 library, written from its callers: the project service. The
' start-up only creates it (AppState.ProjectService); its members come with the parts of the
' program that use them.
Namespace RVent2
Partial Public Class RVent2ClsProjekt
End Class
End Namespace
