''' <summary>
''' Declares empleact with an empty body: no fields, handlers or methods.
''' </summary>
Public Class empleact

End Class
