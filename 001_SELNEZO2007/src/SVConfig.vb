''' <summary>
''' Its body is empty: it adds no fields, properties or methods.
''' </summary>
Public Class SVConfig

End Class
