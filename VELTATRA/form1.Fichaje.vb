' Records a user's identification at terminal 1 in a MySQL database, either as a clock-in or
' clock-out measured against the day's schedule, or as the start or end of an incident.
' anotar_fichaje branches on the menu state string num_menu_term_1 and also rewrites it, so
' successive identifications form a sequence: an incident request can leave the state at
' "0,0,2,1", and the next identification then closes the open incident. The public fields carry
' incident data from one call to the next and to the rest of the form. NombreTabla builds the
' suffixed table names that the incident and user queries use.
Imports System
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Incident code the user asked to record. A new incident row is inserted with it, and it is
    ''' compared with the code of the user's latest open incident.
    ''' </summary>
    Public inci_term1 As String
    ''' <summary>
    ''' Incident code read from the user's latest incident row in the "0,0,2" path.
    ''' </summary>
    Public inci_act_term1 As String
    ''' <summary>
    ''' Id of the user's latest incident row. The update that finishes an incident uses it,
    ''' including on the later "0,0,2,1" call.
    ''' </summary>
    Public idi_ult_inci_term1 As String
    ''' <summary>
    ''' Set to "Inicio" when an incident is inserted and to "Fin" when one is finished. It feeds the
    ''' status label and the balloon text.
    ''' </summary>
    Public estinciden_term1 As String
    ''' <summary>
    ''' Describes the latest clock-in or clock-out against the schedule, for example "Llega Tarde "
    ''' plus the difference. It is "" when the time falls outside both schedule spans.
    ''' </summary>
    Public tiempo_fichaje_term1 As String

    ''' <summary>
    ''' Estado column of the user's latest incident row. It is reset to "" before each read, so a
    ''' user with no incidents counts as having none open.
    ''' </summary>
    Private estadoinc As String

    ''' <summary>
    ''' Records one identification for the user id_usuario, acting on the terminal state in
    ''' num_menu_term_1. Nothing happens while tipo is "Comprobando".
    ''' </summary>
    Public Sub anotar_fichaje(ByVal id_usuario As Integer)
        If tipo <> "Comprobando" Then
            ' The slashes in the pattern are replaced by the current culture's date separator, so
            ' the stored date text depends on regional settings.
            Dim fech_actual_para_registro As String = Format(Now.Date, "yyyy/MM/dd")
            ' Going through the time-of-day string leaves h_Hora with the default date part.
            ' Comparisons with the schedule times therefore compare times only.
            Dim h_Hora As Date = Now.TimeOfDay.ToString
            Dim hora As Date
            Dim tiempo_dif As Date
            Dim dia_num_registro As String

            Dim lhe1 As String
            Dim lhs1 As String
            Dim lhe2 As String
            Dim lhs2 As String
            Dim ll As String

            ' Closing first means the Open call below never runs on a connection that is already
            ' open.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()

            Select Case num_menu_term_1

                Case "0,0,2"
                    Dim comando15 As New MySqlCommand
                    comando15.Connection = dbCon
                    comando15.CommandText = "SELECT * FROM " + NombreTabla("incidencias") + " where codusuario = " & id_usuario & " order by id"
                    comando15.CommandType = CommandType.Text
                    Dim Registro11 As IDataReader
                    Try
                        Registro11 = comando15.ExecuteReader()
                    Catch
                        MsgBox("Error")
                        Return
                    End Try
                    ' Each row overwrites the three fields, so the values kept come from the user's
                    ' latest incident (highest id); a user without rows has none open. A
                    ' row whose field fails to convert keeps whatever was assigned before the failure.
                    estadoinc = ""
                    While Registro11.Read()
                        Try
                            idi_ult_inci_term1 = Registro11("id")
                            inci_act_term1 = Registro11("incidencia")
                            estadoinc = Registro11("estado")
                        Catch
                        End Try
                    End While
                    Registro11.Close() : Registro11 = Nothing
                    ' The user's latest incident is still open. Either it is finished here, or the
                    ' user is asked to finish it before starting another.
                    If estadoinc = "Iniciada" Then
                        ' The open incident differs from the one requested. Nothing is written;
                        ' the display asks for confirmation. Setting the state to "0,0,2,1" makes
                        ' the next identification finish the open incident.
                        If (Not inci_act_term1 = inci_term1) Then
                            KBIOMAXctl1.WriteDisplay(StringLen20("Incidencia N. " + inci_act_term1) + StringLen20("Iniciada, Finalizar?"))
                            num_menu_term_1 = "0,0,2,1"
                            dbCon.Close()

                        Else


                            ' The requested incident is the one already open, so this
                            ' identification finishes it by its row id.
                            Dim comando00fin1 As New MySqlCommand
                            comando00fin1.CommandText = "update " + NombreTabla("incidencias") + " set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                            comando00fin1.Parameters.AddWithValue("@hora_final", CStr(h_Hora))
                            comando00fin1.Parameters.AddWithValue("@id", If(idi_ult_inci_term1, ""))

                            comando00fin1.CommandType = CommandType.Text
                            comando00fin1.Connection = dbCon
                            comando00fin1.ExecuteNonQuery()

                            estinciden_term1 = "Fin"
                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " + inci_term1 + " Estado " + estinciden_term1 + " " + nom_usu_term1 + " a las " + Now.ToString
                            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " + inci_term1 + " Estado " + estinciden_term1 + " " + nom_usu_term1 + " a las " + Now.ToString
                            NotifyIcon1.ShowBalloonTip(1000)
                            ' No case in this method matches "0,0,2,1,1". If the state is still
                            ' this value at the next call, that call falls into Case Else and is
                            ' recorded as a normal clock-in or clock-out.
                            num_menu_term_1 = "0,0,2,1,1"
                            dbCon.Close()


                        End If
                    Else

                        ' No incident is open, or the latest one is not "Iniciada". A new incident
                        ' row is inserted as "Iniciada" with the current date and time.
                        Dim comando00 As New MySqlCommand
                        comando00.CommandText = "INSERT INTO " + NombreTabla("incidencias") + "(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                        comando00.Parameters.AddWithValue("@codusuario", CStr(id_usuario))
                        comando00.Parameters.AddWithValue("@usuario", If(nom_usu_term1, ""))
                        comando00.Parameters.AddWithValue("@fecha", fech_actual_para_registro)
                        comando00.Parameters.AddWithValue("@hora_inicio", CStr(h_Hora))
                        comando00.Parameters.AddWithValue("@incidencia", If(inci_term1, ""))
                        comando00.CommandType = CommandType.Text
                        comando00.Connection = dbCon
                        comando00.ExecuteNonQuery()

                        estinciden_term1 = "Inicio"
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " + inci_term1 + " Estado " + estinciden_term1 + " " + nom_usu_term1 + " a las " + Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " + inci_term1 + " Estado " + estinciden_term1 + " " + nom_usu_term1 + " a las " + Now.ToString
                        NotifyIcon1.ShowBalloonTip(1000)
                        num_menu_term_1 = "0,0,2,1,1"
                        dbCon.Close()
                    End If

                ' Confirmation step after the prompt in "0,0,2". It finishes the incident whose id
                ' was kept in idi_ult_inci_term1 and does not start the newly requested one.
                Case "0,0,2,1"
                    Dim comando00fin1 As New MySqlCommand
                    comando00fin1.CommandText = "update " + NombreTabla("incidencias") + " set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                    comando00fin1.Parameters.AddWithValue("@hora_final", CStr(h_Hora))
                    comando00fin1.Parameters.AddWithValue("@id", If(idi_ult_inci_term1, ""))

                    comando00fin1.CommandType = CommandType.Text
                    comando00fin1.Connection = dbCon
                    comando00fin1.ExecuteNonQuery()

                    estinciden_term1 = "Fin"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " + inci_term1 + " Estado " + estinciden_term1 + " " + nom_usu_term1 + " a las " + Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " + inci_term1 + " Estado " + estinciden_term1 + " " + nom_usu_term1 + " a las " + Now.ToString
                    NotifyIcon1.ShowBalloonTip(1000)
                    num_menu_term_1 = "0,0,2,1,1"
                    dbCon.Close()
                    ShowWelcome(nom_usu_term1)

                ' Normal identification: flip the user's in/out flag, choose the day's schedule
                ' times, then insert a fichajes row with lateness and earliness.
                Case Else
                    Dim comando As New MySqlCommand
                    comando.Connection = dbCon
                    comando.CommandText = "SELECT * FROM " + NombreTabla("usuarios") + " where id = " & id_usuario
                    comando.CommandType = CommandType.Text
                    Dim Registro As IDataReader
                    Try
                        Registro = comando.ExecuteReader()
                    Catch ex As Exception
                        MsgBox("Error " & ex.ToString)
                        dbCon.Close()
                        Return
                    End Try

                    Dim hor As String
                    Dim estado_fichaje As String

                    While Registro.Read()

                        ' Id of the user's schedule in horarios. It is used below to pick the
                        ' day's entry and exit times.
                        hor = Registro("horario")

                        ' The updates go through dbCon2 because the reader on dbCon stays open
                        ' while rows are read. A MySQL connection cannot run another command while
                        ' it has an open reader.
                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If

                        dbCon2.Open()

                        Dim estado1 As String

                        estado1 = Registro("df")

                        ' A df of "d" turns into "f" and is recorded as an exit. An "f" turns into
                        ' "d" and is recorded as an entry. Any other value updates nothing, and
                        ' Estado keeps the value it held before this call.
                        If estado1 = "d" Then

                            estado_fichaje = "Salida"

                            Dim comando3 As New MySqlCommand
                            comando3.CommandText = "update " + NombreTabla("usuarios") + " set DF= 'f' Where ID = '" & id_usuario & "'"
                            comando3.CommandType = CommandType.Text
                            comando3.Connection = dbCon2
                            comando3.ExecuteNonQuery()

                            Estado = "Salida"
                        End If


                        If estado1 = "f" Then

                            estado_fichaje = "Entrada"

                            Dim comando3 As New MySqlCommand
                            comando3.CommandText = "update " + NombreTabla("usuarios") + " set DF= 'd' Where ID = '" & id_usuario & "'"
                            comando3.CommandType = CommandType.Text
                            comando3.Connection = dbCon2
                            comando3.ExecuteNonQuery()
                            Estado = "Entrada"
                        End If

                        dbCon2.Close()

                    End While
                    Registro.Close()
                    Registro = Nothing

                    ' Weekday counts from Monday: 1 selects the l* columns and 7 the d* columns.
                    dia_num_registro = Weekday(Now.Date, FirstDayOfWeek.Monday)

                    ' Each of the seven day cases reads the same five columns, one letter per
                    ' weekday (l, m, x, j, v, s, d). If no schedule row matches, lhe1 to lhs2 stay
                    ' unset.
                    Dim comando2 As New MySqlCommand
                    comando2.Connection = dbCon
                    comando2.CommandText = "SELECT * FROM horarios where id = @id"
                    comando2.Parameters.AddWithValue("@id", If(hor, ""))
                    comando2.CommandType = CommandType.Text
                    Dim Registro2 As IDataReader
                    Registro2 = comando2.ExecuteReader()
                    While Registro2.Read()

                        Select Case dia_num_registro
                            Case 1
                                lhe1 = Registro2("lhe1")
                                lhs1 = Registro2("lhs1")
                                lhe2 = Registro2("lhe2")
                                lhs2 = Registro2("lhs2")
                                ll = Registro2("ll")
                            Case 2
                                lhe1 = Registro2("mhe1")
                                lhs1 = Registro2("mhs1")
                                lhe2 = Registro2("mhe2")
                                lhs2 = Registro2("mhs2")
                                ll = Registro2("ml")
                            Case 3
                                lhe1 = Registro2("xhe1")
                                lhs1 = Registro2("xhs1")
                                lhe2 = Registro2("xhe2")
                                lhs2 = Registro2("xhs2")
                                ll = Registro2("xl")
                            Case 4
                                lhe1 = Registro2("jhe1")
                                lhs1 = Registro2("jhs1")
                                lhe2 = Registro2("jhe2")
                                lhs2 = Registro2("jhs2")
                                ll = Registro2("jl")
                            Case 5
                                lhe1 = Registro2("vhe1")
                                lhs1 = Registro2("vhs1")
                                lhe2 = Registro2("vhe2")
                                lhs2 = Registro2("vhs2")
                                ll = Registro2("vl")
                            Case 6
                                lhe1 = Registro2("she1")
                                lhs1 = Registro2("shs1")
                                lhe2 = Registro2("she2")
                                lhs2 = Registro2("shs2")
                                ll = Registro2("sl")
                            Case 7
                                lhe1 = Registro2("dhe1")
                                lhs1 = Registro2("dhs1")
                                lhe2 = Registro2("dhe2")
                                lhs2 = Registro2("dhs2")
                                ll = Registro2("dl")
                        End Select
                    End While
                    Registro2.Close()
                    Registro2 = Nothing

                    ' Here lhe1/lhs1 are the first entry and exit times and lhe2/lhs2 the second.
                    ' For example, with 08:00–14:00 and 16:00–20:00, an entry at 08:10 is before
                    ' lhs1 and after lhe1, so it takes "Llega Tarde". An entry at 15:50 is past
                    ' lhs1 but not past lhe2, so it takes "Llega Pronto". In each call to sTiempo
                    ' the earlier time is passed first.
                    Select Case Estado
                        Case "Entrada"
                            ' An entry exactly at lhe1 takes the early branch with zero
                            ' difference. An entry at or after lhs2 is outside both spans and
                            ' stores no lateness or earliness.
                            If h_Hora < lhs1 Then
                                If h_Hora > lhe1 Then
                                    hora = lhe1
                                    tiempo_dif = sTiempo(hora, h_Hora)
                                    retraso = tiempo_dif
                                    anticipo = "00:00"
                                    tiempo_fichaje_term1 = "Llega Tarde " & tiempo_dif
                                Else
                                    hora = lhe1
                                    tiempo_dif = sTiempo(h_Hora, hora)
                                    retraso = "00:00"
                                    anticipo = tiempo_dif
                                    tiempo_fichaje_term1 = "Llega Pronto " & tiempo_dif
                                End If
                            Else
                                If h_Hora < lhs2 Then
                                    If h_Hora > lhe2 Then
                                        hora = lhe2
                                        tiempo_dif = sTiempo(hora, h_Hora)
                                        retraso = tiempo_dif
                                        anticipo = "00:00"
                                        tiempo_fichaje_term1 = "Llega Tarde " & tiempo_dif
                                    Else
                                        hora = lhe2
                                        tiempo_dif = sTiempo(h_Hora, hora)
                                        retraso = "00:00"
                                        anticipo = tiempo_dif
                                        tiempo_fichaje_term1 = "Llega Pronto " & tiempo_dif
                                    End If
                                Else
                                    retraso = "00:00"
                                    anticipo = "00:00"
                                    tiempo_fichaje_term1 = ""
                                End If
                            End If
                        ' With the same schedule, an exit at 13:45 is before lhe2 and before lhs1,
                        ' so it takes "Sale Pronto" against 14:00. An exit at 20:30 is past lhe2
                        ' and not before lhs2, so it takes "Sale Tarde" against 20:00.
                        Case "Salida"
                            ' On exit retraso holds the time left early and anticipo the time
                            ' stayed late, measured against lhs1 before lhe2 and against lhs2
                            ' after it. An exit exactly at lhe2 matches neither branch and stores
                            ' no lateness or earliness.
                            If h_Hora < lhe2 Then
                                If h_Hora < lhs1 Then
                                    hora = lhs1
                                    tiempo_dif = sTiempo(h_Hora, hora)
                                    retraso = tiempo_dif
                                    anticipo = "00:00"
                                    tiempo_fichaje_term1 = "Sale Pronto " & tiempo_dif
                                Else
                                    hora = lhs1
                                    tiempo_dif = sTiempo(hora, h_Hora)
                                    retraso = "00:00"
                                    anticipo = tiempo_dif
                                    tiempo_fichaje_term1 = "Sale Tarde " & tiempo_dif
                                End If
                            Else
                                If h_Hora > lhe2 Then
                                    If h_Hora < lhs2 Then
                                        hora = lhs2
                                        tiempo_dif = sTiempo(h_Hora, hora)
                                        retraso = tiempo_dif
                                        anticipo = "00:00"
                                        tiempo_fichaje_term1 = "Sale Pronto " & tiempo_dif
                                    Else
                                        hora = lhs2
                                        tiempo_dif = sTiempo(hora, h_Hora)
                                        retraso = "00:00"
                                        anticipo = tiempo_dif
                                        tiempo_fichaje_term1 = "Sale Tarde " & tiempo_dif
                                    End If
                                Else
                                    retraso = "00:00"
                                    anticipo = "00:00"
                                    tiempo_fichaje_term1 = ""
                                End If
                            End If
                    End Select

                    ' Inserted on every normal identification. If Estado matched neither case
                    ' above, retraso and anticipo keep the values they held before. CStr of h_Hora
                    ' yields only the time, because its date part is the default.
                    Dim comando10 As New MySqlCommand
                    comando10.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es)"
                    comando10.Parameters.AddWithValue("@codusuario", CStr(id_usuario))
                    comando10.Parameters.AddWithValue("@usuario", If(nom_usu_term1, ""))
                    comando10.Parameters.AddWithValue("@fecha", fech_actual_para_registro)
                    comando10.Parameters.AddWithValue("@hora", CStr(h_Hora))
                    comando10.Parameters.AddWithValue("@retraso", CStr(retraso))
                    comando10.Parameters.AddWithValue("@anticipo", CStr(anticipo))
                    comando10.Parameters.AddWithValue("@es", If(estado_fichaje, ""))

                    comando10.CommandType = CommandType.Text
                    comando10.Connection = dbCon
                    comando10.ExecuteNonQuery()

                    ' Keeps the user and the moment of this record on the form after the
                    ' connection is closed.
                    ult_id1 = id_usuario
                    ult_hora1 = Now
                    ToolStripStatusLabel1.Text = "Ultimo registro " + Estado + " " + nom_usu_term1 + " a las " + Now.ToString
                    dbCon.Close()

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Returns the backtick-quoted name made of the prefix plus the text of server. For example,
    ''' "incidencias" with "01" gives `incidencias01`. Any backtick inside is doubled, so the result
    ''' always remains a single quoted identifier.
    ''' </summary>
    Private Function NombreTabla(ByVal prefijo As String) As String
        Return "`" & (prefijo & server.Text).Replace("`", "``") & "`"
    End Function
End Class
