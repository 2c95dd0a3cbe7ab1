''' <summary>
''' PlainDialog's OK/Cancel form, shown under the caption "Start".
''' </summary>
Public Class StartDialog
    Inherits PlainDialog

    Public Sub New()
        Me.Text = "Start"
    End Sub

End Class
