''' <summary>
''' PlainDialog subclass whose constructor sets the window caption to Admin Tools.
''' </summary>
Public Class AdminTools
    Inherits PlainDialog

    Public Sub New()
        Me.Text = "Admin Tools"
    End Sub

End Class
