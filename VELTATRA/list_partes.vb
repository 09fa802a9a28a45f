Imports MySql.Data.MySqlClient

Public Class list_partes

    ''' <summary>
    ''' Lists the reports of the chosen employee, whose code is the text before the first space.
    ''' </summary>
    Private Sub usuarios_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usuarios.SelectedIndexChanged
        Dim ds As New DataSet
        Dim cmd As New MySqlCommand("SELECT * FROM `partes" & form1.server.Text & "` WHERE cod_empleado = @cod_empleado", form1.dbCon)
        cmd.Parameters.AddWithValue("@cod_empleado", Split(usuarios.Text, " ")(0))
        form1.dbCon.Close()
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds)
        DataGrid1.DataSource = ds.Tables(0).DefaultView
    End Sub
End Class
