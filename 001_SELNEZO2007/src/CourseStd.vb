Public Class CourseStd

End Class
