''' <summary>
''' Maintains sections in a dialog. Adding one calls form1.nuevaseccion, then refreshes the grid
''' through showgrid3 and the next code through ultid3. Clicking a grid row loads that section into
''' the edit fields and enables guarsec, which saves through guardardseccion and refreshes the grid.
''' </summary>
Public Class secciones

    Private Sub depsec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles depsec.SelectedIndexChanged
        form1.showgrid3()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Index 0 is the placeholder entry, so a new section needs a real department and a
        ' description.
        If depsec.SelectedIndex < 1 Or descseccion.Text = "" Then
            MsgBox("Escoja Departamento e Introduzca Descripcion de la Seccion")
        Else
            form1.nuevaseccion()
            form1.showgrid3()
            form1.ultid3()
            descseccion.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Loads the clicked section, whose row holds id, ndepartamento, seccion and password.
    ''' </summary>
    Private Sub DataGrid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellClick
        With DataGrid3.Rows(e.RowIndex)
            codseccionn.Text = .Cells("id").Value
            ' IndexOf returns -1 when the department id is not in the list, and that index clears
            ' the selection.
            depsecn.SelectedIndex = form1.ids_departamentos.IndexOf(.Cells("ndepartamento").Value)
            descseccionn.Text = .Cells("seccion").Value
            TextBox3.Text = .Cells("password").Value
        End With
        guarsec.Enabled = True
    End Sub

    Private Sub guarsec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guarsec.Click
        form1.guardardseccion()
        form1.showgrid3()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
