Public Class listinci

    ''' <summary>
    ''' Puts the chosen incidence on terminal 1's incidence step and identifies the finger on the
    ''' reader through Fichar, so anotar_fichaje opens or closes that user's incidence.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.inci_term1 = Split(incidencia.Text, " ")(0)
        form1.num_menu_term_1 = "0,0,2"
        form1.FicharToolStripMenuItem.PerformClick()
        Me.Close()
    End Sub
End Class
