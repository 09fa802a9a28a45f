Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' The K-BIOMAX terminals as the program drives them: the test plays the terminal over UDP
''' (terminal n listens on 550n, its display answers arrive at 127.0.0.1:5500).
''' </summary>
Public Class TerminalesTests

    Private Shared Function Terminal() As UdpClient
        ' Binds the loopback port 5500 where the program sends its display answers; only one
        ' socket can hold it at a time, so every test disposes the client with Using before the
        ' next opens another.
        Dim t As New UdpClient(New IPEndPoint(IPAddress.Loopback, 5500))
        ' A ten-second limit on Receive, so that Recibir gives up with a SocketException instead
        ' of blocking the test forever when the program never answers.
        t.Client.ReceiveTimeout = 10000
        Return t
    End Function

    Private Shared Sub Enviar(ByVal t As UdpClient, ByVal n As Integer, ByVal texto As String)
        Dim datos() As Byte = Encoding.UTF8.GetBytes(texto)
        ' Terminal n is addressed at port 5500 + n, so n = 2 sends to 5502; the datagram leaves
        ' from 5500, the port bound in Terminal.
        t.Send(datos, datos.Length, New IPEndPoint(IPAddress.Loopback, 5500 + n))
    End Sub

    ''' <summary>
    ''' What terminal n receives until a datagram holds the text looked for ("" when none comes).
    ''' </summary>
    Private Shared Function Recibir(ByVal t As UdpClient, ByVal n As Integer, ByVal busca As String) As String
        ' Any address and port 0 accept every sender; Receive overwrites desde with the real
        ' source of each datagram.
        Dim desde As New IPEndPoint(IPAddress.Any, 0)
        Try
            Do
                Dim texto As String = Encoding.UTF8.GetString(t.Receive(desde))
                ' Datagrams from another terminal's port, or without the text looked for, are
                ' dropped and the loop reads again, so earlier screens on the same terminal are
                ' skipped until the wanted one arrives.
                If desde.Port = 5500 + n AndAlso texto.Contains(busca) Then Return texto
            Loop
        Catch ex As SocketException
            ' Reached when the ten-second timeout set in Terminal runs out, which is why callers
            ' assert NotEqual("") to mean "the text arrived".
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' A user of the central database with its own schedule: from 00:00 to 23:58 every day.
    ''' </summary>
    Private Shared Function Usuario(ByVal nombre As String, Optional ByVal tarjeta As String = "", Optional ByVal password As String = "",
                                    Optional ByVal activo As Integer = 1) As Integer
        ' Both strings start with a comma on each pass; Substring(1) later drops the first one.
        Dim cols As String = "", vals As String = ""
        For Each d As String In {"l", "m", "x", "j", "v", "s", "d"}
            ' Each day letter gets four columns: he1, hs1, he2, hs2.
            cols &= "," & d & "he1," & d & "hs1," & d & "he2," & d & "hs2"
            ' The first span runs @p0 to @p1 (00:00 to 23:58) and the second is 23:59 to 23:59, so
            ' it has zero length.
            vals &= ",@p0,@p1,@p2,@p2"
        Next
        ' The two statements run as one batch, so LAST_INSERT_ID returns the schedule just
        ' inserted and the user row can refer to it.
        Dim horario As Integer = Filas("INSERT INTO horarios (" & cols.Substring(1) & ") VALUES (" & vals.Substring(1) & "); SELECT LAST_INSERT_ID()", "00:00", "23:58", "23:59").Rows(0)(0)
        Return Filas("INSERT INTO usuarios (tarjeta, nombre, apellidos, password, activo, horario) VALUES (@p0, @p1, 'Prueba', @p2, @p3, @p4); SELECT LAST_INSERT_ID()",
                     tarjeta, nombre, password, activo, horario).Rows(0)(0)
    End Function

    ''' <summary>
    ''' Terminal 1 idle at menu "0", with the repeat rule given.
    ''' </summary>
    Private Shared Sub Reposo1(Optional ByVal seguidos As String = "0")
        ' The repeat rule is set first, so the wait and reset below happen with the rule each test
        ' wants.
        EnUI(Sub() Ajustes.controlar_seguidos = seguidos)
        ' Timer2 puts terminal 1 back at menu "0" and then disables itself, as
        ' Timer2_DevuelveElTerminal1AlMenu0 shows; waiting until it is off keeps a pending tick
        ' from an earlier clocking from resetting the menu in the middle of this test.
        Esperar(Function() Not F1.Timer2.Enabled)
        EnUI(Sub() F1.num_menu_term_1 = "0")
    End Sub

    ''' <summary>
    ''' Writes the fingerprint database the program loads (in the folder ruta_bd_h) and has it
    ''' reloaded as VELTEVIKInfo asks it (configuration row 22 at "1").
    ''' </summary>
    Private Shared Sub Huellas(ByVal ParamArray lineas() As String)
        ' The folder name carries the process id, so two test runs on one machine do not overwrite
        ' each other's fingerprint file.
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "veltevik-huellas-" & Process.GetCurrentProcess().Id)
        IO.Directory.CreateDirectory(carpeta)
        EnUI(Sub()
                 Ajustes.ruta_bd_h = carpeta
                 ' The file name includes the server box's text, so it is written on the UI thread
                 ' together with the path setting and the reload request.
                 IO.File.WriteAllLines(IO.Path.Combine(carpeta, "VELTEVIKRhubc" & F1.server.Text & ".fdb"), lineas)
                 F1.UPDATE_CONFIGURACION("1", 22)
             End Sub)
        ' Row 22 goes back to "0" once the program has taken the reload; the assertion fails if
        ' that does not happen within Esperar's wait.
        Assert.True(Esperar(Function() Filas("SELECT VALOR FROM velnenix_VELTEVIK_Retail_NET_local.configuracion WHERE id = 22").Rows(0)(0) = "0"))
    End Sub

    Private Shared Function Fichajes(ByVal id As Integer) As DataTable
        ' Ordering by id makes row 0 the first clocking and row 1 the second, which the
        ' Entrada/Salida checks rely on.
        Return Filas("SELECT * FROM fichajes WHERE codusuario = @p0 ORDER BY id", CStr(id))
    End Function

    ' Terminal link and configuration

    <Fact>
    Public Sub ConfiTerminal_AnadeElTerminalYLoListaYCancelarDevuelveLaVentanaPrincipal()
        ' Everything runs on the UI thread because the menu click shows the window and only
        ' returns once it has closed.
        EnUI(Sub()
                 Dim ct As VELTATRA.confiterminal = VELTATRA.My.MyProject.Forms.confiterminal
                 ' The handler queues the typing with BeginInvoke, so it runs inside the shown
                 ' window's message loop after it becomes visible; Button1 adds the terminal and
                 ' Button2 cancels and closes the window.
                 Dim alAbrir As EventHandler = Sub()
                                                   If ct.Visible Then ct.BeginInvoke(Sub()
                                                                                         ct.descdepartamento.Text = "Muelle"
                                                                                         ct.TextBox1.Text = "127.0.0.1"
                                                                                         ct.Button1.PerformClick()
                                                                                         ct.Button2.PerformClick()
                                                                                     End Sub)
                                               End Sub
                 AddHandler ct.VisibleChanged, alAbrir
                 F1.TerminalBiometricoToolStripMenuItem.PerformClick()
                 ' Removed right after, so later tests that open the same form are not filled in
                 ' automatically.
                 RemoveHandler ct.VisibleChanged, alAbrir
                 ' Every open form must be enabled again after cancelling; the form name in the
                 ' message shows which one stayed disabled.
                 Assert.All(Application.OpenForms.Cast(Of Form), Sub(f) Assert.True(f.Enabled, f.Name))
                 Dim vista As DataView = ct.DataGrid2.DataSource
                 ' The grid's source is a DataView, so a row filter counts exactly the rows listed
                 ' under the new description.
                 vista.RowFilter = "descripcion = 'Muelle'"
                 Assert.Equal(1, vista.Count)
             End Sub)
        ' The row must also be in the local database with the IP that was typed.
        Assert.Equal(1, Filas("SELECT * FROM velnenix_VELTEVIK_Retail_NET_local.confiterminales WHERE descripcion = 'Muelle' AND ip = '127.0.0.1'").Rows.Count)
        ' Waits for Timer9 to stop, so it does not keep running into the next test.
        Esperar(Function() Not F1.Timer9.Enabled)
    End Sub

    <Fact>
    Public Sub ConfiTerminal_ClicEnLaCabeceraOSinServidorNoRompe()
        EnUI(Sub()
                 ' A fresh form, not the shared one, with a single hand-made column and row, so
                 ' the handler sees a grid with one id cell.
                 Using ct As New VELTATRA.confiterminal()
                     ct.Show()
                     ct.DataGrid2.Columns.Add("id", "id")
                     ct.DataGrid2.Rows.Add(1)
                     ' The form's own handler, as .NET raises it for a header click (row -1) and for row 0.
                     Dim clic As Reflection.MethodInfo = GetType(VELTATRA.confiterminal).GetMethod("DataGrid2_CellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                     ' Row -1 is a header click; the handler must return without an error.
                     clic.Invoke(ct, {ct.DataGrid2, New DataGridViewCellEventArgs(0, -1)})
                     ' The real connection is kept aside and put back in Finally, even if the
                     ' click throws, so later tests keep their database.
                     Dim local As MySql.Data.MySqlClient.MySqlConnection = F1.dbCon_local
                     Try
                         ' Nothing listens on port 1, so any query the row-0 click starts fails to
                         ' connect; the test only requires that the handler does not throw.
                         F1.dbCon_local = New MySql.Data.MySqlClient.MySqlConnection("server=127.0.0.1;port=1;uid=root;password=" & Pass)
                         clic.Invoke(ct, {ct.DataGrid2, New DataGridViewCellEventArgs(0, 0)})
                     Finally
                         F1.dbCon_local = local
                     End Try
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub RecuperarConfiterminales_AbreElPuertoYPreparaYPitaElTerminal()
        Using t As UdpClient = Terminal()
            EnUI(Sub() F1.recuperar_confiterminales())
            ' The setup message must come first, then the output command; each Recibir skips other
            ' datagrams until it finds its prefix.
            Assert.Equal("SETUP|BIOMAX2", Recibir(t, 1, "SETUP|"))
            Assert.Equal("OUTPUT|3|2", Recibir(t, 1, "OUTPUT|"))
            Esperar(Function() Not F1.Timer9.Enabled)
            EnUI(Sub()
                     Assert.Equal("127.0.0.1", F1.ip1.Text)
                     ' The status list must log the activation of the terminal named "Entrada".
                     Assert.Contains("Activando Dispositivo Entrada", VELTATRA.My.MyProject.Forms.dat.ListBox1.Items.Cast(Of String))
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Tecla_LlegaAOnKeyYCambiaLaPantalla()
        Reposo1()
        Using t As UdpClient = Terminal()
            Enviar(t, 1, "KEY|1")
            ' The expected screen is two option lines, each passed through StringLen20, with the
            ' cursor mark on option 1.
            Assert.Equal("DISPLAY|" & VELTATRA.Kimlib0.StringLen20(">1.- Incidencia") & VELTATRA.Kimlib0.StringLen20("2.- Fichaje"), Recibir(t, 1, "DISPLAY|"))
            ' The menu path grows by one level for each screen entered: "0" becomes "0,0".
            Assert.True(Esperar(Function() F1.num_menu_term_1 = "0,0"))
            ' Up on option 1 keeps the cursor there, so confirming asks for the incidence.
            Enviar(t, 1, "KEY|C")
            Enviar(t, 1, "KEY|A")
            ' The incidence prompt reaches the terminal as the third level "0,0,1".
            Assert.NotEqual("", Recibir(t, 1, "1.1.- N. Incidencia?"))
            Assert.True(Esperar(Function() F1.num_menu_term_1 = "0,0,1"))
        End Using
    End Sub

    <Fact>
    Public Sub RecuperarConfiterminales_IpVaciaNoAbreNada()
        ' REPLACE on the fixed id 4 lets the test run again without a duplicate-key error; the IP
        ' is empty on purpose.
        Filas("REPLACE INTO velnenix_VELTEVIK_Retail_NET_local.confiterminales (id, ip, descripcion) VALUES (4, '', 'SinIP')")
        EnUI(Sub() F1.recuperar_confiterminales())
        ' Waits until the startup timer has finished, so no activation could still be pending when
        ' the checks below run.
        Esperar(Function() Not F1.Timer9.Enabled)
        EnUI(Sub()
                 Assert.Equal("", F1.ip4.Text)
                 Assert.DoesNotContain("Activando Dispositivo SinIP", VELTATRA.My.MyProject.Forms.dat.ListBox1.Items.Cast(Of String))
             End Sub)
        ' Binding 5504 (5500 + 4) throws if the program opened a socket for terminal 4, so
        ' creating and disposing the client is itself the check.
        Using libre As New UdpClient(New IPEndPoint(IPAddress.Any, 5504))
        End Using
    End Sub

    ' Terminal 1

    <Fact>
    Public Sub Tarjeta_FichaEntradaYSalidaConElRetrasoDeSuHorario()
        Reposo1()
        Dim id As Integer = Usuario("Tarjetero", "7001")
        Using t As UdpClient = Terminal()
            ' A card read is "TRACK|;" followed by the card number.
            Enviar(t, 1, "TRACK|;7001")
            Assert.StartsWith("DISPLAY|Tarjetero Prueba", Recibir(t, 1, "Tarjetero Prueba"))
            ' Resets the terminal between the two reads so the second one starts from menu "0" and
            ' counts as a new clocking.
            Reposo1()
            Enviar(t, 1, "TRACK|;7001")
            Assert.StartsWith("DISPLAY|Tarjetero Prueba", Recibir(t, 1, "Tarjetero Prueba"))
        End Using
        Dim f As DataTable = Fichajes(id)
        Assert.Equal({"Entrada", "Salida"}, f.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ES"))))
        ' The schedule starts at 00:00, so the entry's lateness equals its clock time.
        Assert.Equal(TimeSpan.Parse(f.Rows(0)("hora")), TimeSpan.Parse(f.Rows(0)("retraso")))
        ' For the exit, hora plus the stored value is the 23:58 end of the first span: 23 × 3600 +
        ' 58 × 60 = 86280 seconds, with one second of slack for rounding.
        Assert.InRange((TimeSpan.Parse(f.Rows(1)("hora")) + TimeSpan.Parse(f.Rows(1)("retraso"))).TotalSeconds, 86279, 86280)
    End Sub

    <Fact>
    Public Sub TarjetaDesconocida_MuestraGroupBox2YGuardaLaFila26()
        Reposo1()
        Using t As UdpClient = Terminal()
            Enviar(t, 1, "TRACK|;9999123")
            Assert.NotEqual("", Recibir(t, 1, "NO IDENTIFICADO"))
        End Using
        EnUI(Sub()
                 Assert.True(F1.GroupBox2.Visible)
                 ' The unknown card number is copied into the box shown for it.
                 Assert.Equal("9999123", F1.ntarjeta.Text)
             End Sub)
        ' The same number is stored in configuration row 26.
        Assert.Equal("9999123", Filas("SELECT VALOR FROM velnenix_VELTEVIK_Retail_NET_local.configuracion WHERE id = 26").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Teclado_IdYPassword_FichaConElBuenoYVuelveAlMenuConElMalo()
        Reposo1()
        Dim id As Integer = Usuario("Teclado", password:="42")
        Using t As UdpClient = Terminal()
            ' Each character is sent as its own KEY datagram; this sequence gives the user id and
            ' then password 43 where the stored one is 42.
            For Each tecla As String In ("1DADA" & id & "A43A").ToCharArray().Select(Function(c) CStr(c))
                Enviar(t, 1, "KEY|" & tecla)
            Next
            Assert.NotEqual("", Recibir(t, 1, "Password Incorrecto"))
            ' A wrong password sends the terminal back to the top menu "0".
            Assert.True(Esperar(Function() F1.num_menu_term_1 = "0"))
            Reposo1()
            ' The same keys with the right password 42, which must clock exactly once.
            For Each tecla As String In ("1DADA" & id & "A42A").ToCharArray().Select(Function(c) CStr(c))
                Enviar(t, 1, "KEY|" & tecla)
            Next
            Assert.StartsWith("DISPLAY|Teclado Prueba", Recibir(t, 1, "Teclado Prueba"))
        End Using
        Assert.Equal(1, Fichajes(id).Rows.Count)
    End Sub

    <Fact>
    Public Sub Huella_FichaPorLaTeclaA()
        Reposo1()
        Dim id As Integer = Usuario("Dedal")
        ' Each line of the fingerprint file is "user id|template".
        Huellas(id & "|HUELLA-DEDAL-0123456789abcdef")
        ' Dedo receives the same template, so the finger read when A is pressed matches the user's
        ' line.
        IO.File.WriteAllText(Dedo, "HUELLA-DEDAL-0123456789abcdef")
        Using t As UdpClient = Terminal()
            ' On terminal 1 the A key at menu "0" reads a finger.
            Enviar(t, 1, "KEY|A")
            Assert.StartsWith("DISPLAY|Dedal Prueba", Recibir(t, 1, "Dedal Prueba"))
        End Using
        Assert.Equal("Entrada", Fichajes(id).Rows(0)("ES"))
        ' A finger whose ID has no user is unknown and clocks nobody.
        Reposo1()
        ' The fingerprint file now holds only an id with no user row, and the finger read matches
        ' it.
        Huellas("9999|HUELLA-FANTASMA-0123456789abcdef")
        IO.File.WriteAllText(Dedo, "HUELLA-FANTASMA-0123456789abcdef")
        Using t As UdpClient = Terminal()
            Enviar(t, 1, "KEY|A")
            Assert.NotEqual("", Recibir(t, 1, "NO IDENTIFICADO"))
        End Using
        ' The first user's single clocking is unchanged.
        Assert.Equal(1, Fichajes(id).Rows.Count)
    End Sub

    <Fact>
    Public Sub Tarjeta_FichaTrasComprobarUnaHuellaEnElPC()
        Reposo1()
        Dim id As Integer = Usuario("Comprobado", "7004")
        Huellas(id & "|HUELLA-COMPROBADO-0123456789")
        IO.File.WriteAllText(Dedo, "HUELLA-COMPROBADO-0123456789")
        ' Runs the fingerprint check from the PC menu with the template written to Dedo before the
        ' card is read.
        EnUI(Sub() F1.ComprobacionDeHuellasToolStripMenuItem1.PerformClick())
        Reposo1()
        Using t As UdpClient = Terminal()
            Enviar(t, 1, "TRACK|;7004")
            Assert.StartsWith("DISPLAY|Comprobado Prueba", Recibir(t, 1, "Comprobado Prueba"))
        End Using
        ' The card read after the check clocks the user exactly once.
        Assert.Equal(1, Fichajes(id).Rows.Count)
    End Sub

    <Fact>
    Public Sub Incidencia_ConOtraAbiertaEsperaLaConfirmacionYLaFinaliza()
        Reposo1()
        Dim id As Integer = Usuario("Incidente", "7005")
        ' An open incidence of type 3 exists before the user declares another one on the terminal.
        Filas("INSERT INTO incidencias (codusuario, incidencia, estado) VALUES (@p0, '3', 'Iniciada')", CStr(id))
        Using t As UdpClient = Terminal()
            ' C and 5 select the incidence entry, then the card identifies the user.
            For Each dato As String In {"KEY|C", "KEY|5", "TRACK|;7005"}
                Enviar(t, 1, dato)
            Next
            Assert.NotEqual("", Recibir(t, 1, "Iniciada, Finalizar?"))
            ' Esperar returning False means the menu stayed at "0,0,2,1" for the whole 1.5 wait,
            ' so the program is holding for the confirmation.
            Assert.False(Esperar(Function() F1.num_menu_term_1 <> "0,0,2,1", 1.5))
            ' A confirms the prompt, which ends the open incidence.
            Enviar(t, 1, "KEY|A")
            Assert.NotEqual("", Recibir(t, 1, "Incidencia Fin"))
        End Using
        ' The incidence inserted above is now stored as finished.
        Assert.Equal("Finalizada", Filas("SELECT estado FROM incidencias WHERE codusuario = @p0", CStr(id)).Rows(0)(0))
        ' Mono's tray keeps the balloon the incidence showed and fails to close it when the test
        ' process ends; hiding the icon closes it now.
        EnUI(Sub()
                 F1.NotifyIcon1.Visible = False
                 F1.NotifyIcon1.Visible = True
             End Sub)
    End Sub

    <Fact>
    Public Sub FichajesSeguidos_ElSegundoEnDosMinutosSeRechaza()
        ' Rule "1" turns on the check for repeated clockings.
        Reposo1("1")
        Dim id As Integer = Usuario("Seguido", "7002")
        Using t As UdpClient = Terminal()
            Enviar(t, 1, "TRACK|;7002")
            Assert.StartsWith("DISPLAY|Seguido Prueba", Recibir(t, 1, "Seguido Prueba"))
            ' The reset keeps rule "1", so the second read falls under the check.
            Reposo1("1")
            Enviar(t, 1, "TRACK|;7002")
            Assert.NotEqual("", Recibir(t, 1, "El Fichaje ya fue"))
        End Using
        ' Puts the rule back to "0" so later tests clock freely.
        Reposo1()
        ' Only the first of the two reads was stored.
        Assert.Equal(1, Fichajes(id).Rows.Count)
    End Sub

    <Fact>
    Public Sub UsuarioInactivo_NoFicha()
        Reposo1()
        ' activo 0 marks the user inactive.
        Dim id As Integer = Usuario("Inactivo", "7003", activo:=0)
        Using t As UdpClient = Terminal()
            Enviar(t, 1, "TRACK|;7003")
            Assert.NotEqual("", Recibir(t, 1, "INACTIVO"))
        End Using
        ' No clocking is stored for an inactive user.
        Assert.Equal(0, Fichajes(id).Rows.Count)
    End Sub

    <Fact>
    Public Sub Timer2_DevuelveElTerminal1AlMenu0()
        Reposo1()
        Using t As UdpClient = Terminal()
            EnUI(Sub()
                     ' A submenu state is set by hand and the timer started, standing in for the
                     ' wait after a clocking.
                     F1.num_menu_term_1 = "0,2"
                     F1.Timer2.Enabled = True
                 End Sub)
            ' The timer's tick redraws the main screen, which contains the program's name.
            Assert.Contains("VELTEVIK .NET", Recibir(t, 1, "DISPLAY|"))
        End Using
        ' And evaluates both sides; either way the menu must be "0" and the timer off.
        Assert.True(Esperar(Function() F1.num_menu_term_1 = "0" And Not F1.Timer2.Enabled))
    End Sub

    ' Terminal 2

    <Fact>
    Public Sub Terminal2_HuellaFichaEntradaYSalida()
        ' Only the repeat rule is reset, since Reposo1 prepares terminal 1 alone.
        EnUI(Sub() Ajustes.controlar_seguidos = "0")
        Dim id As Integer = Usuario("Dos")
        Huellas(id & "|HUELLA-DOS-fedcba9876543210")
        Using t As UdpClient = Terminal()
            ' Terminal 2 sends the template itself in the FP message, so no Dedo file is involved.
            Enviar(t, 2, "FP|F|HUELLA-DOS-fedcba9876543210")
            Assert.StartsWith("DISPLAY|Dos Prueba", Recibir(t, 2, "Dos Prueba"))
            Enviar(t, 2, "FP|F|HUELLA-DOS-fedcba9876543210")
            Assert.StartsWith("DISPLAY|Dos Prueba", Recibir(t, 2, "Dos Prueba"))
        End Using
        Dim f As DataTable = Fichajes(id)
        Assert.Equal({"Entrada", "Salida"}, f.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ES"))))
        ' As on terminal 1, the entry's lateness equals its clock time because the schedule starts
        ' at 00:00.
        Assert.Equal(TimeSpan.Parse(f.Rows(0)("hora")), TimeSpan.Parse(f.Rows(0)("retraso")))
        ' A finger whose ID has no user is unknown and clocks nobody.
        Huellas("9999|HUELLA-FANTASMA-fedcba9876543210")
        Using t As UdpClient = Terminal()
            Enviar(t, 2, "FP|F|HUELLA-FANTASMA-fedcba9876543210")
            Assert.NotEqual("", Recibir(t, 2, "NO IDENTIFICADO"))
        End Using
        ' Still the two rows from before; the unknown finger added none.
        Assert.Equal(2, Fichajes(id).Rows.Count)
    End Sub

    <Fact>
    Public Sub Terminal2_HuellaDesconocidaMuestraUsuarioNoIdentificado()
        Huellas("1|HUELLA-NADIE-0000000000000000")
        Using t As UdpClient = Terminal()
            ' A template that matches no line of the fingerprint file.
            Enviar(t, 2, "FP|F|zzzzzzzzzzzzzzzzzzzzzzzzzz")
            Assert.NotEqual("", Recibir(t, 2, "NO IDENTIFICADO"))
        End Using
    End Sub

    <Fact>
    Public Sub Timer6_DevuelveElTerminal2AlMenu0()
        Using t As UdpClient = Terminal()
            EnUI(Sub()
                     ' Deep in terminal 2's menu, with the timer started to bring it back.
                     F1.num_menu_term_2 = "0,0,2"
                     F1.Timer6.Enabled = True
                 End Sub)
            Assert.Contains("VELTEVIK .NET", Recibir(t, 2, "DISPLAY|"))
        End Using
        ' The timer must both reset the menu to "0" and disable itself.
        Assert.True(Esperar(Function() F1.num_menu_term_2 = "0" And Not F1.Timer6.Enabled))
    End Sub

End Class
