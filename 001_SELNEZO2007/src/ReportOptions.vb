Public Class ReportOptions

End Class
