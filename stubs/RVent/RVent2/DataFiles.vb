' Stand-in for the maker's RVent2 library, written from its callers: the data that the
' replacement members read and write is kept in DataSet XML files in the program's Data folder.
Imports System.IO

Namespace RVent2
Public NotInheritable Class DataFiles

    Public Shared Function FullName(ByVal fileName As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", fileName)
    End Function

    Public Shared Function Load(ByVal fileName As String) As DataSet
        Dim ds As New DataSet
        ds.ReadXml(FullName(fileName), XmlReadMode.ReadSchema)
        Return ds
    End Function

    ''' <summary>The file's data set, or an empty one of that name before the file is first written.</summary>
    Public Shared Function LoadOrNew(ByVal fileName As String, ByVal dataSetName As String) As DataSet
        If File.Exists(FullName(fileName)) Then Return Load(fileName)
        Return New DataSet(dataSetName)
    End Function

    Public Shared Sub Save(ByVal ds As DataSet, ByVal fileName As String)
        ds.WriteXml(FullName(fileName), XmlWriteMode.WriteSchema)
    End Sub
End Class
End Namespace
