Imports MySql.Data.MySqlClient

''' <summary>
''' Saves the incidence-type descriptions typed into the dialog's nine text boxes into the table
''' whose name ends with form1's server text, then closes the dialog; it works over form1's shared
''' connection.
''' </summary>
Public Class tipoinici

    ''' <summary>
    ''' Stores the nine descriptions back in rows 1 to 9 of tipos_incidencia.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim t() As TextBox = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
        ' Close comes first so that Open works whether or not the shared connection was left open.
        form1.dbCon.Close()
        form1.dbCon.Open()
        For i As Integer = 0 To 8
            Dim cmd As New MySqlCommand("update `tipos_incidencia" & form1.server.Text & "` set descripcion = @descripcion where id = @id", form1.dbCon)
            cmd.Parameters.AddWithValue("@descripcion", t(i).Text)
            cmd.Parameters.AddWithValue("@id", i + 1)
            cmd.ExecuteNonQuery()
        Next
        form1.dbCon.Close()
        Me.Close()
    End Sub
End Class
