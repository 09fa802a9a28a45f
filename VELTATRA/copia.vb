''' <summary>
''' Declares copia with an empty body: no fields, handlers or methods.
''' </summary>
Public Class copia

End Class
