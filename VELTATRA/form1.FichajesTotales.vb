' Builds a per-server summary table of total hours worked by each user between the two dates on
' the fichtotal form, then shows it in that form's grid. creartablatempfichajestotales drops and
' recreates the table, reads every user from the usuarios table, reads each user's clock records
' in the date range, pairs each Entrada with the next other record, sums those spans and inserts
' one formatted row per user before calling showgridtotal. Every table name is the base name plus
' server.Text, escaped by quoteident. showempresa copies the empresa row into the company form's
' labels.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Management
Imports PrKBIOMAXnet
Imports NBioBSPCOMLib
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public Sub creartablatempfichajestotales()

        Dim tipo As String

        Dim nombreemp As String
        Dim empleado As String
        Dim horat As DateTime

        Dim entrada, salida As DateTime
        Dim salidaent As DateTime

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        ' Closing before opening gives a known state, since opening an already open
        ' MySqlConnection throws.
        dbCon.Open()
        If Not dbCon3 Is Nothing Then
            dbCon3.Close()
        End If
        dbCon3.Open()
        Dim objCommand As MySqlCommand

        Dim tabla As String
        Dim strsql As String

        tabla = "temporal_total" & server.Text


        ' The empty Catch lets the first run go on when the table does not exist yet.
        Try
            Dim objCommand2 As New MySqlCommand
            objCommand2.CommandText = "drop table " & quoteident(tabla)
            objCommand2.CommandType = CommandType.Text
            objCommand2.Connection = dbCon
            objCommand2.ExecuteNonQuery()
        Catch
        End Try

        ' The table starts with only the id key; the other columns are added one by one below, all
        ' as varchar(40), so the dates and hours are stored as text.
        strsql = "CREATE TABLE " & quoteident(tabla) & " (" & _
        "  `id` int(11) NOT NULL AUTO_INCREMENT," & _
        "  PRIMARY KEY (`id`)" & _
        ") ENGINE=InnoDB;"

        objCommand = New MySqlCommand
        objCommand.CommandText = strsql
        objCommand.CommandType = CommandType.Text
        objCommand.Connection = dbCon
        objCommand.ExecuteNonQuery()

        strsql = "ALTER TABLE " & quoteident(tabla) & " ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"

        objCommand = New MySqlCommand
        objCommand.CommandText = strsql
        objCommand.CommandType = CommandType.Text
        objCommand.Connection = dbCon
        objCommand.ExecuteNonQuery()

        strsql = "ALTER TABLE " & quoteident(tabla) & " ADD COLUMN `usuario` varchar(40) NULL DEFAULT NULL;"

        objCommand = New MySqlCommand
        objCommand.CommandText = strsql
        objCommand.CommandType = CommandType.Text
        objCommand.Connection = dbCon
        objCommand.ExecuteNonQuery()

        strsql = "ALTER TABLE " & quoteident(tabla) & " ADD COLUMN `fecha_inicio` varchar(40) NULL DEFAULT NULL;"

        objCommand = New MySqlCommand
        objCommand.CommandText = strsql
        objCommand.CommandType = CommandType.Text
        objCommand.Connection = dbCon
        objCommand.ExecuteNonQuery()

        strsql = "ALTER TABLE " & quoteident(tabla) & " ADD COLUMN `fecha_fin` varchar(40) NULL DEFAULT NULL;"

        objCommand = New MySqlCommand
        objCommand.CommandText = strsql
        objCommand.CommandType = CommandType.Text
        objCommand.Connection = dbCon
        objCommand.ExecuteNonQuery()

        strsql = "ALTER TABLE " & quoteident(tabla) & " ADD COLUMN `Horas_Trabajadas` varchar(40) NULL DEFAULT NULL;"

        objCommand = New MySqlCommand
        objCommand.CommandText = strsql
        objCommand.CommandType = CommandType.Text
        objCommand.Connection = dbCon
        objCommand.ExecuteNonQuery()


        ' Users are read on dbCon3 because dbCon runs the per-user query and inserts while this
        ' reader stays open, and a MySQL connection allows only one open reader at a time.
        Dim objCommand3 As New MySqlCommand
        Dim objReader2 As System.Data.IDataReader

        objCommand3.Connection = dbCon3
        objCommand3.CommandText = "SELECT * FROM " & quoteident("usuarios" & server.Text)
        objCommand3.CommandType = CommandType.Text

        Try
            objReader2 = objCommand3.ExecuteReader()
        Catch
            MsgBox("Error")
            Exit Sub
        End Try


        While objReader2.Read()

            ' Per-user reset. The string converts to a DateTime of day 1 at midnight, which is the
            ' baseline the day arithmetic below depends on.
            salidaent = "00:00:00"
            entrada = "00:00:00"
            horat = "00:00:00"
            salida = "00:00:00"
            empleado = objReader2.Item("id")
            nombreemp = objReader2.Item("nombre")


            Dim objCommand4 As New MySqlCommand
            Dim objReader As System.Data.IDataReader


            objCommand4.Connection = dbCon
            ' BETWEEN is inclusive at both ends. No ORDER BY is given, so the entry/exit pairing
            ' depends on the order the server returns rows in.
            objCommand4.CommandText = "SELECT * FROM " & quoteident("fichajes" & server.Text) & " where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2)"
            objCommand4.Parameters.AddWithValue("@codusuario", empleado)
            objCommand4.Parameters.AddWithValue("@fecha1", fichtotal.fechalistadosemp1.Text)
            objCommand4.Parameters.AddWithValue("@fecha2", fichtotal.fechalistadosemp2.Text)

            objCommand4.CommandType = CommandType.Text

            Try
                objReader = objCommand4.ExecuteReader()
            Catch ex As Exception
                MsgBox("Error " & ex.ToString)
                dbCon3.Close()
                dbCon.Close()
                Exit Sub
            End Try

            While objReader.Read()
                tipo = objReader.Item("ES")


                ' Any ES value other than "Entrada" counts as an exit. An exit with no prior entry
                ' is measured from 00:00:00 because of the reset below.
                If tipo = "Entrada" Then
                    entrada = objReader.Item("hora")
                Else

                    salida = objReader.Item("hora")


                    Try
                        salidaent = sTiempo(entrada, salida)


                    Catch

                        ' This fallback runs when the sTiempo call throws. It takes 24 hours minus
                        ' the time parts of sTiempo(salida, entrada). For example, if that call
                        ' gives 16:00:00, salidaent goes to day 2 00:00 and then back to 08:00:00.
                        salidaent = "00:00:00"

                        Dim tiempoinverso As DateTime = sTiempo(salida, entrada)
                        salidaent = salidaent.AddHours(24)
                        salidaent = salidaent.AddHours(-tiempoinverso.Hour)
                        salidaent = salidaent.AddMinutes(-tiempoinverso.Minute)
                        salidaent = salidaent.AddSeconds(-tiempoinverso.Second)


                    End Try


                    ' Only the hour, minute and second of each span are added. A total past
                    ' midnight rolls into horat's day part.
                    horat = horat.AddHours(salidaent.Hour)
                    horat = horat.AddMinutes(salidaent.Minute)
                    horat = horat.AddSeconds(salidaent.Second)


                    ' Clearing both values makes each exit close at most one entry.
                    entrada = "00:00:00"
                    salida = "00:00:00"

                End If

            End While
            objReader.Close()
            objReader = Nothing

            Dim horas_trabajadas, minutos, segundos As String
            Dim horas As String


            horas = "0"

            ' Extra days beyond the day-1 baseline become hours. For example, a total of 30h 5m
            ' leaves horat at day 2 06:05:00, giving 24 + 6 = 30 and "30:05:00".
            If horat.Day <> 1 Then
                horas = 24 * (horat.Day - 1)

            End If

            horas = Int(horas) + horat.Hour
            ' Pads single digits, so 5 becomes "05". Hours of 100 or more keep all their digits.
            If Len(horas) = 1 Then
                horas = "0" & horas
            End If
            minutos = horat.Minute


            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If

            segundos = horat.Second
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If

            ' With String operands, + concatenates.
            horas_trabajadas = horas + ":" + minutos + ":" + segundos


            Dim objCommand22 As New MySqlCommand

            ' A row is inserted for every user, so a user with no records gets "00:00:00".
            objCommand22.CommandText = "INSERT INTO " & quoteident(tabla) & _
            " (codusuario,usuario,fecha_inicio,fecha_fin, horas_trabajadas) values(@codusuario, @usuario, @fecha_inicio, @fecha_fin, @horas_trabajadas)"
            objCommand22.Parameters.AddWithValue("@codusuario", empleado)
            objCommand22.Parameters.AddWithValue("@usuario", nombreemp)
            objCommand22.Parameters.AddWithValue("@fecha_inicio", fichtotal.fechalistadosemp1.Text)
            objCommand22.Parameters.AddWithValue("@fecha_fin", fichtotal.fechalistadosemp2.Text)
            objCommand22.Parameters.AddWithValue("@horas_trabajadas", horas_trabajadas)
            objCommand22.CommandType = CommandType.Text
            objCommand22.Connection = dbCon


            objCommand22.ExecuteNonQuery()


        End While

        objReader2.Close()
        objReader2 = Nothing

        dbCon3.Close()
        dbCon.Close()


        ' Both connections are already closed here; showgridtotal opens dbCon again itself.
        showgridtotal()

    End Sub
    Private Sub showgridtotal()
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()


        Dim objCommand As MySqlCommand
        Dim objAdapter As MySqlDataAdapter
        Dim objDataset As DataSet

        objCommand = New MySqlCommand
        objCommand.Connection = dbCon
        objCommand.CommandText = "SELECT * FROM " & quoteident("temporal_total" & server.Text)
        objCommand.CommandType = CommandType.Text

        objAdapter = New MySqlDataAdapter(objCommand)
        objDataset = New DataSet()

        Try
            objAdapter.Fill(objDataset)
            ' The grid is bound to the first result table's DefaultView. A failure is reported and
            ' leaves the grid as it was.
            fichtotal.DataGrid4.DataSource = objDataset.Tables(0).DefaultView
        Catch ex As Exception
            MsgBox("Error " & ex.ToString)
        End Try

        dbCon.Close()

    End Sub


    ''' <summary>
    ''' Uses dbCon without opening it, so the caller must have it open. A query failure ends the
    ''' method silently.
    ''' </summary>
    Public Sub showempresa()
        Dim objCommand As MySqlCommand
        Dim objReader As System.Data.IDataReader

        objCommand = New MySqlCommand
        objCommand.Connection = dbCon
        objCommand.CommandText = "SELECT * FROM " & quoteident("empresa" & server.Text)

        Try
            objReader = objCommand.ExecuteReader()
        Catch

            Exit Sub
        End Try

        While objReader.Read()

            ' Each row overwrites the labels, so the last row wins. A failing field skips that
            ' row's remaining fields without reporting anything.
            Try
                ' asignamos los valores a las etiquetas
                empresa.nempresa.Text = objReader.Item("empresa")
                empresa.nif.Text = objReader.Item("nif")
                empresa.direccion.Text = objReader.Item("direccion")
                empresa.telefono.Text = objReader.Item("telefono")

            Catch

            End Try
        End While

        objReader.Close()
        objReader = Nothing


    End Sub

    ''' <summary>
    ''' Wraps a name in backticks and doubles any backtick inside it, so a`b becomes `a``b`, and the
    ''' name cannot end the identifier early.
    ''' </summary>
    Private Shared Function quoteident(ByVal nombre As String) As String
        Return "`" & nombre.Replace("`", "``") & "`"
    End Function
End Class
