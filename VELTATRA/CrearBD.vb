Imports MySql.Data.MySqlClient

''' <summary>
''' Creates the central database velnenix_VELTEVIK_Retail_NET on the server typed in serv, the way
''' Crear_BD_local creates the local one, and keeps what the especial connection needs.
''' </summary>
Public Class CrearBD

    ''' <summary>
    ''' Only a True result from crear_bd closes form1 and ends the process; on False the form stays
    ''' open so serv or pass can be corrected and the button pressed again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If crear_bd() Then
            MsgBox("Proceso Finalizado, es preciso reiniciar el programa", MsgBoxStyle.OkOnly, Nothing)
            ' As in Crear_BD_local, the new settings take effect on the next start.
            form1.Close()
            End
        End If
    End Sub

    ''' <summary>
    ''' Returns False, with nothing saved, when the server cannot be reached or the database cannot
    ''' be created. When CheckBox1 is checked only the server and password are saved.
    ''' </summary>
    Public Function crear_bd() As Boolean
        ' The bar runs from 0 to 100: 10 once connected, 20 once the database exists, 8 more for
        ' each of the nine tables (reaching 92), and 100 after the seed rows. With CheckBox1
        ' checked it is shown but never moved.
        PB.Visible = True
        PB.Maximum = 100
        PB.Minimum = 0

        ' The checked path opens no connection, so a wrong server or password is saved without
        ' being tried.
        If CheckBox1.Checked = False Then

            ' No database is named in the connection string, so it opens before
            ' velnenix_VELTEVIK_Retail_NET exists; the user is always root.
            Dim conexion As New MySqlConnection("server=" & serv.Text & ";uid=root;password=" & pass.Text & ";database=")
            Dim Cmd As MySqlCommand
            Try
                conexion.Open()
            Catch ex As MySqlException
                MsgBox(ex.Message)
                Return False
            End Try
            PB.Value = 10

            ' MySQL refuses CREATE DATABASE when the name already exists, so a second run against
            ' the same server stops here, returns False and leaves the existing database as it
            ' was.
            Cmd = New MySqlCommand("CREATE DATABASE `velnenix_VELTEVIK_Retail_NET`;", conexion)
            Try
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error de Conexion." & vbNewLine & ex.Message)
                conexion.Close()
                Return False
            End Try
            PB.Value = 20

            ' Each entry is a table name followed by its column list in parentheses; the loop adds
            ' the database prefix and the engine, so the first entry becomes CREATE TABLE
            ' `velnenix_VELTEVIK_Retail_NET`.usuarios (...) ENGINE=InnoDB;. The horarios entry
            ' relies on DiasHorario ending with a comma and a space.
            Dim tablas() As String = { _
                "usuarios (`id` int(11) NOT NULL AUTO_INCREMENT, `tarjeta` varchar(40) NOT NULL DEFAULT '', `nombre` varchar(40) NOT NULL DEFAULT '', " & _
                "`apellidos` varchar(60) NOT NULL DEFAULT '', `telefono` varchar(20) NOT NULL DEFAULT '', `fechaalta` varchar(20) NOT NULL DEFAULT '', " & _
                "`EMAIL` varchar(60) NOT NULL DEFAULT '', `ANACIMIENTO` varchar(20) NOT NULL DEFAULT '', `CARGO` varchar(40) NOT NULL DEFAULT '', " & _
                "`INFOEXTRA` varchar(255) NOT NULL DEFAULT '', `DEPARTAMENTO` int(11) NOT NULL DEFAULT 0, `seccion` varchar(20) NOT NULL DEFAULT '', " & _
                "`HORARIO` int(11) NOT NULL DEFAULT 0, `DF` varchar(1) NOT NULL DEFAULT 'f', `ACTIVO` int(11) NOT NULL DEFAULT 1, " & _
                "`password` varchar(40) NOT NULL DEFAULT '', PRIMARY KEY (`id`))", _
                "departamentos (`id` int(11) NOT NULL AUTO_INCREMENT, `descripcion` varchar(60) NOT NULL DEFAULT '', PRIMARY KEY (`id`))", _
                "secciones (`id` int(11) NOT NULL AUTO_INCREMENT, `ndepartamento` int(11) NOT NULL DEFAULT 0, `seccion` varchar(60) NOT NULL DEFAULT '', " & _
                "`password` varchar(40) NOT NULL DEFAULT '', PRIMARY KEY (`id`))", _
                "horarios (`id` int(11) NOT NULL AUTO_INCREMENT, " & DiasHorario() & "PRIMARY KEY (`id`))", _
                "fichajes (`id` int(11) NOT NULL AUTO_INCREMENT, `codusuario` varchar(20) NOT NULL DEFAULT '', `usuario` varchar(100) NOT NULL DEFAULT '', " & _
                "`fecha` date NULL DEFAULT NULL, `hora` varchar(20) NOT NULL DEFAULT '', `retraso` varchar(20) NOT NULL DEFAULT '', " & _
                "`anticipo` varchar(20) NOT NULL DEFAULT '', `ES` varchar(10) NOT NULL DEFAULT '', PRIMARY KEY (`id`))", _
                "incidencias (`id` int(11) NOT NULL AUTO_INCREMENT, `codusuario` varchar(20) NOT NULL DEFAULT '', `usuario` varchar(100) NOT NULL DEFAULT '', " & _
                "`fecha` date NULL DEFAULT NULL, `hora_inicio` varchar(20) NOT NULL DEFAULT '', `hora_final` varchar(20) NOT NULL DEFAULT '', " & _
                "`incidencia` varchar(20) NOT NULL DEFAULT '', `estado` varchar(20) NOT NULL DEFAULT '', PRIMARY KEY (`id`))", _
                "tipos_incidencia (`id` int(11) NOT NULL AUTO_INCREMENT, `descripcion` varchar(60) NOT NULL DEFAULT '', PRIMARY KEY (`id`))", _
                "partes (`id` int(11) NOT NULL AUTO_INCREMENT, `cod_encargado` varchar(20) NOT NULL DEFAULT '', `encargado` varchar(100) NOT NULL DEFAULT '', " & _
                "`cod_empleado` varchar(20) NOT NULL DEFAULT '', `empleado` varchar(100) NOT NULL DEFAULT '', `empleado_no_identificado` varchar(100) NOT NULL DEFAULT '', " & _
                "`cod_testigo` varchar(20) NOT NULL DEFAULT '', `testigo` varchar(100) NOT NULL DEFAULT '', `tema` varchar(100) NOT NULL DEFAULT '', " & _
                "`descripcion` text NULL, `fecha` varchar(20) NOT NULL DEFAULT '', `hora` varchar(20) NOT NULL DEFAULT '', " & _
                "`gravedad` varchar(20) NOT NULL DEFAULT '', PRIMARY KEY (`id`))", _
                "empresa (`ID` int(11) NOT NULL AUTO_INCREMENT, `empresa` varchar(100) NOT NULL DEFAULT '', `nif` varchar(20) NOT NULL DEFAULT '', " & _
                "`direccion` varchar(100) NOT NULL DEFAULT '', `telefono` varchar(20) NOT NULL DEFAULT '', PRIMARY KEY (`ID`))"}

            ' A failing step drops the database this run created, so running again starts afresh.
            Try
                ' Tables are created in array order; the first failure jumps to the Catch with the
                ' tables made so far, which the DROP removes together with the database.
                For Each tabla As String In tablas
                    Cmd = New MySqlCommand("CREATE TABLE `velnenix_VELTEVIK_Retail_NET`." & tabla & " ENGINE=InnoDB;", conexion)
                    Cmd.ExecuteNonQuery()
                    PB.Value = PB.Value + 8
                Next

                ' The nine incidence types that tipoinici shows and the company row ID 1 that
                ' update_empresa changes.
                For x As Integer = 1 To 9
                    ' On the freshly created table AUTO_INCREMENT numbers these rows 1 to 9, each
                    ' with an empty description.
                    Cmd = New MySqlCommand("INSERT INTO velnenix_VELTEVIK_Retail_NET.tipos_incidencia(descripcion) values('')", conexion)
                    Cmd.ExecuteNonQuery()
                Next
                ' The company row is given ID 1 explicitly rather than left to AUTO_INCREMENT.
                Cmd = New MySqlCommand("INSERT INTO velnenix_VELTEVIK_Retail_NET.empresa(ID) values(1)", conexion)
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Cmd = New MySqlCommand("DROP DATABASE `velnenix_VELTEVIK_Retail_NET`;", conexion)
                Cmd.ExecuteNonQuery()
                conexion.Close()
                Return False
            End Try
            conexion.Close()
            PB.Value = 100
        End If

        ' The central database is reached through the especial connection from the next start.
        My.Settings.tp_p_servidor = serv.Text
        ' The saved user matches the root user the tables were created with.
        My.Settings.tp_p_usuario = "root"
        My.Settings.tp_p_password = pass.Text
        My.Settings.tp_p_si_o_no = True
        ' Save raises SettingsSaving, whose handler in MySettings rewrites every value so the four
        ' settings are stored as set.
        My.Settings.Save()
        Return True
    End Function

    ''' <summary>
    ''' The entry and exit times and the working-day flag of each weekday, l to d.
    ''' </summary>
    Private Function DiasHorario() As String
        ' Builds five columns per weekday, 35 in all: for l they are `lhe1`, `lhs1`, `lhe2`,
        ' `lhs2` as varchar(8) defaulting to '00:00' and `ll` as int defaulting to 0. The flag
        ' columns ll to dl are the ones Nhorario fills from its day checkboxes.
        Dim cols As String = ""
        For Each d As String In New String() {"l", "m", "x", "j", "v", "s", "d"}
            cols = cols & "`" & d & "he1` varchar(8) NOT NULL DEFAULT '00:00', `" & d & "hs1` varchar(8) NOT NULL DEFAULT '00:00', `" & _
                d & "he2` varchar(8) NOT NULL DEFAULT '00:00', `" & d & "hs2` varchar(8) NOT NULL DEFAULT '00:00', `" & d & "l` int(11) NOT NULL DEFAULT 0, "
        Next
        ' The text ends with ", " so the caller can append PRIMARY KEY directly.
        Return cols
    End Function
End Class
