''' <summary>
''' Declares a class with an empty body, adding no fields, methods or handlers.
''' </summary>
Public Class Form4

End Class
