''' <summary>
''' A single shared status text for use while data is being loaded.
''' </summary>
Public Module modConstants

    Public Const Load_Data As String = "Loading data..."

End Module
