''' <summary>
''' PlainDialog's OK/Cancel form, shown under the caption "Report Options".
''' </summary>
Public Class ReportOptions
    Inherits PlainDialog

    Public Sub New()
        Me.Text = "Report Options"
    End Sub

End Class
