' Drives two BIOMAX terminals from the main form. Key presses on terminal 1 walk a menu whose
' position is the comma-separated path string num_menu_term_1; each key redraws two 20-character
' display lines and moves to the next state. Card swipes feed the same menu. Terminal 2 answers go
' to TrataFP2, and CodeSearch2 looks up a user in the usuarios table, rejects inactive or repeated
' clockings, and otherwise records the clocking. Timers ring the siren relay at scheduled minutes,
' reload the database when configuration entry 22 is "1", and keep the form hidden for a fixed
' number of ticks.
Imports System.Net.Mail
Imports System
Imports System.Net.ServicePointManager
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts Timer9 ticks while the form is hidden; Timer9 resets it to 0 once it reaches 20.
    ''' </summary>
    Private ticks_oculto As Integer
    ''' <summary>
    ''' Holds the "HH:mm" of the last siren activation, so the relay fires once per scheduled minute
    ''' even though Timer4 ticks several times within that minute.
    ''' </summary>
    Private hora_ult_tike As String
    Public pass_usu_term1 As String
    ''' <summary>
    ''' Digits typed at the "Introduzca su ID:" prompt, built up one key at a time; cleared on every
    ''' key in the idle state, by F, and by B at the password prompt.
    ''' </summary>
    Private id_usu_deID As String
    ''' <summary>
    ''' Password typed on terminal 1, shown only as asterisks and compared with pass_usu_term1 when
    ''' A is pressed.
    ''' </summary>
    Private pass_usu_depass As String
    Private tvalor As String

    ''' <summary>
    ''' In menu states C moves to the previous item, D to the next, A selects and B goes back or
    ''' exits to idle. In the entry states F clears the typed text. Example: from idle, any key
    ''' other than A, B or C shows the main menu ("0,0"); D then highlights Fichaje ("0,2"); A
    ''' offers fingerprint or password ("0,2,1").
    ''' </summary>
    Private Sub KBIOMAXctl1_OnKey(ByRef Key As String) Handles KBIOMAXctl1.OnKey
        ' Receives the return code of each WriteDisplay call; no branch reads it.
        Dim ChildErr As Byte
        Select Case num_menu_term_1
            Case "0"
                ' Any key in the idle state clears the ID and password, so each new login starts
                ' empty.
                id_usu_deID = ""
                pass_usu_depass = ""
                Select Case Key
                    Case "B"
                        Timer2.Enabled = True
                        num_menu_term_1 = "0"
                    ' A from idle skips the menu: the state is set to the fingerprint option
                    ' first, then identification starts.
                    Case "A"
                        num_menu_term_1 = "0,2,1"
                        cmdUserIdentifyBioMax2_Click()
                    Case "C"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("1.1.- N. Incidencia?") & StringLen20(""))
                        num_menu_term_1 = "0,0,1"
                    ' Any other key opens the main menu with the cursor on item 1.
                    Case Else
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">1.- Incidencia") & StringLen20("2.- Fichaje"))
                        num_menu_term_1 = "0,0"
                End Select
            Case "0,0"
                Select Case Key
                    Case "C"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">1.- Incidencia") & StringLen20("2.- Fichaje"))
                        num_menu_term_1 = "0,0"
                    Case "D"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">2.- Fichaje") & StringLen20("3.- Salir"))
                        num_menu_term_1 = "0,2"
                    Case "B"
                        Timer2.Enabled = True
                        num_menu_term_1 = "0"
                    Case "A"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("1.1.- N. Incidencia?") & StringLen20(""))
                        num_menu_term_1 = "0,0,1"
                End Select
            ' Waiting for the incidence number. A, C and F are ignored. Any other key is stored
            ' whole as inci_term1, so one key press gives the number: pressing 3 shows "Incidencia
            ' N. 3".
            Case "0,0,1"
                Select Case Key
                    Case "B"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">1.- Incidencia") & StringLen20("2.- Fichaje"))
                        num_menu_term_1 = "0,0"
                    Case "A"
                    Case "C"
                    Case "F"
                    Case Else
                        inci_term1 = Key
                        num_menu_term_1 = "0,0,2"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("Incidencia N. " & Key) & StringLen20("Ponga huella o Tarjeta"))
                End Select
            ' Waiting for fingerprint or card. A starts fingerprint identification; a card arrives
            ' through KBIOMAXctl1_OnTrack, which keeps this state.
            Case "0,0,2"
                Select Case Key
                    Case "A"
                        cmdUserIdentifyBioMax2_Click()
                    Case "B"
                        Timer2.Enabled = True
                        num_menu_term_1 = "0"
                End Select
            Case "0,0,2,1"
                Select Case Key
                    Case "A"
                        ' id_usu_term1 goes through Int before the clocking is recorded.
                        anotar_fichaje(Int(id_usu_term1))
                    Case "B"
                        Timer2.Enabled = True
                        num_menu_term_1 = "0"
                End Select
            Case "0,2"
                Select Case Key
                    Case "C"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">1.- Incidencia") & StringLen20("2.- Fichaje"))
                        num_menu_term_1 = "0,0"
                    Case "D"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("2.- Fichaje") & StringLen20(">3.- Salir"))
                        num_menu_term_1 = "0,3"
                    Case "B"
                        Timer2.Enabled = True
                        num_menu_term_1 = "0"
                    Case "A"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">2.1.- Por Huella") & StringLen20("2.2.- Por Password"))
                        num_menu_term_1 = "0,2,1"
                End Select
            Case "0,2,1"
                Select Case Key
                    Case "D"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("2.1.- Por Huella") & StringLen20(">2.2.- Por Password"))
                        num_menu_term_1 = "0,2,2"
                    Case "B"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">2.- Fichaje") & StringLen20("3.- Salir"))
                        num_menu_term_1 = "0,2"
                    Case "A"
                        cmdUserIdentifyBioMax2_Click()
                End Select
            Case "0,2,2"
                Select Case Key
                    Case "C"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">2.1.- Por Huella") & StringLen20("2.2.- Por Password"))
                        num_menu_term_1 = "0,2,1"
                    Case "B"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">2.- Fichaje") & StringLen20("3.- Salir"))
                        num_menu_term_1 = "0,2"
                    Case "A"
                        ' The second display line starts empty and fills with the ID as digits are
                        ' typed in the next state.
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("Introduzca su ID:") & "")
                        num_menu_term_1 = "0,2,2,1"
                End Select
            Case "0,2,2,1"
                Select Case Key
                    Case "B"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("2.1.- Por Huella") & StringLen20(">2.2.- Por Password"))
                        num_menu_term_1 = "0,2,2"
                    Case "A"
                        ' The check that follows means the lookup can leave the state at "0"; the
                        ' password prompt appears only when it does not.
                        obtener_Datos_usuario_por_password(id_usu_deID)
                        If num_menu_term_1 <> "0" Then
                            num_menu_term_1 = "0,2,2,2"
                            pass_usu_depass = ""
                            ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("Introduzca Password:") & pass_usu_depass)
                        End If
                    Case "F"
                        id_usu_deID = ""
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("Introduzca su ID:") & id_usu_deID)
                    Case Else
                        id_usu_deID = id_usu_deID & Key
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("Introduzca su ID:") & id_usu_deID)
                End Select
            Case "0,2,2,2"
                Select Case Key
                    Case "B"
                        id_usu_deID = ""
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("Introduzca su ID:") & id_usu_deID)
                        num_menu_term_1 = "0,2,2,1"
                    Case "A"
                        ' Plain string comparison. On a match the state becomes "0,2,2,2,si",
                        ' which no Case in this handler matches, so later keys do nothing here
                        ' until the state changes.
                        If pass_usu_depass = pass_usu_term1 Then
                            num_menu_term_1 = "0,2,2,2,si"
                            CodeSearch(id_usu_term1, nom_usu_term1)
                            ShowWelcome(nom_usu_term1)
                        Else
                            ' A wrong password returns to idle and enables Timer2, without asking
                            ' again.
                            ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("Password Incorrecto") & StringLen20(""))
                            num_menu_term_1 = "0"
                            Timer2.Enabled = True
                        End If
                    Case "F"
                        pass_usu_depass = ""
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("Introduzca Password:") & pass_usu_depass)
                    ' Each other key is appended to the password. The display shows one asterisk
                    ' per character: after typing 1 and 2 it shows "**".
                    Case Else
                        pass_usu_depass = pass_usu_depass & Key
                        Dim ast As String = ""
                        For i As Integer = 1 To Len(pass_usu_depass)
                            ast = ast & "*"
                        Next
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20("Introduzca Password:") & ast)
                End Select
            ' Salir is highlighted. A has no Case here; only C (back to Fichaje) and B (idle)
            ' react.
            Case "0,3"
                Select Case Key
                    Case "C"
                        ChildErr = KBIOMAXctl1.WriteDisplay(StringLen20(">2.- Fichaje") & StringLen20("3.- Salir"))
                        num_menu_term_1 = "0,2"
                    Case "B"
                        Timer2.Enabled = True
                        num_menu_term_1 = "0"
                End Select
        End Select
    End Sub
    Private Sub DistribuidorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistribuidorToolStripMenuItem.Click
        frmdistri.ShowDialog()
    End Sub
    Private Sub SLKServicioLocalizacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLKServicioLocalizacionToolStripMenuItem.Click
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
    End Sub
    Private Sub ToolStripProgressBar1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripProgressBar1.Click
    End Sub
    ''' <summary>
    ''' While ticks_oculto is below 20 each tick hides the form and adds one. So the form stays
    ''' hidden for 20 ticks; on the 21st tick dat is hidden, the form is shown, the timer stops and
    ''' the count resets for the next run.
    ''' </summary>
    Private Sub Timer9_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer9.Tick
        If ticks_oculto = 20 Then
            dat.Hide()
            Timer9.Enabled = False
            Me.Show()
            ticks_oculto = 0
        Else
            Me.Hide()
            ticks_oculto += 1
        End If
    End Sub
    Private Sub CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        copia.ShowDialog()
    End Sub
    ''' <summary>
    ''' The first character of the track is dropped to get the card id: "X1234" gives "1234". Mid
    ''' stops at the end of the string even though the requested length is one more than what
    ''' remains.
    ''' </summary>
    Private Sub KBIOMAXctl1_OnTrack(ByRef Track As String) Handles KBIOMAXctl1.OnTrack
        Dim CardId As String
        CardId = Mid(Track, 2, Len(Track) - 1)
        ' A card swiped while waiting in the incidence state keeps that state. Anywhere else the
        ' state is set to "0,2,1", the same state the fingerprint path uses.
        If num_menu_term_1 <> "0,0,2" Then
            num_menu_term_1 = "0,2,1"
        End If
        UserIdentifytarjeta(CardId)
    End Sub
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        GroupBox2.Visible = False
        ' Writes an empty value to configuration entry 26 after hiding GroupBox2.
        UPDATE_CONFIGURACION("", 26)
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Timer8. It polls configuration entry 22 and compares tvalor
    ''' with "1".
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick

        recuperar_configuracion(22)
        If tvalor = "1" Then
            cmdLoadDB_Click()
            ' The flag is set back to "0" right after the reload, so each "1" triggers exactly one
            ' reload.
            UPDATE_CONFIGURACION("0", 22)
            ToolStripStatusLabel4.Text = "Base de Datos Actualizada desde VELTEVIKInfo " & Now.ToString
        End If
    End Sub
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub
    Private Sub ListadoDeFichajesTotalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeFichajesTotalesToolStripMenuItem.Click
        fichtotal.ShowDialog()
    End Sub
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub
    Private Sub checkbd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkbd.Click
    End Sub
    Private Sub SirenaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SirenaToolStripMenuItem.Click
        sirenas.ShowDialog()
    End Sub
    ''' <summary>
    ''' Handles Timer4. Builds the current time as zero-padded "HH:mm" (7:05 gives "07:05") so it
    ''' can be compared as text with the siren schedule boxes.
    ''' </summary>
    Private Sub Timer4_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim minuto, hora, hora1 As String
        minuto = Now.Minute
        If Len(minuto) = 1 Then minuto = "0" & minuto
        hora = Now.Hour
        If Len(hora) = 1 Then hora = "0" & hora
        hora1 = hora & ":" & minuto

        ' A minute that already fired is skipped, and "00:00" never rings, even if it is typed
        ' into a schedule box.
        If hora1 = hora_ult_tike Or hora1 = "00:00" Then Exit Sub

        ' Matches against the ten time boxes on the sirenas form, so that form's fields act as the
        ' schedule.
        If hora1 = sirenas.h1_1.Text _
             Or hora1 = sirenas.h2_1.Text _
             Or hora1 = sirenas.h3_1.Text _
             Or hora1 = sirenas.h4_1.Text _
             Or hora1 = sirenas.h5_1.Text _
             Or hora1 = sirenas.h6_1.Text _
             Or hora1 = sirenas.h7_1.Text _
             Or hora1 = sirenas.h8_1.Text _
             Or hora1 = sirenas.h9_1.Text _
             Or hora1 = sirenas.h10_1.Text Then
            ' Stored before the relay call, so the remaining ticks in the same minute exit at the
            ' check above.
            hora_ult_tike = hora1
            Dim Ret As Byte
            ' Relay 1 is activated for Val of TextBox1 times 10: "3" gives 30. Non-numeric text
            ' gives Val 0.
            Ret = KBIOMAXctl1.ActivateRelay(1, Val(sirenas.TextBox1.Text) * 10)
        End If

    End Sub
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5e.Tick
    End Sub
    ''' <summary>
    ''' Fills the user and incidence lists before the manual clocking dialog opens.
    ''' </summary>
    Private Sub FichajeManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FichajeManualToolStripMenuItem.Click
        llenarusuarios()
        llenarincidencias()
        fich_man.ShowDialog()
    End Sub
    Private Sub CrearNuevoParteDeTrabajoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrearNuevoParteDeTrabajoToolStripMenuItem.Click
        ultpart()
        crear_parte_trabajo.fecha_p.Text = Format(Now.Date, "yyyy/MM/dd")
        ' Hours, minutes and seconds are joined without padding, so 9:05:03 appears as "9:5:3",
        ' while the date uses "yyyy/MM/dd".
        crear_parte_trabajo.hora_p.Text = Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds
        crear_parte_trabajo.ShowDialog()
    End Sub
    Private Sub ListadoDePartesDeTrabajoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDePartesDeTrabajoToolStripMenuItem.Click
        llenarusuarios()
        list_partes.ShowDialog()
    End Sub
    Private Sub kbio2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kbio2.TextChanged
    End Sub
    Private Sub KBIOMAXctl2_AnsInputFP(ByRef Ins As String, ByRef Data As String) Handles KBIOMAXctl2.AnsInputFP
        TrataFP2(Ins, Data)
    End Sub
    ''' <summary>
    ''' The UART number is ignored; fingerprint answers and UART answers both go to TrataFP2.
    ''' </summary>
    Private Sub KBIOMAXctl2_AnsInputUART(ByRef NumUART As Byte, ByRef Ins As String, ByRef Data As String) Handles KBIOMAXctl2.AnsInputUART
        TrataFP2(Ins, Data)
    End Sub
    ''' <summary>
    ''' Returns True only when an active user row is found and the clocking is not a repeat. In that
    ''' case it sets tipo2 to "Fichaje", records the clocking with anotar_fichaje2 and shows the
    ''' welcome on terminal 2. The lookup uses id_usuario; the name is read from the row.
    ''' </summary>
    Private Function CodeSearch2(ByVal id_usuario As String, ByVal nombre As String) As Boolean
        Dim activo As Integer
        Dim reader As IDataReader
        Dim Tmp_str As String
        Dim ResultadoComparaFecha As Boolean
        Dim Ret As Byte


        ' "----" as the terminal 2 user id means no one was identified. The function returns False
        ' without touching the database.
        If id_usu_term2 = "----" Then
            nom_usu_term2 = "Usuario No Identificado"
            Exit Function
        End If
        ' The connection is closed before it is reopened, because opening a MySqlConnection that
        ' is already open throws.
        If Not dbCon3 Is Nothing Then
            dbCon3.Close()
        End If
        dbCon3.Open()
        Dim SearchCmd2 As New MySql.Data.MySqlClient.MySqlCommand
        SearchCmd2.Connection = dbCon3
        ' The id goes in as a parameter, not concatenated into the SQL text.
        SearchCmd2.CommandText = "SELECT * FROM usuarios where id = @id"
        SearchCmd2.Parameters.AddWithValue("@id", id_usuario)
        SearchCmd2.CommandType = CommandType.Text
        Try
            ' A failing query shows a message box and returns False.
            reader = SearchCmd2.ExecuteReader
        Catch
            MsgBox("Error")
            Exit Function

        End Try
        ' Every path inside the loop exits the function, so only the first matching user row is
        ' used. When no row matches, the function returns False and only the last close runs.
        While reader.Read
            ' If the name columns cannot be read, the result is marked False but the row is still
            ' processed, so later steps can still set it to True.
            Try
                textcompro2.Text = reader("nombre") & " " & reader("apellidos")
                nom_usu_term2 = reader("nombre") & " " & reader("apellidos")
                id_usu_term2 = reader("id")
            Catch
                CodeSearch2 = False
            End Try
            ' The user's schedule is saved in horario_usuario from the same row.
            horario_usuario = reader("HORARIO")
            activo = reader("activo")

            Dim dif As String = "0,0"
            Try
                dif = dif_minutos(ult_hora2, Now)
            Catch
            End Try
            ' dif_minutos is matched as text: " 0,00" to " 0,02" (hours, then two-digit minutes)
            ' count as a repeat. If dif_minutos throws, dif keeps "0,0" and the clocking is
            ' treated as a repeat.
            If dif = "0,0" Or dif = " 0,00" Or dif = " 0,01" Or dif = " 0,02" Then
                ResultadoComparaFecha = True
            Else
                ResultadoComparaFecha = False
            End If

            ' Inactive user (activo = 0): the display warns, output 3 is activated with argument
            ' 5, the menu returns to "0" and Timer6 is enabled; nothing is recorded.
            If activo = 0 Then
                Tmp_str = StringLen20("     USUARIO     ") & StringLen20("     INACTIVO    ")
                Ret = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                Ret = KBIOMAXctl2.WriteDisplay(Tmp_str)
                Me.ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term2 & " a las " & Now.TimeOfDay.ToString
                num_menu_term_2 = "0"
                Timer6.Enabled = True

                CodeSearch2 = False
                dbCon3.Close()
                Exit Function
            End If
            ' A repeat is rejected only when the controlar_seguidos setting is "1", the id equals
            ' the previous one (ult_id2), and the time gap check above found a repeat.
            If My.Settings.controlar_seguidos = "1" And id_usu_term2 = ult_id2 And ResultadoComparaFecha = True Then
                Tmp_str = StringLen20("  El Fichaje ya fue ") & StringLen20(" Registrado, Gracias")
                Ret = KBIOMAXctl2.ActivateDigitalOutput(3, 5)
                Ret = KBIOMAXctl2.WriteDisplay(Tmp_str)
                Me.ToolStripStatusLabel1.Text = "Usuario intentando fichar SEGUIDO: " & nom_usu_term2 & " a las " & Now.TimeOfDay.ToString

                CodeSearch2 = False
                dbCon3.Close()
                num_menu_term_2 = "0"
                Timer6.Enabled = True
                Exit Function
            End If


            CodeSearch2 = True
            tipo2 = "Fichaje"
            anotar_fichaje2(id_usu_term2)
            ShowWelcome2(nom_usu_term2)
            dbCon3.Close()
            Exit Function
        End While
        reader.Close()
        reader = Nothing
        dbCon3.Close()
    End Function
End Class
