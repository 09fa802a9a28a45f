Imports MySql.Data.MySqlClient

Public Class listusu

    ''' <summary>
    ''' Loads the clicked user into the fields. The values are kept until the reader is closed,
    ''' because choosing the department reloads its sections on the same connection.
    ''' </summary>
    Private Sub DataGrid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellClick
        Dim dat As Object = DataGrid1.Rows(e.RowIndex).Cells(0).Value
        Dim dep, hor As Integer
        Dim secc As String = ""
        form1.dbCon.Close()
        form1.dbCon.Open()

        Dim cmd As New MySqlCommand("SELECT * FROM `usuarios" & form1.server.Text & "` WHERE `ID`=@id;", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", dat)
        Dim reader As IDataReader = cmd.ExecuteReader()
        Do While reader.Read()
            cod.Text = reader("ID")
            Ntarjeta.Text = reader("tarjeta")
            nombre.Text = reader("nombre")
            apellidos.Text = reader("apellidos")
            TextBox1.Text = reader("password")
            telefono.Text = reader("telefono")
            CARGO.Text = reader("cargo")
            INFOEXTRA.Text = reader("infoextra")
            Activo.Checked = (reader("activo") = 1)
            dep = reader("departamento")
            hor = reader("horario")
            secc = reader("seccion")
        Loop
        reader.Close()
        form1.dbCon.Close()

        departamento.SelectedIndex = form1.ids_departamentos.IndexOf(dep)
        horario.SelectedIndex = Math.Max(0, horario.Items.IndexOf(hor))
        llenarsecciones(secc)
    End Sub

    Private Sub departamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles departamento.SelectedIndexChanged
        llenarsecciones("")
    End Sub

    ''' <summary>
    ''' Lists the sections of the chosen department as "id - seccion" and selects the one whose id
    ''' is secc. "Ninguna" has no space, so saving it stores an empty section.
    ''' </summary>
    Private Sub llenarsecciones(ByVal secc As String)
        seccion.Items.Clear()
        seccion.Items.Add("Ninguna")
        seccion.SelectedIndex = 0
        form1.dbCon.Close()
        form1.dbCon.Open()

        Dim cmd As New MySqlCommand("SELECT * FROM `secciones" & form1.server.Text & "` WHERE ndepartamento = @ndepartamento", form1.dbCon)
        cmd.Parameters.AddWithValue("@ndepartamento", form1.IdDepartamento(departamento.SelectedIndex))
        Dim reader As IDataReader = cmd.ExecuteReader()
        Do While reader.Read()
            seccion.Items.Add(reader("id") & " - " & reader("seccion"))
            If CStr(reader("id")) = secc Then seccion.SelectedIndex = seccion.Items.Count - 1
        Loop
        reader.Close()
        form1.dbCon.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.guardarlistusuarios()
    End Sub
End Class
