''' <summary>
''' Splash form that shows the application version, runs form1.comprobar_licencia and then starts
''' Timer1. Each tick raises the counter T and sets the label and progress bar in steps of 25. On
''' the tick after T reaches 4, it shows form1, hides itself and stops the timer, so the switch
''' takes five ticks.
''' </summary>
Public Class inicio

    ''' <summary>
    ''' Starts at 0 and is only changed by Timer1_Tick.
    ''' </summary>
    Dim T As Integer ' Timer controller

    Private Sub version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles version.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub inicio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProgressBar1.Maximum = 100
        version.Text = My.Application.Info.Version.ToString
        ' Shows the registration, machine number and serial while the splash counts up.
        form1.comprobar_licencia()
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' This check comes before the increment, so the 100% step stays visible for a full timer
        ' interval before form1 appears.
        If T = 4 Then
            form1.Show()
            Me.Hide()
            ' Stopping the timer here keeps later ticks from calling form1.Show again.
            Timer1.Enabled = False

        Else
            With ProgressBar1
                T = T + 1
                Select Case T
                    Case 1
                        Label8.Text = "Cargando base de datos"
                        .Value = 25
                    Case 2
                        Label8.Text = "Cargando Configuracion"
                        .Value = 50
                    Case 3
                        Label8.Text = "Cargando VELTEVIK"
                        .Value = 75
                    Case 4
                        Label8.Text = "Iniciando aplicacion"
                        .Value = 100
                End Select
            End With

        End If
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub
End Class
