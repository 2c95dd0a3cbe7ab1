''' <summary>
''' The log viewer's strings. Their text is not in this repository: each member returns its own
''' name as its text.
''' </summary>
Friend Module xxstring

    ''' <summary>
    ''' Only the names listed exist: str001 to str003, str019 and str020 are absent, so a reference
    ''' to any of them does not compile.
    ''' </summary>
    Public Const str004 As String = "str004"
    Public Const str005 As String = "str005"
    Public Const str006 As String = "str006"
    Public Const str007 As String = "str007"
    Public Const str008 As String = "str008"
    Public Const str009 As String = "str009"
    Public Const str010 As String = "str010"
    Public Const str011 As String = "str011"
    Public Const str012 As String = "str012"
    Public Const str013 As String = "str013"
    Public Const str014 As String = "str014"
    Public Const str015 As String = "str015"
    Public Const str016 As String = "str016"
    Public Const str017 As String = "str017"
    Public Const str018 As String = "str018"
    Public Const str021 As String = "str021"
    Public Const str022 As String = "str022"
    Public Const str023 As String = "str023"
    Public Const str024 As String = "str024"
    Public Const str025 As String = "str025"
    Public Const str026 As String = "str026"
    Public Const str027 As String = "str027"
    Public Const str028 As String = "str028"
    Public Const str029 As String = "str029"
    Public Const str030 As String = "str030"
    Public Const str031 As String = "str031"
    Public Const str032 As String = "str032"
    Public Const str033 As String = "str033"
    Public Const str034 As String = "str034"
    Public Const str035 As String = "str035"
    ''' <summary>
    ''' str036 is the highest; a window showing a text such as "str030" is showing the member of
    ''' that name, which traces a label back to its constant.
    ''' </summary>
    Public Const str036 As String = "str036"

End Module
