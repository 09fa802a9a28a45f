Public Class sirenas

    ''' <summary>
    ''' Closing the dialog only hides it, so the siren times stay in this instance, where Timer4 reads them.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
