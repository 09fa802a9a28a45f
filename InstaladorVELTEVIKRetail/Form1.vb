Public Class Form1

    ''' <summary>
    ''' The executable's folder, whatever the working directory. Every installer, driver and help
    ''' path below is resolved against it.
    ''' </summary>
    Public AppPath As String = Application.StartupPath

   

    
    '---------------------------------'
    'Instalador de Base de Datos Mysql'
    '---------------------------------'

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Process.Start returns without waiting for the installer. If the launch fails, for
        ' example because the file is missing, the error is shown to the operator.
        Try
            System.Diagnostics.Process.Start(AppPath + "\data\mysqlserver.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '------------------------------------'
    'Fin instalador de Base de datos VELTEVIK'
    '------------------------------------'


    '-------------------------'
    'Instalador de Base de VELTEVIK'
    '-------------------------'

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            System.Diagnostics.Process.Start(AppPath + "\data\setup.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '------------------------------'
    'Fin instalador de Base de VELTEVIK'
    '------------------------------'

    '-----------------'
    'Connector Mysql'
    '-----------------'

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            System.Diagnostics.Process.Start(AppPath + "\data\MySQLDriverCS.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '--------------------------'
    'Fin instalador de Connector'
    '---------------------------'

    '-----------------'
    '   Ayuda VELTEVIK     '
    '-----------------'

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' As with the installer buttons, a failure here is reported to the operator.
            Help.ShowHelp(Me, AppPath + "\Ayuda VELTEVIK Retail.chm")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar ayuda", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '--------------------------'
    'Fin instalador de ayuda'
    '---------------------------'


    '-----------------'
    'DotNetFramework'
    '-----------------'

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            System.Diagnostics.Process.Start(AppPath + "\data\dotnetfx.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '--------------------------'
    'Fin instalador de DotNetFramework'
    '---------------------------'

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Try

            ' A file that fails to copy ends the copies, skips the registration and shows the
            ' guidance below.
            ' The destination drive comes from un_d, not the combo box. It is "C:" until
            ' Establecer is pressed; choosing "D:" gives
            ' "D:\windows\system32\PrKBIOMAXctl.oca".
            FileCopy(AppPath + "\data\PrKBIOMAXctl.oca", un_d.Text + "\windows\system32\PrKBIOMAXctl.oca")
            FileCopy(AppPath + "\data\PrKBIOMAXctl.ocx", un_d.Text + "\windows\system32\PrKBIOMAXctl.ocx")
            FileCopy(AppPath + "\data\DaldaTor.dll", un_d.Text + "\windows\system32\DaldaTor.dll")
            FileCopy(AppPath + "\data\NBioBSP.dll", un_d.Text + "\windows\system32\NBioBSP.dll")
            FileCopy(AppPath + "\data\NBioBSPCOM.dll", un_d.Text + "\windows\system32\NBioBSPCOM.dll")
            FileCopy(AppPath + "\data\PrKBIOMAXnet.dll", un_d.Text + "\windows\system32\PrKBIOMAXnet.dll")
            FileCopy(AppPath + "\data\NSearch.dll", un_d.Text + "\windows\system32\NSearch.dll")
            FileCopy(AppPath + "\data\MSADODC.DEP", un_d.Text + "\windows\system32\MSADODC.DEP")
            FileCopy(AppPath + "\data\msadodc.ocx", un_d.Text + "\windows\system32\msadodc.ocx")
            FileCopy(AppPath + "\data\adodb.dll", un_d.Text + "\windows\system32\adodb.dll")
            FileCopy(AppPath + "\data\MySql.Data.dll", un_d.Text + "\windows\system32\MySql.Data.dll")
            ' Registration comes after the copies because regsvr32 is pointed at the system32
            ' copies. Only these four files are registered. Quotes are stripped from the drive
            ' text so the quoted path stays one argument.
            Try
                ' Shell does not wait by default, so the four regsvr32 runs may overlap.
                Shell("regsvr32 """ + un_d.Text.Replace("""", "") + "\windows\system32\msadodc.ocx""")
            Catch

            End Try
            Try
                Shell("regsvr32 """ + un_d.Text.Replace("""", "") + "\windows\system32\PrKBIOMAXctl.ocx""")
            Catch

            End Try
            Try
                Shell("regsvr32 """ + un_d.Text.Replace("""", "") + "\windows\system32\DaldaTor.dll""")
            Catch
            End Try
            Try
                Shell("regsvr32 """ + un_d.Text.Replace("""", "") + "\windows\system32\NBioBSPCOM.dll""")
            Catch
            End Try
        Catch ex As Exception
            ' Handle Errors
            MsgBox(ex.ToString)

            MsgBox("Error Copiando drivers. " _
            & vbCrLf & _
            vbCrLf & _
            "Si usted esta usando WINDOWS VISTA por favor deshabilite el control de cuentas por windows mientras realiza la instalacion." _
            & vbCrLf & _
            vbCrLf & _
            "Vaya a 'Panel de Control' -> 'Cuentas de Usuario' -> 'Desactivar el Control de Cuentas de Usuario.'" _
            & vbCrLf & _
            vbCrLf & _
            "Reinicie y prosiga con la instalacion.")

        End Try


    End Sub

   
    
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            ' Button7 is disabled in the designer, like Button6. The .msi opens through its file
            ' association.
            System.Diagnostics.Process.Start(AppPath + "\data\mysql-connector-odbc-3.51.26-win32.msi")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' End stops the process at once, without the usual form closing events.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        End
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' The combo box text is copied as typed, so any value becomes the drive prefix for the
        ' driver copies.
        un_d.Text = ComboBox1.Text

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            System.Diagnostics.Process.Start(AppPath + "\SLK\Install\setup.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Try
            System.Diagnostics.Process.Start(AppPath + "\data\Kversion\setup.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar instalador", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
