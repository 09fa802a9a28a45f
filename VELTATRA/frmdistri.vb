''' <summary>
''' Declares the frmdistri class, which adds no members here.
''' </summary>
Public Class frmdistri

End Class
