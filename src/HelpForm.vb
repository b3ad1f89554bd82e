''' <summary>
''' Declares the help window, which adds no code of its own.
''' </summary>
Public Class HelpForm
End Class
