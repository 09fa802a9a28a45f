Imports System.Configuration
Imports System.Reflection

''' <summary>
''' Tests of fingerprint identification, the fingerprint database download, the machine number, the
''' licence check and the tray icon, all driven through form1.
''' </summary>
Public Class HuellaLicenciaTests

    ''' <summary>
    ''' A new user with its own schedule whose finger is the only one in a new fingerprint database,
    ''' loaded by the program when configuration row 22 asks for it.
    ''' </summary>
    Private Function Enrolar(ByVal nombre As String, ByVal huella As String) As Integer
        ' One batch inserts an empty horarios row, then a user that points to it through
        ' last_insert_id(), then returns the user's id as its only row; the second
        ' last_insert_id() reads the usuarios insert because each insert replaces it.
        Dim id As Integer = CInt(Filas("insert into horarios () values (); insert into usuarios (nombre, apellidos, horario) values (@p0, 'Prueba', last_insert_id()); select last_insert_id()", nombre).Rows(0)(0))
        ' The name and the process id keep each enrolment's folder apart from other tests and
        ' other runs.
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "huellas-" & nombre & "-" & Process.GetCurrentProcess().Id)
        IO.Directory.CreateDirectory(carpeta)
        ' The file holds one line, id|finger; id 7 gives 7|rapido-huella-0123456789.
        IO.File.WriteAllText(IO.Path.Combine(carpeta, "VELTEVIKRhubc.fdb"), id & "|" & huella & vbLf)
        EnUI(Sub()
                 Ajustes.ruta_bd_h = carpeta
                 F1.UPDATE_CONFIGURACION("1", 22)
             End Sub)
        ' Loading happens outside this call, so the test polls for up to 10 seconds until checkbd
        ' names the new folder.
        Assert.True(Esperar(Function() F1.checkbd.Text.Contains(carpeta), 10), "BD de huellas")
        Return id
    End Function

    <Fact>
    Public Sub FichajeRapido_ConHuellaRegistrada_AnotaUnFichajeDelUsuario()
        Dim id As Integer = Enrolar("Rapido", "rapido-huella-0123456789")
        ' The finger read differs from the enrolled one in its last character, yet the test
        ' expects the user to be matched and clocked.
        IO.File.WriteAllText(Dedo, "rapido-huella-012345678X")
        EnUI(Sub()
                 F1.num_menu_term_1 = "0"
                 ' A check just before must not keep Fichaje Rapido from clocking.
                 F1.ComprobacionDeHuellasToolStripMenuItem1.PerformClick()
                 F1.Button2.PerformClick()
             End Sub)
        ' Exactly one row: the check before Button2 must add none, and Button2 adds one.
        Assert.Equal(1, Filas("select * from fichajes where codusuario = @p0", id).Rows.Count)
    End Sub

    <Fact>
    Public Sub Comprobacion_MuestraElUsuarioSinAnotarFichaje()
        Dim id As Integer = Enrolar("Comprueba", "comprueba-huella-abcdef")
        ' This time the finger read equals the enrolled one character for character.
        IO.File.WriteAllText(Dedo, "comprueba-huella-abcdef")
        EnUI(Sub()
                 F1.GroupBox1.Visible = False
                 F1.ComprobacionDeHuellasToolStripMenuItem1.PerformClick()
                 Assert.True(F1.GroupBox1.Visible)
                 Assert.Equal(CStr(id), F1.textcompro.Text)
                 Assert.Equal("Comprueba", F1.textcompro2.Text)
             End Sub)
        ' This is read after EnUI returns; the check shows the id and name in GroupBox1 but must
        ' write no clocking.
        Assert.Equal(0, Filas("select * from fichajes where codusuario = @p0", id).Rows.Count)
    End Sub

    <Fact>
    Public Sub HuellaQueNoEstaEnLaBase_MuestraDesconocido()
        ' A finger unlike any enrolled one, for which the quick clocking shows Desconocido instead
        ' of a user.
        IO.File.WriteAllText(Dedo, "zzzzzzzzzzzzzzzzzzzzzzzzzzzzzz")
        EnUI(Sub()
                 F1.GroupBox1.Visible = False
                 F1.Button2.PerformClick()
                 Assert.True(F1.GroupBox1.Visible)
                 Assert.Equal("Desconocido", F1.textcompro2.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub DescargarArchivo_SoloSustituyeLaBaseDeHuellasSiLaDescargaTermina()
        ' A random folder for each run holds the current database and the new file that is
        ' downloaded over it.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(dir)
        Dim destino As String = IO.Path.Combine(dir, "dcprhubc.fdb")
        IO.File.WriteAllText(destino, "antigua")
        IO.File.WriteAllText(IO.Path.Combine(dir, "nueva.fdb"), "nueva")
        EnUI(Sub()
                 ' A file URI lets the download run without a server; a missing source must return
                 ' False and leave destino's content unchanged.
                 Assert.False(F1.Descargar_Archivo(New Uri(IO.Path.Combine(dir, "no-existe.fdb")).AbsoluteUri, destino))
                 Assert.Equal("antigua", IO.File.ReadAllText(destino))
                 Assert.True(F1.Descargar_Archivo(New Uri(IO.Path.Combine(dir, "nueva.fdb")).AbsoluteUri, destino))
                 Assert.Equal("nueva", IO.File.ReadAllText(destino))
             End Sub)
        IO.Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub NSDK_LoadDB_DeUnArchivoQueNoExiste_Falla()
        ' Any nonzero return counts as failure, and a fresh GUID name ensures the file does not
        ' exist.
        EnUI(Sub() Assert.NotEqual(0, VELTATRA.NSDK.NSDK_LoadDB(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".fdb"))))
    End Sub

    <Fact>
    Public Sub NumeroDeMaquina_IgualParaElMismoModeloYDistintoParaOtro()
        EnUI(Sub()
                 ' The same disk model must give the same machine number twice, on both inicio and
                 ' registro, and another model a different number.
                 F1.PasaANumerosH("ST1000DM003-1CH162")
                 Dim numero As String = VELTATRA.My.MyProject.Forms.inicio.nmaquina.Text
                 F1.PasaANumerosH("ST1000DM003-1CH162")
                 Assert.Equal(numero, VELTATRA.My.MyProject.Forms.inicio.nmaquina.Text)
                 Assert.Equal(numero, VELTATRA.My.MyProject.Forms.registro.nmaquina.Text)
                 F1.PasaANumerosH("WDC WD10EZEX-08WN4A0")
                 Assert.NotEqual(numero, VELTATRA.My.MyProject.Forms.inicio.nmaquina.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Prueba_TerminadaOFuturaBloqueaElInicioYEnCursoNo()
        EnUI(Sub()
                 ' Both settings are saved first and restored in Finally, so later tests see them
                 ' unchanged even when an assertion fails.
                 Dim prueba As String = Ajustes.prueba
                 Dim desde As Date = Ajustes.f_prueba
                 Try
                     Ajustes.prueba = "1"
                     ' If dias_prueba were 30, this start falls 31 days ago, one day past the
                     ' trial, and is refused; a start tomorrow is also refused, and 29 days ago is
                     ' inside the trial.
                     Ajustes.f_prueba = Today.AddDays(-VELTATRA.form1.dias_prueba - 1)
                     Assert.False(F1.comprobar_licencia())
                     Ajustes.f_prueba = Today.AddDays(1)
                     Assert.False(F1.comprobar_licencia())
                     Ajustes.f_prueba = Today.AddDays(-VELTATRA.form1.dias_prueba + 1)
                     Assert.True(F1.comprobar_licencia())
                 Finally
                     Ajustes.prueba = prueba
                     Ajustes.f_prueba = desde
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub AjustesDeFabrica_NoPasanComoRegistrado()
        EnUI(Sub()
                 Dim nombres() As String = {"registrado", "n_serie", "empresa", "prueba", "f_prueba"}
                 ' The current values of the five settings, restored and saved in Finally.
                 Dim antes() As Object = nombres.Select(Function(n) Ajustes(n)).ToArray()
                 Try
                     For Each n As String In nombres
                         Dim p As SettingsProperty = Ajustes.Properties(n)
                         ' The shipped default is converted to the property's own type with the
                         ' invariant culture, so the assignment gets a value of the right type.
                         Ajustes(n) = Convert.ChangeType(p.DefaultValue, p.PropertyType, Globalization.CultureInfo.InvariantCulture)
                     Next
                     ' Unregistered, it starts its trial today.
                     Assert.True(F1.comprobar_licencia())
                     Assert.Equal("Sin registrar", VELTATRA.My.MyProject.Forms.inicio.REGISTRADOA.Text)
                     Assert.Equal(Today, Ajustes.f_prueba)
                 Finally
                     For i As Integer = 0 To nombres.Length - 1
                         Ajustes(nombres(i)) = antes(i)
                     Next
                     ' Save writes the restored values to the user's settings store.
                     Ajustes.Save()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub IAD_ConElServidorRechazando_ContratoSinDeterminarYAjustesSinCambios()
        Dim antes As Dictionary(Of String, Object) = Nothing
        Dim avisos As Integer
        EnUI(Sub()
                 ' Every setting by name, so that each one can be compared after the timer has
                 ' run.
                 antes = Ajustes.Properties.Cast(Of SettingsProperty).ToDictionary(Function(p) p.Name, Function(p) Ajustes(p.Name))
                 avisos = Mensajes.Count
                 F1.iadok.Visible = False
                 ' Timer5 starts the contract check; iadok becoming visible is what the test waits
                 ' for, for up to 60 seconds.
                 F1.Timer5.Enabled = True
             End Sub)
        Assert.True(Esperar(Function() F1.iadok.Visible, 60))
        EnUI(Sub()
                 ' No new message box may have been captured, both fields must read Sin
                 ' determinar, and no setting may have changed.
                 Assert.Equal(avisos, Mensajes.Count)
                 Assert.Equal("Sin determinar", F1.f_hasta_Asis.Text)
                 Assert.Equal("Sin determinar", F1.est_Asis.Text)
                 For Each n As String In antes.Keys
                     Assert.Equal(antes(n), Ajustes(n))
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub Minimizar_OcultaLaVentanaYElIconoLaDevuelve()
        EnUI(Sub()
                 F1.MinimizarAIconoToolStripMenuItem.PerformClick()
                 Assert.False(F1.Visible)
                 Assert.True(F1.NotifyIcon1.Visible)
                 ' OnClick is non-public, so it is invoked by reflection to click the tray icon.
                 GetType(NotifyIcon).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(F1.NotifyIcon1, {EventArgs.Empty})
                 Assert.True(F1.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub MostrarNuevasMejoras_MuestraYOcultaElPanel()
        EnUI(Sub()
                 F1.CheckBox1.Checked = True
                 ' The panel's visibility follows CheckBox1 both ways.
                 Assert.True(F1.mejoras.Visible)
                 F1.CheckBox1.Checked = False
                 Assert.False(F1.mejoras.Visible)
             End Sub)
    End Sub

End Class
