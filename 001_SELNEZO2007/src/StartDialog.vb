Public Class StartDialog

End Class
