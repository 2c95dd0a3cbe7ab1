''' <summary>
''' An OK/Cancel dialog with nothing else on it: the dialogs whose callers only show it are this
''' one under their own names and captions.
''' </summary>
Public Class PlainDialog

End Class
