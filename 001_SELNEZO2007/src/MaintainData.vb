Public Class MaintainData
    Inherits PlainDialog

    Public Sub New()
        Me.Text = "Maintain Data"
    End Sub

End Class
