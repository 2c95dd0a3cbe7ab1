''' <summary>
''' PlainDialog subclass whose constructor sets the window caption to Create Restore.
''' </summary>
Public Class CreateRestore
    Inherits PlainDialog

    Public Sub New()
        Me.Text = "Create Restore"
    End Sub

End Class
