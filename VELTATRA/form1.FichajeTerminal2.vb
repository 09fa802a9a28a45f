' Records fingerprint events for a terminal whose display is driven through KBIOMAXctl2, writing
' to MySQL through the form's dbCon and dbCon2 connections. anotar_fichaje2 takes an identified
' user id and, steered by the step string in num_menu_term_2, either starts or finishes a row in
' incidencias, or flips the user's df flag in usuarios and inserts a row into fichajes. For a
' clocking, it loads the user's schedule id, reads that weekday's times from horarios, and
' compares the clock time with them to fill retraso and anticipo through sTiempo. The fields below
' carry the menu step and the last incident read from one call to the next. Two menu handlers
' start a fingerprint identification and open the incident list.
Imports Microsoft.VisualBasic
Imports System.Web.Mail.SmtpMail
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.Text.RegularExpressions 'Para validar direcciones de correo
Imports System.IO 'Para el archivo de la base de datos
Imports System.Data
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports PrKBIOMAXnet


Imports System.Data.OleDb

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only after a clocking row is written, never after an incident, and hold the user id as
    ''' text and the moment it was recorded.
    ''' </summary>
    Dim ult_id2 As String
    Dim ult_hora2 As DateTime
    ''' <summary>
    ''' Step string steering anotar_fichaje2: "0,0,2" starts or finishes an incident, and "0,0,2,1"
    ''' finishes the open incident after the user was asked. Any other value, including the
    ''' "0,0,2,1,1" left after an incident, leads to a normal clocking.
    ''' </summary>
    Public num_menu_term_2 As String
    ''' <summary>
    ''' Incident number chosen for this event. It is compared with the number of the user's open
    ''' incident and written into new incidencias rows.
    ''' </summary>
    Public inci_term2 As String
    Public inci_act_term2 As String
    ''' <summary>
    ''' Filled from the user's latest incidencias row. Later calls in step "0,0,2,1" use it as the
    ''' id of the row to finish, so that step depends on an earlier "0,0,2" call having read it.
    ''' </summary>
    Public idi_ult_inci_term2 As String
    Public estinciden_term2 As String
    ''' <summary>
    ''' Text such as "Llega Tarde " plus the measured time. It is set to "" when a clocking falls in
    ''' no window, and left untouched by incident events.
    ''' </summary>
    Public tiempo_fichaje_term2 As String
    Dim estadoinc2 As String
    ''' <summary>
    ''' Direction chosen for the current clocking. As a field, it keeps the previous call's value
    ''' when no user row is read or df is neither "d" nor "f".
    ''' </summary>
    Dim Estado2 As String


    ''' <summary>
    ''' Records one fingerprint event for user id_usuario. Depending on num_menu_term_2 it opens or
    ''' closes a work incident, or toggles the user between Entrada and Salida and stores a clocking
    ''' with its lateness or earliness. While tipo2 is "Comprobando" nothing is recorded.
    ''' </summary>
    Public Sub anotar_fichaje2(ByVal id_usuario As Integer)


        If (tipo2 = "Comprobando") Then
            Exit Sub
        End If

        Dim horario As String
        Dim num_dia_sem As String
        Dim lhe1 As String
        Dim lhe2 As String
        Dim lhs1 As String
        Dim lhs2 As String
        Dim ll As String

        Dim myReader As MySqlDataReader
        Dim myReader2 As MySqlDataReader
        Dim M As MySqlCommand
        Dim M2 As MySqlCommand
        Dim M5 As MySqlCommand
        Dim fecha_asig As Date
        Dim ES As String
        Dim DF As String
        Dim dia As String
        Dim M6 As MySqlCommand
        Dim horareal As DateTime
        Dim tiempo As DateTime

        ' Text date stored as fecha in both incidencias and fichajes rows.
        dia = Format(Now.Date, "yyyy/MM/dd")

        'Obtengo la hora real para comparar en los turnos libres'
        ' TimeSpan.ToString gives "hh:mm:ss.fffffff". CDate turns that into a time of day with no
        ' real date, so the comparisons against schedule times below compare clock times only.
        horareal = CDate(Now.TimeOfDay.ToString())

        'Leer tipo entrada de ultima incidencia'
        If dbCon Is Nothing = False Then dbCon.Close()
        ' Every call starts on a freshly opened dbCon, which carries all the reads and inserts
        ' below. Only the df updates use dbCon2.
        dbCon.Open()


        If (num_menu_term_2 = "0,0,2") Then
            Dim last As MySqlCommand
            Dim myReaderlast As MySqlDataReader
            last = New MySqlCommand
            last.Connection = dbCon
            ' With ascending ids, the read loop ends on the user's newest incident.
            last.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario ORDER BY id"
            last.Parameters.AddWithValue("@codusuario", id_usuario)
            last.CommandType = CommandType.Text
            Try
                myReaderlast = last.ExecuteReader
            Catch ex As Exception
                MsgBox("Error " & ex.ToString)
                dbCon.Close()
                Exit Sub
            End Try

            ' Every row overwrites the three fields, so the values kept are those of the user's
            ' latest incident (highest id); a user without rows has none open.
            estadoinc2 = ""
            Do While myReaderlast.Read()
                ' A column that fails to convert, such as a NULL, ends that row's assignments
                ' silently. That column and the later ones keep the values from the previous row.
                Try
                    idi_ult_inci_term2 = myReaderlast("id")
                    inci_act_term2 = myReaderlast("incidencia")
                    estadoinc2 = myReaderlast("estado")
                Catch
                End Try

            Loop
            myReaderlast.Close()
            myReaderlast = Nothing
            ' An open incident is either finished, when it has the chosen number, or the user is
            ' asked about it. With no open incident, a new one is started.
            If (estadoinc2 = "Iniciada") Then

                ' A different open incident is not finished here. The display shows a question,
                ' and the next fingerprint, arriving with step "0,0,2,1", finishes it.
                If (inci_act_term2 <> inci_term2) Then
                    KBIOMAXctl2.WriteDisplay(Kimlib0.StringLen20("Incidencia N. " & inci_act_term2) & Kimlib0.StringLen20("Iniciada, Finalizar?"))
                    num_menu_term_2 = "0,0,2,1"
                    dbCon.Close()
                Else
                    Dim upd As MySqlCommand
                    upd = New MySqlCommand
                    ' The finish time is stored as text built from the clock-only value in
                    ' horareal.
                    upd.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                    upd.Parameters.AddWithValue("@hora_final", CStr(horareal))
                    upd.Parameters.AddWithValue("@id", If(idi_ult_inci_term2, ""))
                    upd.CommandType = CommandType.Text
                    upd.Connection = dbCon
                    upd.ExecuteNonQuery()
                    estinciden_term2 = "Fin"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "VELTEVIK - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                    NotifyIcon1.ShowBalloonTip(1000)
                    num_menu_term_2 = "0,0,2,1,1"
                    dbCon.Close()
                End If


            Else
                ' The row starts as 'Iniciada', so the next "0,0,2" event for the same user and
                ' number finds it open and finishes it.
                Dim ins_inc As MySqlCommand
                ins_inc = New MySqlCommand
                ins_inc.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                ins_inc.Parameters.AddWithValue("@codusuario", id_usuario)
                ins_inc.Parameters.AddWithValue("@usuario", If(nom_usu_term2, ""))
                ins_inc.Parameters.AddWithValue("@fecha", dia)
                ins_inc.Parameters.AddWithValue("@hora_inicio", CStr(horareal))
                ins_inc.Parameters.AddWithValue("@incidencia", If(inci_term2, ""))
                ins_inc.CommandType = CommandType.Text
                ins_inc.Connection = dbCon
                ins_inc.ExecuteNonQuery()
                estinciden_term2 = "Inicio"
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "VELTEVIK - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                NotifyIcon1.ShowBalloonTip(1000)
                num_menu_term_2 = "0,0,2,1,1"
                dbCon.Close()
            End If

        ElseIf (num_menu_term_2 = "0,0,2,1") Then
            Dim last As MySqlCommand
            last = New MySqlCommand
            last.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
            last.Parameters.AddWithValue("@hora_final", CStr(horareal))
            last.Parameters.AddWithValue("@id", If(idi_ult_inci_term2, ""))
            last.CommandType = CommandType.Text
            last.Connection = dbCon
            last.ExecuteNonQuery()
            estinciden_term2 = "Fin"
            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
            NotifyIcon1.ShowBalloonTip(1000)
            num_menu_term_2 = "0,0,2,1,1"
            dbCon.Close()
            ' Only this branch shows the welcome screen after the update.
            ShowWelcome2(nom_usu_term2)

        Else
            'Leer tipo entrada de ultimo fichaje'
            M = New MySqlCommand
            M.Connection = dbCon
            M.CommandText = "SELECT * FROM usuarios where id = @id"
            M.Parameters.AddWithValue("@id", id_usuario)
            M.CommandType = CommandType.Text

            Try

                myReader = M.ExecuteReader
            Catch ex As Exception
                MsgBox("Error " & ex.ToString)
                dbCon.Close()
                Exit Sub
            End Try

            ' The user's df flag toggles on each clocking: 'd' makes this event a Salida and
            ' stores 'f', and 'f' makes it an Entrada and stores 'd'. The update runs on dbCon2
            ' because myReader still holds dbCon open, and a MySQL connection allows one open
            ' reader at a time.
            Do While myReader.Read()
                horario = myReader("horario")
                DF = myReader("df")
                If (dbCon2 Is Nothing = False) Then dbCon2.Close()
                dbCon2.Open()

                ' The local DF is not changed by the update, so at most one of the two Ifs runs
                ' for a row.
                If (DF = "d") Then
                    ES = "Salida"
                    M5 = New MySqlCommand
                    M5.CommandText = "update usuarios set DF= 'f' Where ID = @id"
                    M5.Parameters.AddWithValue("@id", id_usuario)
                    M5.CommandType = CommandType.Text
                    M5.Connection = dbCon2
                    Try
                        ' A failed flag update is only shown. The clocking below is still inserted
                        ' with the ES chosen here.
                        M5.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Estado2 = "Salida"

                End If

                If (DF = "f") Then
                    ES = "Entrada"
                    M5 = New MySqlCommand
                    M5.CommandText = "update usuarios set DF= 'd' Where ID = @id"
                    M5.Parameters.AddWithValue("@id", id_usuario)
                    M5.CommandType = CommandType.Text
                    M5.Connection = dbCon2
                    Try
                        M5.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.ToString)

                    End Try
                    Estado2 = "Entrada"

                End If
                dbCon2.Close()
            Loop

            myReader.Close()
            myReader = Nothing
            ' Weekday counts from Monday: Case 1 reads the l-prefixed columns.
            num_dia_sem = Weekday(Now.Date, FirstDayOfWeek.Monday)

            M2 = New MySqlCommand
            M2.Connection = dbCon
            M2.CommandText = "SELECT * FROM horarios where id = @id"
            ' horario is the schedule id read from the user row. If no user row was read, the
            ' lookup gets "".
            M2.Parameters.AddWithValue("@id", If(horario, ""))
            M2.CommandType = CommandType.Text


            myReader2 = M2.ExecuteReader
            Do While myReader2.Read()


                ' The five columns of the current weekday are copied into the l-named variables.
                ' The code below uses lhe1 and lhe2 as expected arrival times and lhs1 and lhs2 as
                ' expected departure times of two spans.
                Select Case num_dia_sem

                    Case (1)

                        lhe1 = myReader2("lhe1")
                        lhs1 = myReader2("lhs1")
                        lhe2 = myReader2("lhe2")
                        lhs2 = myReader2("lhs2")
                        ll = myReader2("ll")

                    Case (2)


                        lhe1 = myReader2("mhe1")
                        lhs1 = myReader2("mhs1")
                        lhe2 = myReader2("mhe2")
                        lhs2 = myReader2("mhs2")
                        ll = myReader2("ml")

                    Case (3)

                        lhe1 = myReader2("xhe1")
                        lhs1 = myReader2("xhs1")
                        lhe2 = myReader2("xhe2")
                        lhs2 = myReader2("xhs2")
                        ll = myReader2("xl")


                    Case (4)

                        lhe1 = myReader2("jhe1")
                        lhs1 = myReader2("jhs1")
                        lhe2 = myReader2("jhe2")
                        lhs2 = myReader2("jhs2")
                        ll = myReader2("jl")

                    Case (5)

                        lhe1 = myReader2("vhe1")
                        lhs1 = myReader2("vhs1")
                        lhe2 = myReader2("vhe2")
                        lhs2 = myReader2("vhs2")
                        ll = myReader2("vl")

                    Case (6)

                        lhe1 = myReader2("she1")
                        lhs1 = myReader2("shs1")
                        lhe2 = myReader2("she2")
                        lhs2 = myReader2("shs2")
                        ll = myReader2("sl")

                    Case (7)

                        lhe1 = myReader2("dhe1")
                        lhs1 = myReader2("dhs1")
                        lhe2 = myReader2("dhe2")
                        lhs2 = myReader2("dhs2")
                        ll = myReader2("dl")

                End Select


            Loop
            myReader2.Close()
            myReader2 = Nothing

            'Fin del bloque de fichaje empleado'

            Select Case Estado2

                Case ("Entrada")


                    ' An arrival before lhs1 is measured against lhe1, and one before lhs2 against
                    ' lhe2. Later arrivals store no lateness or earliness.
                    If (horareal < lhs1) Then
                        ' The comparisons convert the stored time strings to dates, so time-only
                        ' strings compare as clock times. Example with lhe1 08:00, lhs1 14:00,
                        ' lhe2 16:00, lhs2 20:00: an arrival at 08:10 is below lhs1 and above
                        ' lhe1, so sTiempo(08:00, 08:10) becomes retraso. An arrival at 15:00
                        ' passes the first test, is below lhs2 and not above lhe2, so
                        ' sTiempo(15:00, 16:00) becomes anticipo.
                        If (horareal > lhe1) Then

                            fecha_asig = lhe1

                            tiempo = sTiempo(fecha_asig, horareal)
                            retraso = tiempo
                            anticipo = "00:00"
                            tiempo_fichaje_term2 = "Llega Tarde " & tiempo
                        Else
                            fecha_asig = lhe1
                            ' In every branch, the earlier of the two times is passed to sTiempo
                            ' first.
                            tiempo = sTiempo(horareal, fecha_asig)
                            retraso = "00:00"
                            anticipo = tiempo
                            tiempo_fichaje_term2 = "Llega Pronto " & tiempo
                        End If

                    ElseIf (horareal < lhs2) Then
                        If (horareal > lhe2) Then

                            fecha_asig = lhe2

                            tiempo = sTiempo(fecha_asig, horareal)
                            retraso = tiempo
                            anticipo = "00:00"
                            tiempo_fichaje_term2 = "Llega Tarde " & tiempo
                        Else
                            fecha_asig = lhe2
                            tiempo = sTiempo(horareal, fecha_asig)
                            retraso = "00:00"
                            anticipo = tiempo
                            tiempo_fichaje_term2 = "Llega Pronto " & tiempo
                        End If


                    Else
                        retraso = "00:00"
                        anticipo = "00:00"
                        tiempo_fichaje_term2 = ""
                    End If


                Case ("Salida")


                    ' A clock-out before lhe2 is measured against lhs1, and one after lhe2 against
                    ' lhs2. A clock-out exactly at lhe2 matches neither branch and stores no lateness
                    ' or earliness.
                    If (horareal < lhe2) Then

                        ' For a departure, an early time goes into retraso and a late one into
                        ' anticipo. With the same schedule, leaving at 13:50 stores sTiempo(13:50,
                        ' 14:00) as retraso with "Sale Pronto". Leaving at 14:30 stores
                        ' sTiempo(14:00, 14:30) as anticipo with "Sale Tarde".
                        If (horareal < lhs1) Then

                            fecha_asig = lhs1
                            tiempo = sTiempo(horareal, fecha_asig)
                            retraso = tiempo
                            anticipo = "00:00"
                            tiempo_fichaje_term2 = "Sale Pronto " & tiempo


                        Else

                            fecha_asig = lhs1
                            tiempo = sTiempo(fecha_asig, horareal)
                            retraso = "00:00"
                            anticipo = tiempo
                            tiempo_fichaje_term2 = "Sale Tarde " & tiempo

                        End If

                    ElseIf (horareal > lhe2) Then

                        If (horareal < lhs2) Then

                            fecha_asig = lhs2
                            tiempo = sTiempo(horareal, fecha_asig)
                            retraso = tiempo
                            anticipo = "00:00"
                            tiempo_fichaje_term2 = "Sale Pronto " & tiempo
                        Else
                            fecha_asig = lhs2
                            tiempo = sTiempo(fecha_asig, horareal)
                            retraso = "00:00"
                            anticipo = tiempo
                            tiempo_fichaje_term2 = "Sale Tarde " & tiempo
                        End If

                    Else
                        retraso = "00:00"
                        anticipo = "00:00"
                        tiempo_fichaje_term2 = ""
                    End If

            End Select

            ' hora is the text of the clock-only horareal value. ES is "Entrada" or "Salida", or
            ' "" when df matched neither.
            M6 = New MySqlCommand
            M6.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@ES)"
            M6.Parameters.AddWithValue("@codusuario", id_usuario)
            M6.Parameters.AddWithValue("@usuario", If(nom_usu_term2, ""))
            M6.Parameters.AddWithValue("@fecha", dia)
            M6.Parameters.AddWithValue("@hora", CStr(horareal))
            M6.Parameters.AddWithValue("@retraso", CStr(retraso))
            M6.Parameters.AddWithValue("@anticipo", CStr(anticipo))
            M6.Parameters.AddWithValue("@ES", If(ES, ""))
            M6.CommandType = CommandType.Text
            M6.Connection = dbCon
            Try
                ' A failed insert is only shown. ult_id2, ult_hora2 and the status label are
                ' updated all the same.
                M6.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.ToString)

            End Try

            ult_id2 = id_usuario
            ult_hora2 = Now
            ToolStripStatusLabel1.Text = "Ultimo registro " & Estado2 & " " & nom_usu_term2 & " a las " & Now.ToString
            dbCon.Close()

        End If

    End Sub


    ''' <summary>
    ''' Sets tipo, not tipo2, so anotar_fichaje2's "Comprobando" check is not affected here. It
    ''' clears textcompro and passes the fingerprint returned by NSDK.NSDK_GetHuella to
    ''' UserIdentify.
    ''' </summary>
    Private Sub FicharToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FicharToolStripMenuItem.Click

        textcompro.Text = ""
        tipo = "Fichaje"
        'Fichar, Pedir datos de usuario y huella'

        UserIdentify(NSDK.NSDK_GetHuella())
    End Sub


    ''' <summary>
    ''' Handles clicks on ToolStripStatusLabel3 and does nothing.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel3.Click

    End Sub

    ''' <summary>
    ''' Fills the incident list first, then shows listinci modally, so this handler blocks until the
    ''' dialog closes.
    ''' </summary>
    Private Sub RegistrarIncidenciaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarIncidenciaToolStripMenuItem.Click
        llenarincidencias()
        listinci.ShowDialog()
    End Sub



End Class
