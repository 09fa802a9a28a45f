''' <summary>
''' Its button hands the report to form1.Guardar_parte, which saves and resets the fields.
''' </summary>
Public Class crear_parte_trabajo

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.Guardar_parte()
    End Sub
End Class
