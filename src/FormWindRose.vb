''' <summary>
''' Declares a class whose body here adds no fields, methods or event handlers.
''' </summary>
Public Class FormWindRose

End Class
