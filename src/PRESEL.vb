''' <summary>
''' Declares the PRESEL class with an empty body, adding no fields, methods or event handlers.
''' </summary>
Public Class PRESEL

End Class
