Public Class MaintainData

End Class
