Imports MySql.Data.MySqlClient

''' <summary>
''' Each test runs on the program's UI thread through EnUI and checks the central database that
''' Arrancar rebuilt with CrearBD.
''' </summary>
Public Class BaseDeDatosTests

    <Fact>
    Public Sub CrearBD_CreaLaBaseQueUsanLasConsultasDelPrograma()
        ' The fixture made the database with CrearBD; the program's own insert and read use it.
        EnUI(Sub()
                 ' nuevodepartamento is expected to insert the text set here, as the query below
                 ' checks.
                 VELTATRA.My.MyProject.Forms.departamentos.descdepartamento.Text = "Produccion"
                 F1.nuevodepartamento()
                 Dim dt As DataTable = Filas("select id from departamentos where descripcion = 'Produccion'")
                 Assert.Equal(1, dt.Rows.Count)
                 ' ultid2 should put the next id, the highest plus one, into coddepartamento; with
                 ' max(id) 4 the box must read 5.
                 F1.ultid2()
                 Assert.Equal(CStr(Filas("select max(id) from departamentos").Rows(0)(0) + 1), VELTATRA.My.MyProject.Forms.departamentos.coddepartamento.Text)
                 Assert.True(Ajustes.tp_p_si_o_no)
                 Assert.Equal("127.0.0.1", Ajustes.tp_p_servidor)
             End Sub)
    End Sub

    <Fact>
    Public Sub CrearBD_ConPasswordErroneoNoCreaNadaNiGuarda()
        EnUI(Sub()
                 ' A wrong password must make crear_bd return False and leave the saved password
                 ' as it was; antes keeps it for the comparison.
                 Dim antes As String = Ajustes.tp_p_password
                 Using f As New VELTATRA.CrearBD()
                     f.serv.Text = "127.0.0.1"
                     f.pass.Text = "mal" & Pass
                     Assert.False(f.crear_bd())
                 End Using
                 Assert.Equal(antes, Ajustes.tp_p_password)
             End Sub)
    End Sub

    <Fact>
    Public Sub MenuBaseDeDatosYRegistrar_AbrenSuVentanaOCarganLasHuellas()
        EnUI(Sub()
                 With VELTATRA.My.MyProject.Forms
                     Dim visto As Boolean, especial As Boolean, maquina As String = "", serie As String = ""
                     UsuariosHorariosTests.Abrir(F1.CrearBaseDeDatosLocalToolStripMenuItem, .Crear_BD_local, Sub(f) visto = f.Visible)
                     Assert.True(visto)
                     ' The special-connection item and Crear Base de Datos open the same CrearBD
                     ' form, told apart by CheckBox1: checked here, unchecked below.
                     UsuariosHorariosTests.Abrir(F1.TipoConexionEspecialToolStripMenuItem, .CrearBD, Sub(f) especial = f.Visible And f.CheckBox1.Checked)
                     Assert.True(especial)
                     ' Crear Base de Datos, opened next, creates the database again.
                     visto = False
                     UsuariosHorariosTests.Abrir(F1.ToolStripMenuItem3, .CrearBD, Sub(f) visto = f.Visible And Not f.CheckBox1.Checked)
                     Assert.True(visto)
                     UsuariosHorariosTests.Abrir(F1.RegistrarVELTEVIKToolStripMenuItem, .registro,
                                                 Sub(f)
                                                     maquina = f.nmaquina.Text
                                                     serie = f.nserie.Text
                                                 End Sub)
                     ' The registration form must show the splash form's machine number and the
                     ' serial number from the settings.
                     Assert.Equal(.inicio.nmaquina.Text, maquina)
                     Assert.Equal(Ajustes.n_serie, serie)
                 End With
                 Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "huellas-menu-" & Process.GetCurrentProcess().Id)
                 IO.Directory.CreateDirectory(carpeta)
                 ' One id|finger line, in the layout Enrolar in HuellaLicenciaTests writes, so the
                 ' update has a file to load.
                 IO.File.WriteAllText(IO.Path.Combine(carpeta, "VELTEVIKRhubc.fdb"), "1|menu" & vbLf)
                 Ajustes.ruta_bd_h = carpeta
                 F1.ActualizarBaseDatosDeHuellasToolStripMenuItem.PerformClick()
                 Assert.Contains(carpeta, F1.checkbd.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Configuracion_GuardaYRecuperaElValor()
        EnUI(Sub()
                 F1.UPDATE_CONFIGURACION("abc", 30)
                 F1.recuperar_configuracion(30)
                 ' tvalor is a non-public field of form1, read by reflection, where
                 ' recuperar_configuracion should leave row 30's value.
                 Assert.Equal("abc", GetType(VELTATRA.form1).GetField("tvalor", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(F1))
             End Sub)
    End Sub

End Class
