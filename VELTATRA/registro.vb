Imports System.Net.Mail

''' <summary>
''' Registration screen. The licence is only confirmed through the maker's I.A.D. server, so this
''' screen mails the request and never marks the program as registered itself.
''' </summary>
Public Class registro

    ''' <summary>
    ''' Mails the maker through the SMTP server named by the setting servidor_smtp. A failure is
    ''' thrown to the caller.
    ''' </summary>
    Public Sub enviar_Email(ByVal asunto As String, ByVal cuerpo As String)
        Dim correo As New MailMessage("registro@velnenix.example", "registro@velnenix.example", asunto, cuerpo)
        Dim smtp As New SmtpClient(My.Settings.servidor_smtp)
        smtp.Send(correo)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            enviar_Email("Solicitud de Registro-" & nempresa.Text & "-" & nmaquina.Text & "-" & nserie.Text, nempresa.Text & "-" & nmaquina.Text & "-" & nserie.Text)
            MsgBox("Solicitud de registro enviada. Recibira su licencia a traves de I.A.D.")
        Catch
            MsgBox("No se pudo enviar la solicitud de registro.")
        End Try
    End Sub
End Class
