''' <summary>
''' Declares the Login class, which defines no members in this body.
''' </summary>
Public Class Login

End Class
