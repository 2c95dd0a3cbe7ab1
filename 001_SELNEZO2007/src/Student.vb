''' <summary>
''' Its body is empty; student records are rows of the Student table.
''' </summary>
Public Class Student

End Class
