' Keeps the form in step with a remote MySQL table that holds this installation's license and
' support state, and starts up to five network terminals read from the local database.
' existo_en_IAD finds this machine's row by machine name, serial and company, inserting one
' through insertar_ID_en_IAD when none is found, and stores its id in My.Settings.ID_IAE. The
' IAD_informa methods then use that id as the key for their updates. IAD_Actua acts on
' comando_iAD, mensaje_IAD and fecha_fin_Asis, which it does not set itself.
' recuperar_confiterminales drives the KBIOMAX controls through the three helpers in the region,
' one terminal at a time.
Imports PrKBIOMAXnet
Imports System.Management
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Command code from IAD, held as text but compared with the numbers 0, 1 and 2 in IAD_Actua;
    ''' it is also sent back by IAD_informa_comando_recibido and stored in My.Settings.ult_com_IAD.
    ''' </summary>
    Private comando_iAD As String
    ''' <summary>
    ''' Text shown in msgIAD when the command is 1.
    ''' </summary>
    Private mensaje_IAD As String
    ''' <summary>
    ''' Last day of the support contract; IAD_Actua treats support as active only while this date is
    ''' later than today.
    ''' </summary>
    Private fecha_fin_Asis As Date
    ''' <summary>
    ''' Set to True and m_bSetUp to False after any successful UDP open, so both describe the most
    ''' recently opened terminal rather than one terminal each.
    ''' </summary>
    Private m_bOpenPort As Boolean
    Private m_bSetUp As Boolean
    ''' <summary>
    ''' Hardware type of the most recent setup, "BIOMAX2" or "KBIO2-ON"; all five terminals share
    ''' this one field.
    ''' </summary>
    Private sTipHard As String
    ''' <summary>
    ''' Sent as the version column by IAD_informa_ultima_conexion.
    ''' </summary>
    Private versionVELTEVIK As String
    Private regi As String
    Private regipru As String
    Private regipru2 As Date
    ''' <summary>
    ''' Model of the first disk drive with a non-empty model, filled by ObtenerSerie.
    ''' </summary>
    Private modelo_disco As String

    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One control per terminal number 1 to 5; every helper in the region picks the control by that
    ''' number, and other numbers reach none.
    ''' </summary>
    Private WithEvents KBIOMAXctl1 As PrKBIOMAXnet.KBIOMAXdll
    Private WithEvents KBIOMAXctl2 As PrKBIOMAXnet.KBIOMAXdll
    Private WithEvents KBIOMAXctl3 As PrKBIOMAXnet.KBIOMAXdll
    Private WithEvents KBIOMAXctl4 As PrKBIOMAXnet.KBIOMAXdll
    Private WithEvents KBIOMAXctl5 As PrKBIOMAXnet.KBIOMAXdll

    ''' <summary>
    ''' Updates the support labels from the end date, then applies the remote command; the two parts
    ''' are independent, so a command is handled whether or not support is active.
    ''' </summary>
    Public Sub IAD_Actua() 'comprueba el estado de los datos de actualizacion y actua en consecuencia

        'Si no hay ultima version autorizada guardada, coloca un valor fijo....
        If My.Settings.ult_version_autorizada = "" Then
            ' When nothing is stored, a fixed default is shown instead; it is not saved back to
            ' settings. This value is what Limita_por_version receives once support has expired.
            ultima_version_Autorizada.Text = "3.13"
        Else
            ultima_version_Autorizada.Text = My.Settings.ult_version_autorizada
        End If

        'Segun la fecha puede hacer una de estas cosas o utras

        If f_hasta_Asis.Text <> "Sin determinar" Then

            ' The comparison is strict, so an end date equal to today already counts as expired
            ' and takes the branch that limits the version.
            If fecha_fin_Asis > Now.Date Then
                est_Asis.Text = "Activa"
                comen_asis.Text = "Su sistema esta Actualizado y Operativo."
                asis_si.Visible = True
                asis_cuidado.Visible = False
                asis_no.Visible = False
                asis_nose.Visible = False
                IAD_informa_ultima_version_permitida()
            Else
                est_Asis.Text = "Caducada / Inactiva"
                comen_asis.Text = "Su sistema No esta Actualizado y no tiene contratada la Asistencia Tecnica Online."
                asis_si.Visible = False
                asis_cuidado.Visible = False
                asis_no.Visible = True
                asis_nose.Visible = False

                ' The limit is applied only in the expired branch; while the end date text reads
                ' "Sin determinar", neither the limit nor the version report runs.
                Limita_por_version(ultima_version_Autorizada.Text) 'si no se renueva el contrato, al menos pondra limite de version...
            End If
        Else
            asis_si.Visible = False
            asis_cuidado.Visible = False
            asis_no.Visible = False
            asis_nose.Visible = True
        End If

        ' With the code held as text, VB compares it numerically, so "0" selects case 0 and "1"
        ' selects case 1. Case 2 and any other value change nothing and leave ult_com_IAD as it
        ' was.
        Select Case (comando_iAD)

            Case 0 'Cero cuando la licencia actual esta anulada
                ' Resets the local license to trial state, with the trial starting today, and
                ' saves it before the notification, so the reset persists even if the email or
                ' message fails.
                My.Settings.n_serie = "0"
                My.Settings.registrado = "0"
                My.Settings.prueba = "1"
                My.Settings.f_prueba = Now.Date
                My.Settings.Save()

                Try 'notifica por email que la licencia ha sido anulada
                    ' Any error while sending the notice is swallowed, so a send failure never
                    ' stops the message box or the saving of the command.
                    registro.enviar_Email("Notificado-Licencia Anulada-" & Label1.Text & "-" & inicio.REGISTRADOA.Text & "-" & inicio.nmaquina.Text & "-" & inicio.nserie.Text, inicio.REGISTRADOA.Text & "-" & inicio.nmaquina.Text & "-" & inicio.nserie.Text)
                Catch

                End Try

                MsgBox("I.A.D. detecto una anomalia en este producto." & vbNewLine & _
                       "Su licencia fue temporalmente suspendida.." & vbNewLine & _
                       "Solo dispone de unos dias hasta el BLOQUEO TOTAL del equipo.", MsgBoxStyle.Critical, "I.A.D.")

                ' Records the handled command so later code can compare it with the next one
                ' received.
                My.Settings.ult_com_IAD = comando_iAD
                My.Settings.Save()

            Case 1 'Uno cuando llega mensaje
                msgIAD.Text = mensaje_IAD
                msgIAD.Visible = True
                My.Settings.ult_com_IAD = comando_iAD
                My.Settings.Save()

            Case 2 'Dos cuando no manda nada

        End Select

    End Sub

    ''' <summary>
    ''' Reports comando_iAD to the row whose id is My.Settings.ID_IAE, so existo_en_IAD must have
    ''' filled that id first. If the connection cannot be opened, the method returns quietly.
    ''' </summary>
    Public Sub IAD_informa_comando_recibido() 'informa a IAD del ultimo comando recibido

        ' The connection is closed first so Open starts from a closed state. A null connection
        ' also fails inside the Try below and simply exits.
        If Not dbCon_ext Is Nothing Then
            dbCon_ext.Close()
        End If
        Try
            dbCon_ext.Open()
        Catch
            Exit Sub
        End Try

        Dim numero_rows As Integer
        Dim cmd As New MySqlCommand
        Dim reader As IDataReader

        cmd.Connection = dbCon_ext
        cmd.CommandText = "update iadbdc946111b3 set ult_com_rec = @ult_com_rec where id = @id;"
        cmd.Parameters.AddWithValue("@ult_com_rec", comando_iAD)
        cmd.Parameters.AddWithValue("@id", My.Settings.ID_IAE)
        cmd.CommandType = CommandType.Text
        ' The update is outside any Try, so a failing statement raises its error to the caller and
        ' leaves the connection open.
        cmd.ExecuteNonQuery()


        dbCon_ext.Close()

    End Sub

    ''' <summary>
    ''' Writes today's date and versionVELTEVIK to this installation's row, keyed by
    ''' My.Settings.ID_IAE; an unreachable server makes it return without doing anything.
    ''' </summary>
    Public Sub IAD_informa_ultima_conexion() 'informa a IAD la fecha de la ultima conexion y la version

        If Not dbCon_ext Is Nothing Then
            dbCon_ext.Close()
        End If
        Try
            dbCon_ext.Open()
        Catch
            Exit Sub
        End Try

        Dim numero_rows As Integer
        Dim cmd As New MySqlCommand
        Dim reader As IDataReader
        Dim fecha_actual As String
        Dim duracion As Integer

        cmd.Connection = dbCon_ext

        ' Format replaces "/" with the current culture's date separator, so the stored text
        ' depends on regional settings. It is year first, with month and day as two digits each.
        fecha_actual = Format(Now.Date, "yyyy/MM/dd")
        cmd.CommandText = "update iadbdc946111b3 set f_ult_cone = @f_ult_cone, version = @version where id = @id;"
        cmd.Parameters.AddWithValue("@f_ult_cone", fecha_actual)
        cmd.Parameters.AddWithValue("@version", Me.versionVELTEVIK)
        cmd.Parameters.AddWithValue("@id", My.Settings.ID_IAE)
        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()

        dbCon_ext.Close()

    End Sub

    ''' <summary>
    ''' Looks up this installation by machine name, serial and company and caches the row id in
    ''' settings; when no id results, it creates the row and, through insertar_ID_en_IAD, runs again
    ''' to read the new id.
    ''' </summary>
    Public Sub existo_en_IAD() 'comprueba si existe la conexion en IAD, si no existe se da de alta

        If Not dbCon_ext Is Nothing Then
            dbCon_ext.Close()
        End If
        Try
            dbCon_ext.Open()
        Catch
            Exit Sub
        End Try

        Dim numero_rows As Integer
        Dim cmd As New MySqlCommand
        Dim reader As IDataReader
        Dim fecha_actual As Date
        Dim duracion As Integer

        cmd.Connection = dbCon_ext
        cmd.CommandText = "select * from iadbdc946111b3 where (n_maquina = @n_maquina) and ( n_serie = @n_serie) and ( empresa = @empresa)"
        cmd.Parameters.AddWithValue("@n_maquina", registro.nmaquina.Text)
        cmd.Parameters.AddWithValue("@n_serie", My.Settings.n_serie)
        cmd.Parameters.AddWithValue("@empresa", My.Settings.empresa)
        cmd.CommandType = CommandType.Text

        Try
            ' If the query fails, the connection is closed and the method ends without inserting
            ' anything, so a failed lookup never creates a row.
            reader = cmd.ExecuteReader
        Catch
            dbCon_ext.Close()
            Exit Sub
        End Try

        ' Each matching row overwrites and saves the id, so with duplicate rows the last one read
        ' wins. With no match, any id already in settings is kept.
        While reader.Read()
            Try
                My.Settings.ID_IAE = (reader.GetValue(reader.GetOrdinal("id")))
                My.Settings.Save()
            Catch
            End Try
        End While

        reader.Close()
        reader = Nothing

        dbCon_ext.Close()

        ' An empty id means no row has been found or stored yet; only then is a new row inserted.
        ' Otherwise the id is shown on the form.
        If My.Settings.ID_IAE = "" Then
            insertar_ID_en_IAD()
        Else
            la_ID_IAD.Text = My.Settings.ID_IAE
        End If

    End Sub

    'Funcion que crear el registro si no existe
    Public Sub insertar_ID_en_IAD()

        If Not dbCon_ext Is Nothing Then
            dbCon_ext.Close()
        End If
        Try
            dbCon_ext.Open()
        Catch
            Exit Sub
        End Try

        Dim cmd As New MySqlCommand
        Dim fecha_actual As String

        cmd.Connection = dbCon_ext

        fecha_actual = Format(Now.Date, "yyyy/MM/dd")
        ' The software name is fixed in the statement; the other values travel as parameters.
        cmd.CommandText = "INSERT INTO iadbdc946111b3 (Software,n_maquina,n_serie,empresa,f_1_conec) values('VELTEVIK-NET',@n_maquina,@n_serie,@empresa,@f_1_conec)"
        cmd.Parameters.AddWithValue("@n_maquina", registro.nmaquina.Text)
        cmd.Parameters.AddWithValue("@n_serie", My.Settings.n_serie)
        cmd.Parameters.AddWithValue("@empresa", My.Settings.empresa)
        cmd.Parameters.AddWithValue("@f_1_conec", fecha_actual)
        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()

        dbCon_ext.Close()

        ' Control returns to existo_en_IAD, which shows the id once the lookup finds the new row.
        existo_en_IAD()

    End Sub

    ''' <summary>
    ''' Overwrites the single company row with ID '1' in the table named "empresa" followed by
    ''' server.Text. It uses dbCon without opening or closing it, so the caller must have it open.
    ''' </summary>
    Public Sub update_empresa(ByVal empresa As String, ByVal nif As String, ByVal direccion As String, ByVal telefono As String)
        Dim cmd As MySqlCommand
        Dim sql As String

        ' Only the table name is built by concatenation; all field values are passed as
        ' parameters.
        sql = "update empresa" & server.Text & " set empresa= @empresa, nif = @nif, direccion = @direccion, telefono= @telefono Where ID = '1'"

        cmd = New MySqlCommand()
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("@empresa", empresa)
        cmd.Parameters.AddWithValue("@nif", nif)
        cmd.Parameters.AddWithValue("@direccion", direccion)
        cmd.Parameters.AddWithValue("@telefono", telefono)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

    End Sub

    'Comandos para los controles de K-BioMax
