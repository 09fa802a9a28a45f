''' <summary>
''' Declares the listado class, which adds no members here.
''' </summary>
Public Class listado

End Class
