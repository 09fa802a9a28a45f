''' <summary>
''' One disk as WMI reports it: its interface type and its model.
''' </summary>
Public Class discoduro
    Public Tipo As String
    Public Modelo As String
End Class
