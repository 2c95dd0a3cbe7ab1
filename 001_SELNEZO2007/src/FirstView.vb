''' <summary>
''' Declares the FirstView class, which defines no members in this body.
''' </summary>
Public Class FirstView

End Class
