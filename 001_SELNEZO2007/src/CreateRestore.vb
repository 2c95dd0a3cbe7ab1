Public Class CreateRestore

End Class
