' Builds a local MySQL schema for the program and saves the server and password used to reach it.
' One click handler connects as root to the server typed in serv with the password in pass. It
' creates the schema, two tables and a block of seed rows, and moves PB forward as stages finish.
' Any failure shows the message and returns before the settings are touched. When CheckBox1 is
' checked, all database work is skipped and only the settings are saved, after which the
' application ends.
Imports MySql.Data.MySqlClient
Imports System.Math

Public Class Crear_BD_local
    ''' <summary>
    ''' Class-level field used only as the counter of the seeding loop in Button1_Click.
    ''' </summary>
    Private x As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PB.Visible = True
        PB.Maximum = 100
        PB.Minimum = 0



        If CheckBox1.Checked = False Then

            Dim conexion As MySqlConnection

            Dim Cmd As MySqlCommand

            'Conexion con el servidor las tablas central se alojeraan en el mismo servidor local
            ' No default database is in the connection string, so every statement below names the
            ' schema explicitly.
            conexion = New MySqlConnection("server=" & serv.Text & ";uid=root;password=" & pass.Text & ";database=")
            Try

                ' If opening fails, the message is shown and execution goes on. The CREATE
                ' DATABASE below then throws on the unopened connection, and its Catch closes the
                ' connection and leaves.
                conexion.Open()

            Catch ex As MySqlException

                MsgBox(ex.Message)
            End Try


            PB.Value = 10

            'Creando la base localmente mandar herror sino se puede crear
            Dim query As String = "CREATE DATABASE `velnenix_VELTEVIK_Retail_NET_local`;"
            Cmd = New MySqlCommand
            Cmd.CommandText = query
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = conexion

            Try

                ' This also fails if the schema already exists, so settings are not saved on a
                ' second run against the same server; the message gives the server's reason.
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error de Conexion." & vbNewLine & ex.Message)
                conexion.Close()
                Exit Sub
            End Try

            PB.Value = 20


            'Creando Tablas
            Try

            'confiterminales
            query = "CREATE TABLE `velnenix_VELTEVIK_Retail_NET_local`.`confiterminales` (" & _
                     "  `id` int(11) NOT NULL AUTO_INCREMENT," & _
                     "  PRIMARY KEY (`id`)" & _
                    ") ENGINE=InnoDB;"

            Cmd = New MySqlCommand
            Cmd.CommandText = query
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = conexion

            ' A failing step from here on drops the database this run created, so running again
            ' starts afresh, and leaves the handler before the settings are saved.
            Cmd.ExecuteNonQuery()

            query = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET_local`.`confiterminales` ADD COLUMN `IP` varchar(40) NULL DEFAULT NULL;"

            Cmd = New MySqlCommand
            Cmd.CommandText = query
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = conexion

            Cmd.ExecuteNonQuery()


            query = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET_local`.`confiterminales` ADD COLUMN `descripcion` varchar(40) NULL DEFAULT NULL;"

            Cmd = New MySqlCommand
            Cmd.CommandText = query
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = conexion

            Cmd.ExecuteNonQuery()

            'conf
            PB.Value = 40

            query = "CREATE TABLE `velnenix_VELTEVIK_Retail_NET_local`.`configuracion` (" & _
                     "  `id` int(11) NOT NULL AUTO_INCREMENT," & _
                     "  PRIMARY KEY (`id`)" & _
                    ") ENGINE=InnoDB;"

            Cmd = New MySqlCommand
            Cmd.CommandText = query
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = conexion

            Cmd.ExecuteNonQuery()


            query = "ALTER TABLE `velnenix_VELTEVIK_Retail_NET_local`.`configuracion` ADD COLUMN `VALOR` varchar(40) NULL DEFAULT NULL;"

            Cmd = New MySqlCommand
            Cmd.CommandText = query
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = conexion

            Cmd.ExecuteNonQuery()


            'inserto los campos en configuracion
            For x = 0 To 50 Step 1

                query = "INSERT INTO velnenix_VELTEVIK_Retail_NET_local.configuracion(VALOR) values( '' )"

                Cmd = New MySqlCommand
                Cmd.CommandText = query
                Cmd.CommandType = CommandType.Text
                Cmd.Connection = conexion

                Cmd.ExecuteNonQuery()

            Next

            ' Relies on that numbering: id 4 is the fourth inserted row, which holds only because
            ' the table was just created and its AUTO_INCREMENT began at 1. MySQL compares the
            ' quoted '4' with the integer column numerically.
            query = "update velnenix_VELTEVIK_Retail_NET_local.configuracion set valor ='1.21' where id = '4'"

            Cmd = New MySqlCommand
            Cmd.CommandText = query
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = conexion

            Cmd.ExecuteNonQuery()

            Catch ex As Exception
                MsgBox(ex.Message)
                ' The drop reuses the connection opened above, which is still open at this point.
                Cmd = New MySqlCommand("DROP DATABASE `velnenix_VELTEVIK_Retail_NET_local`;", conexion)
                Cmd.ExecuteNonQuery()
                conexion.Close()
                Exit Sub
            End Try
            conexion.Close()

        End If


        ' Reached both after a successful build and when CheckBox1 is checked. Each value goes to
        ' the persisted settings and to form1's field, so the running main form sees it without
        ' reloading settings.
        My.Settings.pass_local = pass.Text
        form1.pass_local = pass.Text

        My.Settings.serv_local = serv.Text
        form1.serv_local = serv.Text

        ' Must run before End below, which stops the process at once, or the new values would not
        ' persist.
        My.Settings.Save()
        MsgBox("Proceso Finalizado, es preciso reiniciar el programa", MsgBoxStyle.OkOnly, Nothing)
        ' Closing form1 and then End terminate the whole application, which is why the message
        ' asks for a restart before the new values are used.
        form1.Close()
        End
    End Sub

    ''' <summary>
    ''' Also attached to Button1.Click but empty, so all of a click's work happens in Button1_Click.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub CrearBD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub
End Class
