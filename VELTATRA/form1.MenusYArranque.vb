Imports MySql.Data.MySqlClient
Imports PrKBIOMAXnet

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Days an unregistered program runs from f_prueba before it is blocked.
    ''' </summary>
    Public Const dias_prueba As Integer = 30

    ''' <summary>
    ''' The fingerprint database file last loaded, "" while none is.
    ''' </summary>
    Private bd_huellas As String = ""

    Private Sub form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        versionVELTEVIK = My.Application.Info.Version.ToString
        ver.Text = versionVELTEVIK
        mejoras.Visible = CheckBox1.Checked
        ' The licence is checked before anything else starts.
        If Not comprobar_licencia() Then
            MsgBox("El periodo de prueba ha finalizado y el equipo esta BLOQUEADO." & vbNewLine & "Registre VELTEVIK para seguir usandolo.", MsgBoxStyle.Critical, "I.A.D.")
            registro.ShowDialog()
            End
        End If

        KBIOMAXctl1 = New KBIOMAXdll
        KBIOMAXctl2 = New KBIOMAXdll
        KBIOMAXctl3 = New KBIOMAXdll
        KBIOMAXctl4 = New KBIOMAXdll
        KBIOMAXctl5 = New KBIOMAXdll

        ' The especial connection uses the user and password CrearBD saved.
        ID_USU.Text = My.Settings.tp_p_usuario
        pass_usu.Text = My.Settings.tp_p_password
        If Conexion() Then
            recuperar_confiterminales()
            cmdLoadDB_Click()
            dbCon.Open()
            showempresa()
            dbCon.Close()
        End If
        Timer4.Enabled = True
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads the registration and the trial and shows them on the splash. An unregistered program
    ''' starts its trial on its first start and is refused once the trial is over.
    ''' </summary>
    Public Function comprobar_licencia() As Boolean
        ObtenerSerie()
        comprobar_registro()
        comprobar_prueba()
        inicio.nserie.Text = My.Settings.n_serie
        nserie.Text = My.Settings.n_serie
        If regi = "1" Then
            inicio.REGISTRADOA.Text = My.Settings.empresa
            Return True
        End If
        inicio.REGISTRADOA.Text = "Sin registrar"
        If regipru <> "1" Then
            My.Settings.prueba = "1"
            My.Settings.f_prueba = Now.Date
            My.Settings.Save()
            comprobar_prueba()
        End If
        ' A trial that starts after today is not a trial.
        Return regipru2 <= Now.Date AndAlso Now.Date <= regipru2.AddDays(dias_prueba)
    End Function

    Private Sub form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Turns the disk model into the machine number: the character codes of the model, one after
    ''' another.
    ''' </summary>
    Friend Sub PasaANumerosH(ByVal modelo As String)
        Dim numero As String = ""
        For i As Integer = 1 To Len(modelo)
            numero = numero & Asc(Mid(modelo, i, 1))
        Next
        registro.nmaquina.Text = numero
        inicio.nmaquina.Text = numero
    End Sub

    ''' <summary>
    ''' Runs once, a second after the start: the I.A.D. check. Without an answer from the server
    ''' the command stays 2 (nothing) and the contract "Sin determinar".
    ''' </summary>
    Private Sub Timer5_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Timer5.Enabled = False
        iad.Visible = True
        comando_iAD = "2"
        Conexion_externa()
        existo_en_IAD()
        IAD_informa_ultima_conexion()
        Try
            dbCon_ext.Close()
            dbCon_ext.Open()
            Dim cmd As New MySqlCommand("select * from iadbdc946111b3 where id = @id", dbCon_ext)
            cmd.Parameters.AddWithValue("@id", My.Settings.ID_IAE)
            Dim reader As IDataReader = cmd.ExecuteReader()
            While reader.Read()
                comando_iAD = reader("comando")
                mensaje_IAD = reader("mensaje")
                fecha_fin_Asis = reader("f_fin_asis")
                f_hasta_Asis.Text = Format(fecha_fin_Asis, "dd/MM/yyyy")
            End While
            reader.Close()
            dbCon_ext.Close()
        Catch
        End Try
        IAD_Actua()
        IAD_informa_comando_recibido()
        iad.Visible = False
        iadok.Visible = True
    End Sub

    ''' <summary>
    ''' With the contract active, this version is the last one authorised: it is kept, and
    ''' reported to I.A.D. when the server answers.
    ''' </summary>
    Public Sub IAD_informa_ultima_version_permitida()
        My.Settings.ult_version_autorizada = versionVELTEVIK
        My.Settings.Save()
        Try
            dbCon_ext.Close()
            dbCon_ext.Open()
        Catch
            Exit Sub
        End Try
        Dim cmd As New MySqlCommand("update iadbdc946111b3 set ult_version_permitida = @version where id = @id;", dbCon_ext)
        cmd.Parameters.AddWithValue("@version", versionVELTEVIK)
        cmd.Parameters.AddWithValue("@id", My.Settings.ID_IAE)
        cmd.ExecuteNonQuery()
        dbCon_ext.Close()
    End Sub

    ''' <summary>
    ''' Without a contract, a version newer than the last one authorised does not run.
    ''' </summary>
    Public Sub Limita_por_version(ByVal version As String)
        If Val(versionVELTEVIK) > Val(version) Then
            MsgBox("Esta version de VELTEVIK (" & versionVELTEVIK & ") no esta autorizada." & vbNewLine & "Ultima version autorizada: " & version, MsgBoxStyle.Critical, "I.A.D.")
            End
        End If
    End Sub

    Private Sub msgIAD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msgIAD.Click
        msgIAD.Visible = False
    End Sub

    ''' <summary>
    ''' Writes VALOR of row id of the local configuracion table.
    ''' </summary>
    Public Sub UPDATE_CONFIGURACION(ByVal valor As String, ByVal id As Integer)
        dbCon_local.Close()
        dbCon_local.Open()
        Dim cmd As New MySqlCommand("update configuracion set VALOR = @valor where id = @id", dbCon_local)
        cmd.Parameters.AddWithValue("@valor", valor)
        cmd.Parameters.AddWithValue("@id", id)
        cmd.ExecuteNonQuery()
        dbCon_local.Close()
    End Sub

    ''' <summary>
    ''' Reads VALOR of row id of the local configuracion table into tvalor.
    ''' </summary>
    Public Sub recuperar_configuracion(ByVal id As Integer)
        dbCon_local.Close()
        dbCon_local.Open()
        Dim cmd As New MySqlCommand("select VALOR from configuracion where id = @id", dbCon_local)
        cmd.Parameters.AddWithValue("@id", id)
        tvalor = cmd.ExecuteScalar() & ""
        dbCon_local.Close()
    End Sub

    ''' <summary>
    ''' Shows the loaded fingerprint database on the main window.
    ''' </summary>
    Private Sub ActInfoDB()
        If bd_huellas <> "" Then
            checkbd.Text = "BD de huellas: " & bd_huellas
        Else
            checkbd.Text = "Es preciso actualizar la BD"
        End If
    End Sub

    Private Sub AsociarABaseDeDatosNETToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsociarABaseDeDatosNETToolStripMenuItem.Click
        Dim carpeta As New FolderBrowserDialog
        If carpeta.ShowDialog() = DialogResult.OK Then
            My.Settings.ruta_bd_h = carpeta.SelectedPath
            My.Settings.Save()
            cmdLoadDB_Click()
        End If
    End Sub

    Private Sub ActualizarBaseDatosDeHuellasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarBaseDatosDeHuellasToolStripMenuItem.Click
        cmdLoadDB_Click()
    End Sub

    ''' <summary>
    ''' Opens registro filled as at the trial's end, so the request can be sent before it ends.
    ''' </summary>
    Private Sub RegistrarVELTEVIKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarVELTEVIKToolStripMenuItem.Click, RegistrarVELTEVIKRetailToolStripMenuItem.Click
        ObtenerSerie()
        registro.nserie.Text = My.Settings.n_serie
        registro.ShowDialog()
    End Sub

#Region "Terminales"

    ''' <summary>
    ''' The idle screen of a terminal's display: the program's name and the date and time.
    ''' </summary>
    Private Function PantallaReposo() As String
        Return StringLen20("    VELTEVIK .NET") & StringLen20(Format(Now, "dd/MM/yyyy HH:mm"))
    End Function

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        num_menu_term_1 = "0"
        KBIOMAXctl1.WriteDisplay(PantallaReposo())
        Timer2.Enabled = False
    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        num_menu_term_2 = "0"
        KBIOMAXctl2.WriteDisplay(PantallaReposo())
        Timer6.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the user and the clocking's result, or an incidence's start or end. While an open
    ''' incidence waits for its confirmation ("0,0,2,1") its question stays on the display.
    ''' </summary>
    Public Sub ShowWelcome(ByVal nombre As String)
        If num_menu_term_1 = "0,0,2,1" Then Exit Sub
        Dim resultado As String = tiempo_fichaje_term1
        If num_menu_term_1 = "0,0,2,1,1" Then resultado = "Incidencia " & estinciden_term1
        KBIOMAXctl1.ActivateDigitalOutput(&H3, &H2)
        KBIOMAXctl1.WriteDisplay(StringLen20(nombre) & StringLen20(resultado))
        Timer2.Enabled = True
    End Sub

    Public Sub ShowNoUser()
        KBIOMAXctl1.ActivateDigitalOutput(&H3, &H5)
        KBIOMAXctl1.WriteDisplay(StringLen20("     USUARIO") & StringLen20("  NO IDENTIFICADO"))
        Timer2.Enabled = True
    End Sub

    Public Sub ShowWelcome2(ByVal nombre As String)
        KBIOMAXctl2.ActivateDigitalOutput(&H3, &H2)
        KBIOMAXctl2.WriteDisplay(StringLen20(nombre) & StringLen20(tiempo_fichaje_term2))
        Timer6.Enabled = True
    End Sub

    Public Sub ShowNoUser2()
        KBIOMAXctl2.ActivateDigitalOutput(&H3, &H5)
        KBIOMAXctl2.WriteDisplay(StringLen20("     USUARIO") & StringLen20("  NO IDENTIFICADO"))
        Timer6.Enabled = True
    End Sub

    ''' <summary>
    ''' Identifies the finger placed for terminal 1 as a clocking.
    ''' </summary>
    Private Sub cmdUserIdentifyBioMax2_Click()
        UserIdentify(NSDK_GetHuella())
    End Sub

    ''' <summary>
    ''' Loads the user typed on terminal 1's keypad. An unknown id is shown and sends the menu back
    ''' to "0".
    ''' </summary>
    Private Sub obtener_Datos_usuario_por_password(ByVal id As String)
        id_usu_term1 = "----"
        dbCon.Close()
        dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM " & NombreTabla("usuarios") & " where id = @id", dbCon)
        cmd.Parameters.AddWithValue("@id", id)
        Dim reader As IDataReader = cmd.ExecuteReader()
        While reader.Read()
            nom_usu_term1 = reader("nombre") & " " & reader("apellidos")
            id_usu_term1 = reader("id")
            pass_usu_term1 = reader("password")
        End While
        reader.Close()
        dbCon.Close()
        textcompro.Text = id_usu_term1
        If id_usu_term1 = "----" Then
            KBIOMAXctl1.WriteDisplay(StringLen20("ID " & id) & StringLen20("No Existe"))
            num_menu_term_1 = "0"
            Timer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Terminal 2's answer: instruction "T" carries a card track, "F" a fingerprint.
    ''' </summary>
    Private Sub TrataFP2(ByVal Ins As String, ByVal Data As String)
        Select Case Ins
            Case "T"
                UserIdentifytarjeta2(Data)
            Case "F"
                UserIdentify2(Data)
        End Select
    End Sub

    Private Sub showgridterm()
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter("SELECT * FROM confiterminales", dbCon_local)
        da.Fill(ds)
        confiterminal.DataGrid2.DataSource = ds.Tables(0).DefaultView
    End Sub

    Public Sub nuevoterminal()
        dbCon_local.Close()
        dbCon_local.Open()
        Dim cmd As New MySqlCommand("INSERT INTO confiterminales (ip, descripcion) values(@ip, @descripcion)", dbCon_local)
        cmd.Parameters.AddWithValue("@ip", confiterminal.TextBox1.Text)
        cmd.Parameters.AddWithValue("@descripcion", confiterminal.descdepartamento.Text)
        cmd.ExecuteNonQuery()
        dbCon_local.Close()
        showgridterm()
    End Sub

    Private Sub TerminalBiometricoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminalBiometricoToolStripMenuItem.Click
        showgridterm()
        confiterminal.CheckBox1.Checked = (My.Settings.controlar_seguidos = "1")
        confiterminal.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends a typed message to terminal 1's display, as two lines of 20 characters; it stays there
    ''' until the terminal is used.
    ''' </summary>
    Private Sub EnviarMensajeAlTerminalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarMensajeAlTerminalToolStripMenuItem.Click
        Dim mensaje As String = InputBox("Mensaje para el terminal (40 caracteres)", "Enviar Mensaje al Terminal")
        If mensaje <> "" Then
            KBIOMAXctl1.WriteDisplay(StringLen20(mensaje) & StringLen20(Mid(mensaje, 21)))
        End If
    End Sub

