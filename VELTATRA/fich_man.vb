Public Class fich_man

    ' The item text starts with the code, followed by a space.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.num_menu_term_1 = "0"
        form1.UserIdentifymanual(Split(usuarios.Text, " ")(0))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.inci_term1 = Split(incidencia.Text, " ")(0)
        form1.num_menu_term_1 = "0,0,2"
        form1.UserIdentifymanual(Split(usuarios.Text, " ")(0))
    End Sub
End Class
