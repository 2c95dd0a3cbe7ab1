''' <summary>
''' Opened by the main window's Second View item, per MenuTests' expectations.
''' </summary>
Public Class SecondView

End Class