#End Region

#Region "Listados"

    ''' <summary>
    ''' Fills the user lists as "id nombre apellidos"; item 0 is no user.
    ''' </summary>
    Public Sub llenarusuarios()
        Dim listas() As ComboBox = {fichemp.usuariosempa, fich_man.usuarios, list_partes.usuarios}
        For Each l As ComboBox In listas
            l.Items.Clear()
            l.Items.Add("Escoja Usuario")
            l.SelectedIndex = 0
        Next
        dbCon.Close()
        dbCon.Open()
        Dim reader As IDataReader = New MySqlCommand("SELECT * FROM " & NombreTabla("usuarios"), dbCon).ExecuteReader()
        While reader.Read()
            For Each l As ComboBox In listas
                l.Items.Add(reader("id") & " " & reader("nombre") & " " & reader("apellidos"))
            Next
        End While
        reader.Close()
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Fills the incidence-type lists as "id descripcion".
    ''' </summary>
    Public Sub llenarincidencias()
        Dim listas() As ComboBox = {listinci.incidencia, fich_man.incidencia}
        For Each l As ComboBox In listas
            l.Items.Clear()
        Next
        dbCon.Close()
        dbCon.Open()
        Dim reader As IDataReader = New MySqlCommand("SELECT * FROM " & NombreTabla("tipos_incidencia"), dbCon).ExecuteReader()
        While reader.Read()
            For Each l As ComboBox In listas
                l.Items.Add(reader("id") & " " & reader("descripcion"))
            Next
        End While
        reader.Close()
        dbCon.Close()
        For Each l As ComboBox In listas
            If l.Items.Count > 0 Then l.SelectedIndex = 0
        Next
    End Sub

    Public Sub showgrid()
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter("SELECT * FROM " & NombreTabla("usuarios"), dbCon)
        da.Fill(ds)
        listusu.DataGrid1.DataSource = ds.Tables(0).DefaultView
    End Sub

    ''' <summary>
    ''' Shows the rows of a query in the listing window.
    ''' </summary>
    Private Sub mostrar_listado(ByVal titulo As String, ByVal sql As String)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(sql, dbCon)
        da.Fill(ds)
        listado.Text = titulo
        listado.DataGrid1.DataSource = ds.Tables(0).DefaultView
        listado.ShowDialog()
    End Sub

    Private Sub ListadoDeFichajesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeFichajesToolStripMenuItem.Click, ListadoDeFichaesToolStripMenuItem.Click
        mostrar_listado("Listado de Fichajes", "SELECT * FROM " & NombreTabla("fichajes"))
    End Sub

    Private Sub ListadoDeIncidenciasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeIncidenciasToolStripMenuItem.Click, ListadoDeIncidenciasToolStripMenuItem1.Click
        mostrar_listado("Listado de Incidencias", "SELECT * FROM " & NombreTabla("incidencias"))
    End Sub

    ''' <summary>
    ''' The users whose last incidence is still open.
    ''' </summary>
    Private Sub EmpleadosEnIncidenciaAcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpleadosEnIncidenciaAcToolStripMenuItem.Click, EmpleadosEnIncidenciaActualementeToolStripMenuItem.Click
        mostrar_listado("Empleados en Incidencia", "SELECT * FROM " & NombreTabla("incidencias") & " i WHERE estado = 'Iniciada' AND id = " & _
                        "(SELECT MAX(id) FROM " & NombreTabla("incidencias") & " WHERE codusuario = i.codusuario)")
    End Sub

    Private Sub ListadoDeUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeUsuariosToolStripMenuItem.Click, ListadoDeUsuariosToolStripMenuItem1.Click
        llenardepartamentos()
        llenarnumhorariosalta()
        showgrid()
        listusu.ShowDialog()
    End Sub

    Private Sub NuevoHorarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoHorarioToolStripMenuItem.Click, NuevoHorarioToolStripMenuItem1.Click
        ulthorario()
        Nhorario.ShowDialog()
    End Sub

    Private Sub ListadoDeHorariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeHorariosToolStripMenuItem.Click, ListadoDeHorariosToolStripMenuItem1.Click
        listhorarios.horario.Items.Clear()
        dbCon.Close()
        dbCon.Open()
        Dim reader As IDataReader = New MySqlCommand("SELECT id FROM " & NombreTabla("horarios"), dbCon).ExecuteReader()
        While reader.Read()
            listhorarios.horario.Items.Add(reader("id"))
        End While
        reader.Close()
        dbCon.Close()
        listhorarios.ShowDialog()
    End Sub

    Private Sub EmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpresaToolStripMenuItem.Click
        dbCon.Close()
        dbCon.Open()
        showempresa()
        dbCon.Close()
        empresa.ShowDialog()
    End Sub

    Private Sub ImpresoraDePartesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraDePartesToolStripMenuItem.Click
        If prtDialog.ShowDialog() = DialogResult.OK Then
            impre.Text = prtDialog.PrinterSettings.PrinterName
        End If
    End Sub

    ''' <summary>
    ''' Asks for a file and writes the grid to it.
    ''' </summary>
    Public Sub Exportar(ByVal grid As DataGridView)
        Dim dlg As New SaveFileDialog
        dlg.Filter = "CSV (*.csv)|*.csv"
        If dlg.ShowDialog() = DialogResult.OK Then
            Exportar(grid, dlg.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid's column names and then its rows, one line each, separated by ";".
    ''' </summary>
    Public Sub Exportar(ByVal grid As DataGridView, ByVal fichero As String)
        Using sw As New System.IO.StreamWriter(fichero)
            Dim linea As New List(Of String)
            For Each col As DataGridViewColumn In grid.Columns
                linea.Add(col.Name)
            Next
            sw.WriteLine(String.Join(";", linea))
            For Each fila As DataGridViewRow In grid.Rows
                If Not fila.IsNewRow Then
                    linea.Clear()
                    For Each celda As DataGridViewCell In fila.Cells
                        linea.Add(celda.Value & "")
                    Next
                    sw.WriteLine(String.Join(";", linea))
                End If
            Next
        End Using
    End Sub

