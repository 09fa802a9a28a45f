' Adds to form1 the work behind several menu items: saving an edited user record, building a
' paired clock-in/clock-out listing with time totals, splitting users by status, and loading
' incident-type descriptions. Each routine closes the shared dbCon if it is set, reopens it, and
' closes it again when done. Table names other than temporal get the text of server appended
' through TablaConSufijo. The paired listing rebuilds the table temporal, fills it pair by pair
' from fichajes, and then calls showgrid5 to bind that table to the fichemp grid, so showgrid5
' shows whatever the last build left there.
Imports PrKBIOMAXnet
Imports System
Imports System.Data
Imports System.IO.Ports
Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Dim retraso As Date
    Dim anticipo As Date
    ''' <summary>
    ''' Holds the df column of the last user row read by empleadostrabajando, and keeps that value
    ''' after the method returns.
    ''' </summary>
    Dim Estado As String

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Writes the fields of the listusu form back to the USUARIOS row whose ID equals the text of
    ''' cod, then calls showgrid to refresh the main grid. A section and a department must be
    ''' selected before this is called, because both selections are read without a check.
    ''' </summary>
    Public Sub guardarlistusuarios()

        'guardando modificaciones de ficha de usuario
        Dim x As listusu = listusu
        Dim i, j As Integer
        Dim seccio As String
        Dim l As Integer
        Dim editar As MySqlCommand
        Dim pos As Integer

        ' Activo is stored as the text "1" when checked and "0" otherwise.
        If x.Activo.Checked = True Then
            i = 1
        Else
            i = 0
        End If

        'Encontrando el id de la dep y secc
        l = Len(x.seccion.SelectedItem.ToString)
        ' The section code is the text of the selected item up to its first space; for example,
        ' "12 Almacen" gives "12". An item with no space leaves seccio as Nothing, and an item
        ' that starts with a space gives an empty code.
        For j = 1 To l
            If Mid(x.seccion.SelectedItem.ToString, j, 1) = " " Then
                pos = j - 1
                seccio = Mid(x.seccion.SelectedItem.ToString, 1, pos)
                Exit For
            End If
        Next
        ' Closing first lets Open succeed even when an earlier routine left the connection open.
        If Not dbCon Is Nothing Then dbCon.Close()
        'actualizando
        dbCon.Open()
        editar = New MySqlCommand
        ' The table name is the only part built into the text; every field value is passed as a
        ' parameter.
        editar.CommandText = "update " & TablaConSufijo("USUARIOS") & " set tarjeta = @tarjeta, nombre= @nombre, apellidos =@apellidos, password = @password, telefono = @telefono, cargo = @cargo, infoextra = @infoextra,departamento = @departamento, seccion = @seccion, horario = @horario, activo = @activo Where ID = @id"
        editar.Parameters.AddWithValue("@tarjeta", x.Ntarjeta.Text)
        editar.Parameters.AddWithValue("@nombre", x.nombre.Text)
        editar.Parameters.AddWithValue("@apellidos", x.apellidos.Text)
        editar.Parameters.AddWithValue("@password", x.TextBox1.Text)
        editar.Parameters.AddWithValue("@telefono", x.telefono.Text)
        editar.Parameters.AddWithValue("@cargo", x.CARGO.Text)
        editar.Parameters.AddWithValue("@infoextra", x.INFOEXTRA.Text)
        ' The department's id is kept in form1 by list position; the schedule list shows the ids.
        editar.Parameters.AddWithValue("@departamento", CStr(IdDepartamento(x.departamento.SelectedIndex)))
        ' When no space was found, an empty string is stored as the section.
        editar.Parameters.AddWithValue("@seccion", If(seccio, ""))
        ' The first schedule entry means no schedule and is stored as "0".
        editar.Parameters.AddWithValue("@horario", If(x.horario.SelectedIndex > 0, CStr(x.horario.SelectedItem), "0"))
        editar.Parameters.AddWithValue("@activo", CStr(i))
        ' The match is on the text of cod, so when no row has that ID, nothing is changed.
        editar.Parameters.AddWithValue("@id", x.cod.Text)
        editar.CommandType = CommandType.Text
        editar.Connection = dbCon
        editar.ExecuteNonQuery()
        dbCon.Close()

        showgrid()

        x = Nothing
    End Sub

    ''' <summary>
    ''' The user list is filled before the dialog opens modally, so the dialog shows current users.
    ''' </summary>
    Private Sub ListadoDeFichajesEmparejadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeFichajesEmparejadosToolStripMenuItem.Click, ListadoDeFichajesEmparejadosToolStripMenuItem1.Click
        llenarusuarios()
        fichemp.ShowDialog()

    End Sub
    ''' <summary>
    ''' Builds the paired listing for the user selected in fichemp between the two dates. It
    ''' recreates temporal, reads that user's fichajes rows, and pairs each Entrada row with the
    ''' next row of any other kind, inserting one row per pair. Along the way it totals worked, lost
    ''' (retraso) and added (anticipo) time. The totals appear as text in three fichemp labels.
    ''' </summary>
    Public Sub creartablatempfichajesemparaejados()

        Dim EOS As String
        Dim fecha As String
        Dim entrada As Date
        Dim salida As Date

        Dim mis As MySqlCommand

        Dim tablenew As String
        Dim Tot_Horas As Date
        Dim nombre_usuario As String
        Dim codigo As String
        Dim l, s, pos2 As Integer
        Dim dr As IDataReader
        Dim H_Perdidas As Date
        Dim H_Anadidas As Date
        Dim retraso As Date
        Dim anticipo As Date
        Dim H_TRABAJADA As Date
        Dim String1, String2, String3 As String
        Dim cmd_MYSQL As MySqlCommand

        Dim mycmd2 As MySqlCommand
        Dim tiempo_Diferencia_day, tiempo_Diferencia_Horas, tiempo_Diferencia_Minutos, tiempo_Diferencia_Segundos As String

        ' Index 0 of the user list counts as no selection, so the method stops before touching the
        ' database.
        If fichemp.usuariosempa.SelectedIndex = 0 Then
            MsgBox("Por favor Seleccione Usuario")
            Return
        End If

        If Not dbCon Is Nothing Then dbCon.Close()
        dbCon.Open()

        tablenew = "temporal"

        ToolStripStatusLabel3.Text = "Procesando..."

        'borrando la tabla si existe

        Try

            ' An error from the drop, such as the table not existing yet, is ignored so the
            ' rebuild can go on.
            mis = New MySqlCommand
            mis.CommandText = "drop table " & tablenew
            mis.CommandType = CommandType.Text
            mis.Connection = dbCon
            mis.ExecuteNonQuery()
        Catch
        End Try

        'Creando la tabla 

        'tabla temporal 
        String1 = "CREATE TABLE `" & tablenew & "` (" & _
             "  `id` int(11) NOT NULL AUTO_INCREMENT," & _
             "  PRIMARY KEY (`id`)" & _
             ") ENGINE=InnoDB;"

        ' The table is created with only an id, and each column is added by its own ALTER. Every
        ' column is varchar(40), so dates and times are stored as text.
        cmd_MYSQL = New MySqlCommand
        cmd_MYSQL.CommandText = String1
        cmd_MYSQL.CommandType = CommandType.Text
        cmd_MYSQL.Connection = dbCon
        cmd_MYSQL.ExecuteNonQuery()

        String1 = "ALTER TABLE `" & tablenew & "` ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"
        cmd_MYSQL = New MySqlCommand
        cmd_MYSQL.CommandText = String1
        cmd_MYSQL.CommandType = CommandType.Text
        cmd_MYSQL.Connection = dbCon
        cmd_MYSQL.ExecuteNonQuery()

        String1 = "ALTER TABLE `" & tablenew & "` ADD COLUMN `usuario` varchar(40) NULL DEFAULT NULL;"
        cmd_MYSQL = New MySqlCommand
        cmd_MYSQL.CommandText = String1
        cmd_MYSQL.CommandType = CommandType.Text
        cmd_MYSQL.Connection = dbCon
        cmd_MYSQL.ExecuteNonQuery()

        String1 = "ALTER TABLE `" & tablenew & "` ADD COLUMN `fecha` varchar(40) NULL DEFAULT NULL;"
        cmd_MYSQL = New MySqlCommand
        cmd_MYSQL.CommandText = String1
        cmd_MYSQL.CommandType = CommandType.Text
        cmd_MYSQL.Connection = dbCon
        cmd_MYSQL.ExecuteNonQuery()

        String1 = "ALTER TABLE `" & tablenew & "` ADD COLUMN `Entrada` varchar(40) NULL DEFAULT NULL;"
        cmd_MYSQL = New MySqlCommand
        cmd_MYSQL.CommandText = String1
        cmd_MYSQL.CommandType = CommandType.Text
        cmd_MYSQL.Connection = dbCon
        cmd_MYSQL.ExecuteNonQuery()

        String1 = "ALTER TABLE `" & tablenew & "` ADD COLUMN `Salida` varchar(40) NULL DEFAULT NULL;"
        cmd_MYSQL = New MySqlCommand
        cmd_MYSQL.CommandText = String1
        cmd_MYSQL.CommandType = CommandType.Text
        cmd_MYSQL.Connection = dbCon
        cmd_MYSQL.ExecuteNonQuery()

        String1 = "ALTER TABLE `" & tablenew & "` ADD COLUMN `Horas_Trabajadas` varchar(40) NULL DEFAULT NULL;"
        cmd_MYSQL = New MySqlCommand
        cmd_MYSQL.CommandText = String1
        cmd_MYSQL.CommandType = CommandType.Text
        cmd_MYSQL.Connection = dbCon
        cmd_MYSQL.ExecuteNonQuery()

        Dim x As fichemp = fichemp
        Dim cmd2 As New MySqlCommand

        ' The user code is parsed the same way as the section in guardarlistusuarios; when no
        ' space is found, codigo stays Nothing and an empty code is queried.
        l = Len(x.usuariosempa.SelectedItem.ToString)
        For s = 1 To l
            If Mid(x.usuariosempa.SelectedItem.ToString, s, 1) = " " Then
                pos2 = s - 1
                codigo = Mid(x.usuariosempa.SelectedItem.ToString, 1, pos2)
                Exit For
            End If
        Next


        cmd2.Connection = dbCon
        ' No ORDER BY is given, so the pairing below depends on the order in which the server
        ' returns rows.
        cmd2.CommandText = "SELECT * FROM " & TablaConSufijo("fichajes") & " where (codusuario = @codigo) and (fecha between @fecha1 And @fecha2)"
        cmd2.Parameters.AddWithValue("@codigo", If(codigo, ""))
        cmd2.Parameters.AddWithValue("@fecha1", x.fechalistadosemp1.Text)
        cmd2.Parameters.AddWithValue("@fecha2", x.fechalistadosemp2.Text)
        cmd2.CommandType = CommandType.Text

        Try
            ' On failure the method returns with dbCon still open and temporal empty; the next
            ' routine's close-then-open handles the connection.
            dr = cmd2.ExecuteReader()
        Catch
            MsgBox("Error")
            Exit Sub
        End Try

        While dr.Read

            nombre_usuario = dr.Item("usuaRIO")
            EOS = dr.Item("ES")
            fecha = dr.Item("fecha")
            ' If the column is null or cannot convert, the row counts as no time. These locals
            ' hide the form fields of the same name.
            Try
                ' A value of "00:00" converts to a midnight Date, and only its hour, minute and
                ' second are used below.
                retraso = dr.Item("retraso")
            Catch
                retraso = "00:00"
            End Try
            Try
                anticipo = dr.Item("anticipo")
            Catch
                anticipo = "00:00"
            End Try

            ' Both rows of a pair add their own retraso and anticipo, so a pair counts its entry
            ' delay and its exit delay together.
            If EOS = "Entrada" Then
                entrada = dr.Item("hora")

                ' The totals start at the default Date, 1 January of year 1 at 00:00:00. Time past
                ' 24 hours rolls into the Day part, which the formatting after the loop turns back
                ' into hours.
                H_Perdidas = H_Perdidas.AddHours(retraso.Hour)
                H_Perdidas = H_Perdidas.AddMinutes(retraso.Minute)
                H_Perdidas = H_Perdidas.AddSeconds(retraso.Second)

                H_Anadidas = H_Anadidas.AddHours(anticipo.Hour)
                H_Anadidas = H_Anadidas.AddMinutes(anticipo.Minute)
                H_Anadidas = H_Anadidas.AddSeconds(anticipo.Second)

            Else
                salida = dr.Item("hora")
                'CALCULAR TIEMPO TRABAJADO
                Try
                    ' When sTiempo(entrada, salida) throws, the fallback takes 24 hours minus the
                    ' hours, minutes and seconds of sTiempo(salida, entrada). For example,
                    ' 02:30:00 gives 00:00 + 24h − 2h − 30m = 21:30:00.
                    H_TRABAJADA = sTiempo(entrada, salida)

                Catch
                    H_TRABAJADA = "00:00:00"
                    Dim Tvar4 As Date = sTiempo(salida, entrada)
                    H_TRABAJADA = H_TRABAJADA.AddHours(24)
                    H_TRABAJADA = H_TRABAJADA.AddHours(-Tvar4.Hour)
                    H_TRABAJADA = H_TRABAJADA.AddMinutes(-Tvar4.Minute)
                    H_TRABAJADA = H_TRABAJADA.AddSeconds(-Tvar4.Second)


                End Try

                'sumando horas trabajadas

                Tot_Horas = Tot_Horas.AddHours(H_TRABAJADA.Hour)
                ' Only the hour, minute and second parts of each pair's time are added, so the Day
                ' part of H_TRABAJADA is dropped.
                Tot_Horas = Tot_Horas.AddMinutes(H_TRABAJADA.Minute)
                Tot_Horas = Tot_Horas.AddSeconds(H_TRABAJADA.Second)


                H_Perdidas = H_Perdidas.AddHours(retraso.Hour)
                H_Perdidas = H_Perdidas.AddMinutes(retraso.Minute)
                H_Perdidas = H_Perdidas.AddSeconds(retraso.Second)

                H_Anadidas = H_Anadidas.AddHours(anticipo.Hour)
                H_Anadidas = H_Anadidas.AddMinutes(anticipo.Minute)
                H_Anadidas = H_Anadidas.AddSeconds(anticipo.Second)

                'insertando en temporal
                If Not dbCon2 Is Nothing Then dbCon2.Close()
                ' Inserts use dbCon2 because dbCon still has the reader dr open, and a MySQL
                ' connection allows only one open reader at a time.
                dbCon2.Open()
                mycmd2 = New MySqlCommand
                mycmd2.CommandText = "INSERT INTO " & tablenew & " (codusuario,usuario,fecha,entrada,salida, horas_trabajadas) values(@codusuario,@usuario,@fecha,@entrada,@salida, @horas)"
                ' The user code taken from the item text, as in the query above.
                mycmd2.Parameters.AddWithValue("@codusuario", If(codigo, ""))
                mycmd2.Parameters.AddWithValue("@usuario", nombre_usuario)
                mycmd2.Parameters.AddWithValue("@fecha", fecha)
                ' CStr formats the Date in the current culture before it is stored in a varchar
                ' column.
                mycmd2.Parameters.AddWithValue("@entrada", CStr(entrada))
                mycmd2.Parameters.AddWithValue("@salida", CStr(salida))
                mycmd2.Parameters.AddWithValue("@horas", CStr(H_TRABAJADA))
                mycmd2.CommandType = CommandType.Text
                mycmd2.Connection = dbCon2
                mycmd2.ExecuteNonQuery()
                dbCon2.Close()
                ' Resetting the times after each pair means an exit with no entry before it is
                ' paired with midnight. A second Entrada before an exit overwrites the first one.
                entrada = "00:00:00"
                salida = "00:00:00"

            End If

        End While

        dr.Close()
        dr = Nothing

        tiempo_Diferencia_day = "0"
        tiempo_Diferencia_Horas = "0"
        tiempo_Diferencia_Minutos = "0"
        tiempo_Diferencia_Segundos = "0"



        ' Day starts at 1, so each extra day adds 24 hours. For example, day 2 at 03:05:09 gives
        ' 24 + 3 = 27, shown as "27:05:09". Any one-digit part gets a leading zero, so 3 becomes
        ' "03".
        If Tot_Horas.Day <> 1 Then
            tiempo_Diferencia_day = 24 * (Tot_Horas.Day - 1)
        End If

        tiempo_Diferencia_Horas = Int(tiempo_Diferencia_day) + Tot_Horas.Hour
        If Len(tiempo_Diferencia_Horas) = 1 Then
            tiempo_Diferencia_Horas = "0" & tiempo_Diferencia_Horas
        End If

        tiempo_Diferencia_Minutos = Tot_Horas.Minute
        If Len(tiempo_Diferencia_Minutos) = 1 Then
            tiempo_Diferencia_Minutos = "0" & tiempo_Diferencia_Minutos
        End If

        tiempo_Diferencia_Segundos = Tot_Horas.Second
        If Len(tiempo_Diferencia_Segundos) = 1 Then
            tiempo_Diferencia_Segundos = "0" & tiempo_Diferencia_Segundos
        End If

        ' String1 is reused here and now holds the total worked time as text.
        String1 = tiempo_Diferencia_Horas & ":" & tiempo_Diferencia_Minutos & ":" & tiempo_Diferencia_Segundos


        tiempo_Diferencia_day = "0"
        tiempo_Diferencia_Horas = "0"
        tiempo_Diferencia_Minutos = "0"
        tiempo_Diferencia_Segundos = "0"

        ' Lost time is formatted the same way, with extra days turned into hours.
        If H_Perdidas.Day <> 1 Then
            tiempo_Diferencia_day = 24 * (H_Perdidas.Day - 1)
        End If

        tiempo_Diferencia_Horas = Int(tiempo_Diferencia_day) + H_Perdidas.Hour
        If Len(tiempo_Diferencia_Horas) = 1 Then
            tiempo_Diferencia_Horas = "0" & tiempo_Diferencia_Horas
        End If

        tiempo_Diferencia_Minutos = H_Perdidas.Minute
        If Len(tiempo_Diferencia_Minutos) = 1 Then
            tiempo_Diferencia_Minutos = "0" & tiempo_Diferencia_Minutos
        End If

        tiempo_Diferencia_Segundos = H_Perdidas.Second
        If Len(tiempo_Diferencia_Segundos) = 1 Then
            tiempo_Diferencia_Segundos = "0" & tiempo_Diferencia_Segundos
        End If

        String2 = tiempo_Diferencia_Horas & ":" & tiempo_Diferencia_Minutos & ":" & tiempo_Diferencia_Segundos

        tiempo_Diferencia_day = "0"
        tiempo_Diferencia_Horas = "0"
        tiempo_Diferencia_Minutos = "0"
        tiempo_Diferencia_Segundos = "0"

        ' Added time is formatted the same way, with extra days turned into hours.
        If H_Anadidas.Day <> 1 Then
            tiempo_Diferencia_day = 24 * (H_Anadidas.Day - 1)
        End If

        tiempo_Diferencia_Horas = Int(tiempo_Diferencia_day) + H_Anadidas.Hour
        If Len(tiempo_Diferencia_Horas) = 1 Then
            tiempo_Diferencia_Horas = "0" & tiempo_Diferencia_Horas
        End If

        tiempo_Diferencia_Minutos = H_Anadidas.Minute
        If Len(tiempo_Diferencia_Minutos) = 1 Then
            tiempo_Diferencia_Minutos = "0" & tiempo_Diferencia_Minutos
        End If

        tiempo_Diferencia_Segundos = H_Anadidas.Second
        If Len(tiempo_Diferencia_Segundos) = 1 Then
            tiempo_Diferencia_Segundos = "0" & tiempo_Diferencia_Segundos
        End If

        String3 = tiempo_Diferencia_Horas & ":" & tiempo_Diferencia_Minutos & ":" & tiempo_Diferencia_Segundos
        dbCon.Close()

        ' This runs after dbCon is closed; showgrid5 reopens the connection itself to read
        ' temporal.
        showgrid5()

        x.tretraso.Text = "Total Horas Perdidas del Horario: " & String2
        x.tanticipo.Text = "Total Horas Añadidas al Horario: " & String3
        x.thoras.Text = "Total Horas Trabajadas : " & String1

        ToolStripStatusLabel3.Text = ""

        x = Nothing
    End Sub
    ''' <summary>
    ''' Appends the text of server to the base name and wraps the result in backticks. Any backtick
    ''' inside is doubled, so the whole text stays one quoted identifier; for example, "USUARIOS"
    ''' with server "01" gives `USUARIOS01`.
    ''' </summary>
    Private Function TablaConSufijo(ByVal nombre As String) As String
        Return "`" & (nombre & server.Text).Replace("`", "``") & "`"
    End Function
    ''' <summary>
    ''' Both arguments must have at least two colon-separated parts, hours and minutes; any seconds
    ''' are ignored. h1 becomes a time on 1 January 1900, and h2's hours and minutes are added to
    ''' it. The result is a short time in the current culture, with whole days dropped; for example,
    ''' "23:00" plus "02:30" gives 01:30.
    ''' </summary>
    Public Function SumarHoras(ByVal h1 As String, ByVal h2 As String) As String
        Dim valores1(), valores2() As String
        valores1 = h1.Split(":")
        valores2 = h2.Split(":")
        Dim hor As DateTime
        hor = New DateTime(1900, 1, 1, Int32.Parse(valores1(0)), Int32.Parse(valores1(1)), 0)
        hor = hor.AddHours(Int32.Parse(valores2(0)))
        hor = hor.AddMinutes(Int32.Parse(valores2(1)))
        Return hor.ToShortTimeString()
    End Function
    ''' <summary>
    ''' Loads every row of temporal into a new DataSet and binds the first table's default view to
    ''' DataGrid4 on fichemp. When the fill fails, a message with the exception text is shown and
    ''' the grid keeps its previous source.
    ''' </summary>
    Private Sub showgrid5()
        Dim x As fichemp = fichemp
        Dim da As MySqlDataAdapter
        Dim ds As DataSet
        Dim cmd As MySqlCommand

        cmd = New MySqlCommand
        If Not dbCon Is Nothing Then dbCon.Close()
        dbCon.Open()

        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM temporal"

        cmd.CommandType = CommandType.Text
        da = New MySqlDataAdapter(cmd)
        ds = New DataSet
        Try
            da.Fill(ds)
            x.DataGrid4.DataSource = ds.Tables(0).DefaultView
        Catch ex As Exception
            dbCon.Close()
            MsgBox("Error " + ex.ToString)
        End Try

        dbCon.Close()
        x = Nothing


    End Sub

    ''' <summary>
    ''' Both menu items open the same database-creation dialog modally.
    ''' </summary>
    Private Sub CrearBaseDeDatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrearBaseDeDatosToolStripMenuItem.Click, ToolStripMenuItem3.Click
        CrearBD.ShowDialog()
    End Sub

    Private Sub CrearBaseDeDatosLocalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrearBaseDeDatosLocalToolStripMenuItem.Click
        Crear_BD_local.ShowDialog()
    End Sub

    ' Solo Memorizar Password, while this dialog is open: CrearBD saves only the especial connection's server and password.
    Private Sub TipoConexionEspecialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoConexionEspecialToolStripMenuItem.Click
        CrearBD.CheckBox1.Checked = True
        CrearBD.ShowDialog()
        ' The flag is cleared after the dialog closes, so later openings from the other menu items
        ' run without it.
        CrearBD.CheckBox1.Checked = False
    End Sub

    Private Sub EmpleadosTrabajandoActualmenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpleadosTrabajandoActualmenteToolStripMenuItem.Click, EmpleadosTrabajandoActualmenteToolStripMenuItem1.Click
        ' The lists are filled before the dialog opens modally.
        empleadostrabajando()
        empleact.ShowDialog()
    End Sub
    ''' <summary>
    ''' Puts the name of each user whose df is "d" into ListBox1 and every other user into ListBox2.
    ''' The two counts are written to emplet and emplea. Both lists are cleared first, so repeated
    ''' calls do not pile up names.
    ''' </summary>
    Public Sub empleadostrabajando()

        Dim x As empleact = empleact
        Dim cmd As MySqlCommand
        Dim dr As IDataReader
        Dim cmd2 As MySqlCommand
        Dim dr2 As IDataReader


        x.ListBox1.Items.Clear()
        x.ListBox2.Items.Clear()

        If Not dbCon Is Nothing Then dbCon.Close()
        dbCon.Open()


        cmd = New MySqlCommand
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM " & TablaConSufijo("usuarios")

        cmd.CommandType = CommandType.Text
        Try
            dr = cmd.ExecuteReader()
        Catch
            dbCon.Close()
            MsgBox("Error " + Err.Description)

            Exit Sub
        End Try

        While dr.Read

            Estado = dr.Item("df")
            ' Only the exact text "d" goes to ListBox1; any other df value goes to ListBox2.
            If Estado = "d" Then
                x.ListBox1.Items.Add(dr.Item("nombre"))
            Else
                x.ListBox2.Items.Add(dr.Item("nombre"))
            End If

        End While

        dr.Close()
        dr = Nothing
        dbCon.Close()

        ' The item counts are shown as the labels' text through implicit conversion.
        x.emplet.Text = x.ListBox1.Items.Count
        x.emplea.Text = x.ListBox2.Items.Count

        If Not dbCon Is Nothing Then dbCon.Close()
        dbCon.Open()


        cmd2 = New MySqlCommand
        cmd2.Connection = dbCon
        cmd2.CommandText = "SELECT * FROM  " & TablaConSufijo("usuarios")

        cmd2.CommandType = CommandType.Text
        Try
            dr2 = cmd2.ExecuteReader()
        Catch
            MsgBox("Error " + Err.Description)
            dbCon.Close()


            Exit Sub
        End Try
        dr2 = Nothing
        dbCon.Close()
        x = Nothing
    End Sub

    Private Sub FichajesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FichajesToolStripMenuItem.Click

    End Sub

    Private Sub TiposDeIncidenciaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeIncidenciaToolStripMenuItem.Click, TiposDeIncidenciasToolStripMenuItem.Click
        ' The descriptions are loaded before the dialog opens modally, so its boxes show the
        ' stored values.
        SHOWDATAinci()
        tipoinici.ShowDialog()
    End Sub
    ''' <summary>
    ''' Copies the descripcion of rows with id 1 to 9 into the boxes t1 to t9. Rows with other ids
    ''' are skipped, and a box whose id has no row keeps its previous text.
    ''' </summary>
    Private Sub SHOWDATAinci()


        Dim x As tipoinici = tipoinici
        Dim cmd As MySqlCommand
        Dim dr As IDataReader


        If Not dbCon Is Nothing Then dbCon.Close()
        dbCon.Open()


        cmd = New MySqlCommand
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM " & TablaConSufijo("tipos_incidencia")

        cmd.CommandType = CommandType.Text
        Try
            dr = cmd.ExecuteReader()
        Catch
            ' On failure the method returns with dbCon still open; the next routine's
            ' close-then-open handles it.
            MsgBox("Error")

            Exit Sub
        End Try

        While dr.Read

            ' The id value is compared with each whole number from 1 to 9, and any id outside that
            ' range matches no case.
            Select Case dr.Item("id")
                Case 1
                    x.t1.Text = dr.Item("descripcion")
                Case 2
                    x.t2.Text = dr.Item("descripcion")
                Case 3
                    x.t3.Text = dr.Item("descripcion")
                Case 4
                    x.t4.Text = dr.Item("descripcion")
                Case 5
                    x.t5.Text = dr.Item("descripcion")
                Case 6
                    x.t6.Text = dr.Item("descripcion")
                Case 7
                    x.t7.Text = dr.Item("descripcion")
                Case 8
                    x.t8.Text = dr.Item("descripcion")
                Case 9
                    x.t9.Text = dr.Item("descripcion")


            End Select

        End While

        dr.Close()
        dr = Nothing
        dbCon.Close()
        x = Nothing

    End Sub

End Class
