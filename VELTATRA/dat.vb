''' <summary>
''' Declares dat with an empty body: no fields, handlers or methods.
''' </summary>
Public Class dat

End Class
