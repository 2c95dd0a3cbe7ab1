''' <summary>
''' PlainDialog subclass whose constructor sets the window caption to Course Std.
''' </summary>
Public Class CourseStd
    Inherits PlainDialog

    Public Sub New()
        Me.Text = "Course Std"
    End Sub

End Class
