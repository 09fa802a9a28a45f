Imports MySql.Data.MySqlClient

''' <summary>
''' Form for adding departments and editing a selected one.
''' </summary>
Public Class departamentos

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' An empty description is refused; nuevodepartamento reads descdepartamento itself, so the
    ''' field is cleared only after the insert and its refresh of the grid, lists and next code.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If descdepartamento.Text = "" Then
            MsgBox("Introduzca Descripcion del Departamento")
        Else
            form1.nuevodepartamento()
            descdepartamento.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The first cell of the clicked row holds the department ID, following the departamentos
    ''' table's column order, and it is bound as a parameter to reload that row.
    ''' </summary>
    Private Sub DataGrid2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellClick
        Dim dat As Object = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        form1.dbCon.Close()
        form1.dbCon.Open()

        Dim cmd As New MySqlCommand("SELECT * FROM `departamentos" & form1.server.Text & "` WHERE `ID`=@id;", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", dat)
        Dim reader As IDataReader = cmd.ExecuteReader()
        Do While reader.Read()
            coddepartamenton.Text = reader("ID")
            descdepartamenton.Text = reader("descripcion")
            ' Saving an edit is enabled once a row has been read into the edit fields.
            guardep.Enabled = True
        Loop
        ' dbCon is shared with form1's methods, so it is left closed for the next one to open.
        reader.Close()
        form1.dbCon.Close()
    End Sub

    Private Sub guardep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardep.Click
        If descdepartamenton.Text = "" Then
            MsgBox("Introduzca Descripcion del Departamento")
        Else
            form1.guardardepartamento()
        End If
    End Sub
End Class