#End Region

#Region "Ventana principal"

    Private Sub ElimiarBaseDeDatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElimiarBaseDeDatosToolStripMenuItem.Click, ToolStripMenuItem4.Click
        If MsgBox("Se eliminaran todos los datos de VELTEVIK. ¿Desea continuar?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Eliminar Base de Datos") = MsgBoxResult.Yes Then
            dbCon.Close()
            dbCon.Open()
            Dim cmd As New MySqlCommand("DROP DATABASE `velnenix_VELTEVIK_Retail_NET`", dbCon)
            cmd.ExecuteNonQuery()
            dbCon.Close()
        End If
    End Sub

    Private Sub MinimizarAIconoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinimizarAIconoToolStripMenuItem.Click, MinimizarToolStripMenuItem.Click
        NotifyIcon1.Visible = True
        Me.Hide()
    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Opens the help file beside the program, as the installer's Ayuda does.
    ''' </summary>
    Private Sub AyudaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaToolStripMenuItem.Click, AyudaToolStripMenuItem1.Click
        Dim RUT As String = AppPath + "\Ayuda VELTEVIK Retail.chm"
        Try
            If Not System.IO.File.Exists(RUT) Then Throw New System.IO.FileNotFoundException("No se encuentra el archivo de ayuda " & RUT)
            Help.ShowHelp(Me, RUT)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al Cargar ayuda", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        mejoras.Visible = CheckBox1.Checked
    End Sub

#End Region

End Class
