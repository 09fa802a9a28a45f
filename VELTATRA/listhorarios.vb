Imports MySql.Data.MySqlClient

Public Class listhorarios

    ''' <summary>
    ''' Shows the chosen schedule's times, and puts its working days on Nhorario, where
    ''' updatehorario reads them.
    ''' </summary>
    Private Sub horario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles horario.SelectedIndexChanged
        ' These are the day prefixes from Monday to Sunday. Index i matches both the control
        ' suffix _i and the column prefix, so i = 2 reads xhe1, xhs1, xhe2, xhs2 and xl.
        Dim d() As String = {"l", "m", "x", "j", "v", "s", "d"}
        form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM `horarios" & form1.server.Text & "` WHERE id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", horario.Text)
        Dim reader As IDataReader = cmd.ExecuteReader()
        Do While reader.Read()
            For i As Integer = 0 To 6
                Controls("hentr1_" & i).Text = reader(d(i) & "he1")
                Controls("hsal1_" & i).Text = reader(d(i) & "hs1")
                Controls("hentr2_" & i).Text = reader(d(i) & "he2")
                Controls("hsal2_" & i).Text = reader(d(i) & "hs2")
                ' The working-day box on Nhorario is checked only when that day's "l" column
                ' equals 1.
                CType(Nhorario.Controls("labo_" & i), CheckBox).Checked = (reader(d(i) & "l") = 1)
            Next
        Loop
        reader.Close()
        form1.dbCon.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Sends the chosen schedule id to updatehorario, which reads the working days from
        ' Nhorario.
        form1.updatehorario(horario.Text)
    End Sub
End Class
