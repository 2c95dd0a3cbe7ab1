''' <summary>
''' The program's strings, looked up by id. Their text is not in this repository: each lookup
''' returns the id itself as its text. StringLookup is this same class (a project import alias).
''' </summary>
Friend NotInheritable Class StringTable

    Public Shared Function GetString(ByVal id As Integer) As String
        Return CStr(id)
    End Function

    Public Shared Function GetWord(ByVal id As Integer) As String
        Return CStr(id)
    End Function

    Public Shared Function jo(ByVal id As Integer) As String
        Return CStr(id)
    End Function

End Class
