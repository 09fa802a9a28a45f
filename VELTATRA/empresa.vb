Public Class empresa

    ''' <summary>
    ''' update_empresa uses dbCon as it is, so it is opened around the call.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.dbCon.Close()
        form1.dbCon.Open()
        form1.update_empresa(nempresa.Text, nif.Text, direccion.Text, telefono.Text)
        form1.dbCon.Close()
        Me.Close()
    End Sub
End Class
