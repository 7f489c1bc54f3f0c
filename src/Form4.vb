''' <summary>
''' Adds no code of its own; the form's class body is empty.
''' </summary>
Public Class Form4

End Class
