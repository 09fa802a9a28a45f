Imports MySql.Data.MySqlClient

Public Class Nhorario

    ''' <summary>
    ''' Creates the schedule numbered in Numnhorario with its working days. Its times are given
    ''' later in listhorarios.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dias() As CheckBox = {labo_0, labo_1, labo_2, labo_3, labo_4, labo_5, labo_6}
        form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO `horarios" & form1.server.Text & "` (id, ll, ml, xl, jl, vl, sl, dl) values(@id, @d0, @d1, @d2, @d3, @d4, @d5, @d6)", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", Numnhorario.Text)
        For i As Integer = 0 To 6
            cmd.Parameters.AddWithValue("@d" & i, If(dias(i).Checked, 1, 0))
        Next
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.ulthorario()
    End Sub
End Class
