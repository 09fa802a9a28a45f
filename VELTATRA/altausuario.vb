''' <summary>
''' Collects a new user's details; picking a department reloads its sections, and saving stores the
''' user through form1 then shows the next code.
''' </summary>
Public Class altausuario

    Private Sub departamentoALTA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles departamentoALTA.SelectedIndexChanged
        form1.llenarseccionesalta2()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.Guardaralta()
        ' Shows the code the next user will get.
        form1.ultid()
    End Sub
End Class
