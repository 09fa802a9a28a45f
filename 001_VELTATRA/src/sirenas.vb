Public Class sirenas

    ''' <summary>
    ''' Hide keeps the siren times in this instance, where Timer4 reads them.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
