Public Class AdminTools

End Class