#Region "Comandos para KbioMax"

    ''' <summary>
    ''' Sets up the terminal (1 to 5). When kbio2 is "1" the KBIO2 setup is used, and any other
    ''' text, empty included, uses the BIOMAX2 setup. Any other terminal does nothing.
    ''' </summary>
    Private Sub cmdSetUpBioMax2_Click(ByVal terminal As Integer)

        ' The results are kept per terminal but not examined, so a failed setup still sets
        ' sTipHard.
        Dim res1, res2, res3, res4, res5 As Byte
        Select Case terminal
            Case 1
                If kbio2.Text <> "1" Then

                    ' The setup method is chosen by the kbio2 text on every call; its value when
                    ' recuperar_confiterminales runs decides the type for all five terminals.
                    res1 = KBIOMAXctl1.SetUpBIOMAX2(0)
                    sTipHard = "BIOMAX2"
                Else

                    res1 = KBIOMAXctl1.SetUpKBIO2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 2
                If kbio2.Text <> "1" Then

                    res2 = KBIOMAXctl2.SetUpBIOMAX2(0)
                    sTipHard = "BIOMAX2"
                Else

                    res2 = KBIOMAXctl2.SetUpKBIO2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 3
                If kbio2.Text <> "1" Then

                    res3 = KBIOMAXctl3.SetUpBIOMAX2(0)
                    sTipHard = "BIOMAX2"
                Else

                    res3 = KBIOMAXctl3.SetUpKBIO2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 4
                If kbio2.Text <> "1" Then

                    res4 = KBIOMAXctl4.SetUpBIOMAX2(0)
                    sTipHard = "BIOMAX2"
                Else

                    res4 = KBIOMAXctl4.SetUpKBIO2(0)
                    sTipHard = "KBIO2-ON"
                End If
            Case 5
                If kbio2.Text <> "1" Then

                    res5 = KBIOMAXctl5.SetUpBIOMAX2(0)
                    sTipHard = "BIOMAX2"
                Else

                    res5 = KBIOMAXctl5.SetUpKBIO2(0)
                    sTipHard = "KBIO2-ON"
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Pulses a digital output on the terminal with fixed arguments. The status text is set
    ''' whatever the call returns.
    ''' </summary>
    Private Sub cmdActivate3_Click(ByVal terminal As Integer)

        Dim res1, res2, res3, res4, res5 As Byte
        ' The same fixed port and argument are passed to every terminal.
        Const Port As Byte = 3
        Const dwSeg As Byte = 2

        Select Case terminal
            Case 1
                res1 = KBIOMAXctl1.ActivateDigitalOutput(Port, dwSeg)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 2
                res2 = KBIOMAXctl2.ActivateDigitalOutput(Port, dwSeg)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 3
                res3 = KBIOMAXctl3.ActivateDigitalOutput(Port, dwSeg)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 4
                res4 = KBIOMAXctl4.ActivateDigitalOutput(Port, dwSeg)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
            Case 5
                res5 = KBIOMAXctl5.ActivateDigitalOutput(Port, dwSeg)
                ToolStripStatusLabel1.Text = "Pitido Biomax2 EMITIDO"
        End Select

    End Sub

    ''' <summary>
    ''' Opens the UDP link for terminal disp (1 to 5) at the given IP. The first port is always
    ''' 5500, and the second is 5500 plus the terminal number, for example 5503 for terminal 3, so
    ''' each control uses its own port.
    ''' </summary>
    Private Sub cmdOpenUDP_Click(ByVal ip As String, ByVal disp As Integer)

        Dim Result, result2, result3, result4, result5 As Byte

        Select Case disp

            Case 1
                Result = KBIOMAXctl1.OpenPortUDP(ip, 5500, 5501)

                ' A result of 0 counts as success; any other value leaves both flags as they were.
                If Result = 0 Then

                    m_bOpenPort = True
                    m_bSetUp = False

                End If

            Case 2
                result2 = KBIOMAXctl2.OpenPortUDP(ip, 5500, 5502)

                If result2 = 0 Then

                    m_bOpenPort = True
                    m_bSetUp = False
                End If


            Case 3
                result3 = KBIOMAXctl3.OpenPortUDP(ip, 5500, 5503)

                If result3 = 0 Then

                    m_bOpenPort = True
                    m_bSetUp = False
                End If


            Case 4
                result4 = KBIOMAXctl4.OpenPortUDP(ip, 5500, 5504)

                If result4 = 0 Then

                    m_bOpenPort = True
                    m_bSetUp = False
                End If


            Case 5
                result5 = KBIOMAXctl5.OpenPortUDP(ip, 5500, 5505)

                If result5 = 0 Then

                    m_bOpenPort = True
                    m_bSetUp = False
                End If


        End Select

    End Sub


#End Region


    ''' <summary>
    ''' Saves the IP and description from the confiterminal form to the local terminal row whose ID
    ''' is the code typed there, then refreshes the terminal grid.
    ''' </summary>
    Public Sub guardarterminal()
        If Not dbCon_local Is Nothing Then
            dbCon_local.Close()
        End If
        ' Open is not wrapped, so a failure here raises its error to the caller before anything is
        ' written.
        dbCon_local.Open()

        Dim cmd As MySqlCommand
        Dim sql As String


        sql = "update confiterminales set ip = @ip,descripcion= @descripcion Where ID = @id"

        cmd = New MySqlCommand()
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("@ip", confiterminal.TextBox2.Text)
        cmd.Parameters.AddWithValue("@descripcion", confiterminal.descdepartamenton.Text)
        cmd.Parameters.AddWithValue("@id", confiterminal.coddepartamenton.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon_local
        cmd.ExecuteNonQuery()
        dbCon_local.Close()

        showgridterm()

        ' The save button is disabled only after a successful update and grid refresh; an
        ' exception above leaves it enabled.
        confiterminal.guardep.Enabled = False
    End Sub


    ''' <summary>
    ''' Reads the terminal rows with ids 1 to 5 from the local database and starts each terminal
    ''' that has an IP. The order per terminal is: open its UDP port, log it in dat, run the setup
    ''' and pulse the output.
    ''' </summary>
    Public Sub recuperar_confiterminales()

        Dim reader As IDataReader
        Dim cmd As MySqlCommand

        If Not dbCon_local Is Nothing Then
            dbCon_local.Close()
        End If
        dbCon_local.Open()


        ' One query per id, so a missing row simply leaves that terminal's fields unchanged and
        ' starts nothing.
        For terminal As Integer = 1 To 5


            cmd = New MySqlCommand()
            cmd.Connection = dbCon_local
            cmd.CommandText = "SELECT * FROM confiterminales where id = @id;"
            cmd.Parameters.AddWithValue("@id", CStr(terminal))
            cmd.CommandType = CommandType.Text
            Try
                ' A failing query shows "Error", closes the connection and leaves the whole
                ' method, so the remaining terminals and Timer9 are skipped.
                reader = cmd.ExecuteReader
            Catch
                MsgBox("Error")
                dbCon_local.Close()
                Exit Sub
            End Try

            While reader.Read()

                Select Case terminal

                    Case 1

                        ' The IP is assigned without a Try, so a null IP raises an error. A null
                        ' description only fails inside the Try below and leaves the old text.
                        ip1.Text = (reader.GetValue(reader.GetOrdinal("ip")))

                        If ip1.Text <> "" Then

                            Try
                                desc1.Text = (reader.GetValue(reader.GetOrdinal("descripcion")))
                            Catch
                            End Try

                            cmdOpenUDP_Click(reader.GetValue(reader.GetOrdinal("ip")), terminal)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader.GetValue(reader.GetOrdinal("descripcion")))

                            cmdSetUpBioMax2_Click(terminal)
                            cmdActivate3_Click(terminal)
                            ' Only terminal 1 enables Timer2 and Timer5e, and only terminal 2
                            ' enables Timer6; terminals 3 to 5 start no timer of their own.
                            Timer2.Enabled = True
                            Timer5e.Enabled = True
                        End If

                    Case 2

                        ip2.Text = (reader.GetValue(reader.GetOrdinal("ip")))

                        If ip2.Text <> "" Then

                            Try
                                desc2.Text = (reader.GetValue(reader.GetOrdinal("descripcion")))
                            Catch
                            End Try
                            cmdOpenUDP_Click(reader.GetValue(reader.GetOrdinal("ip")), terminal)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader.GetValue(reader.GetOrdinal("descripcion")))
                            cmdSetUpBioMax2_Click(terminal)
                            cmdActivate3_Click(terminal)
                            Timer6.Enabled = True
                        End If

                    Case 3
                        ip3.Text = (reader.GetValue(reader.GetOrdinal("ip")))

                        If ip3.Text <> "" Then
                            Try
                                desc3.Text = (reader.GetValue(reader.GetOrdinal("descripcion")))
                            Catch
                            End Try
                            cmdOpenUDP_Click(reader.GetValue(reader.GetOrdinal("ip")), terminal)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader.GetValue(reader.GetOrdinal("descripcion")))
                            cmdSetUpBioMax2_Click(terminal)
                            cmdActivate3_Click(terminal)
                        End If

                    Case 4
                        ip4.Text = (reader.GetValue(reader.GetOrdinal("ip")))

                        If ip4.Text <> "" Then

                            Try
                                desc4.Text = (reader.GetValue(reader.GetOrdinal("descripcion")))
                            Catch
                            End Try

                            cmdOpenUDP_Click(reader.GetValue(reader.GetOrdinal("ip")), terminal)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader.GetValue(reader.GetOrdinal("descripcion")))
                            cmdSetUpBioMax2_Click(terminal)
                            cmdActivate3_Click(terminal)
                        End If

                    Case 5
                        ip5.Text = (reader.GetValue(reader.GetOrdinal("ip")))

                        If ip5.Text <> "" Then
                            Try
                                desc5.Text = (reader.GetValue(reader.GetOrdinal("descripcion")))
                            Catch
                            End Try

                            cmdOpenUDP_Click(reader.GetValue(reader.GetOrdinal("ip")), terminal)
                            dat.Show()
                            dat.ListBox1.Items.Add("Activando Dispositivo " & reader.GetValue(reader.GetOrdinal("descripcion")))
                            cmdSetUpBioMax2_Click(terminal)
                            cmdActivate3_Click(terminal)
                        End If

                End Select

            End While

            ' The reader is closed before the next id is queried, because MySQL Connector allows
            ' only one open reader per connection.
            reader.Close()
            reader = Nothing

        Next

        dbCon_local.Close()
        ' Enabled only after all five ids were read without a query error.
        Timer9.Enabled = True
    End Sub

    'obtener serie disco duro
    Private Sub ObtenerSerie()
        Try
            Dim dxsect As New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
            For Each quer As ManagementObject In dxsect.Get

                Dim DT As New discoduro
                ' A missing property makes ToString throw; the Catch then shows the error and
                ' control still falls through to gg.
                DT.Tipo = quer("InterfaceType").ToString
                DT.Modelo = quer("Model").ToString
                modelo_disco = DT.Modelo
                ' Stops at the first drive with a model. If every model is empty, modelo_disco
                ' keeps the last drive's value, and after an exception it keeps whatever was set
                ' before.
                If DT.Modelo <> "" Then GoTo gg
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
' The label is reached by the jump, by the loop ending, or after the Catch, so PasaANumerosH runs
' in all three cases.
gg:     PasaANumerosH(modelo_disco)
    End Sub

    'comprueba registro
    Private Sub comprobar_registro()
        regi = My.Settings.registrado
    End Sub

    ''' <summary>
    ''' Copies the trial flag and trial start date from settings into fields; case 0 of IAD_Actua
    ''' sets these values to "1" and today.
    ''' </summary>
    Private Sub comprobar_prueba()
        regipru = My.Settings.prueba
        regipru2 = My.Settings.f_prueba
    End Sub

End Class
