Imports VELTATRA.My.MyProject

''' <summary>
''' Tests of listings, incidences, manual clocking and work reports; each builds its own user and
''' rows in the central database and reads back what the forms show.
''' </summary>
Public Class ListadosIncidenciasTests

    ''' <summary>
    ''' A new user with its own schedule (all hours 00:00); returns its id.
    ''' </summary>
    Private Function Usuario(ByVal nombre As String) As Integer
        ' Each call makes a separate schedule row, so no two users share a schedule.
        Dim horario As Integer = Filas("INSERT INTO horarios () VALUES (); SELECT LAST_INSERT_ID()").Rows(0)(0)
        ' LAST_INSERT_ID() in the same batch returns the new user's id, which the function
        ' returns.
        Return Filas("INSERT INTO usuarios (nombre, apellidos, horario) VALUES (@p0, 'Prueba', @p1); SELECT LAST_INSERT_ID()", nombre, horario).Rows(0)(0)
    End Function

    Private Sub Fichaje(ByVal id As Integer, ByVal fecha As String, ByVal hora As String, ByVal es As String)
        ' The id is passed as text and usuario is fixed to x; retraso and anticipo are left out of
        ' the insert.
        Filas("INSERT INTO fichajes (codusuario, usuario, fecha, hora, ES) VALUES (@p0, 'x', @p1, @p2, @p3)", CStr(id), fecha, hora, es)
    End Sub

    ''' <summary>
    ''' Picks in a user list the item of user id ("id nombre apellidos").
    ''' </summary>
    Private Sub Elegir(ByVal lista As ComboBox, ByVal id As Integer)
        ' Items read id nombre apellidos, so the first space-separated word is compared with the
        ' id; if several items match, the last one stays selected.
        For i As Integer = 0 To lista.Items.Count - 1
            If Split(lista.Items(i), " ")(0) = CStr(id) Then lista.SelectedIndex = i
        Next
    End Sub

    ''' <summary>
    ''' Mono's tray keeps the balloon an incidence shows and fails to close it when the test process
    ''' ends; hiding the icon closes it now.
    ''' </summary>
    Private Sub CerrarGlobo()
        ' Turning the icon off and on again leaves it in the tray for the tests that follow.
        F1.NotifyIcon1.Visible = False
        F1.NotifyIcon1.Visible = True
    End Sub

    <Fact>
    Public Sub FichajesEmparejados_DaLosParesYElTotalDeHoras()
        EnUI(Sub()
                 Dim id As Integer = Usuario("Emparejado")
                 ' Only the first clocking has a lateness; the others have none to read.
                 Filas("INSERT INTO fichajes (codusuario, usuario, fecha, hora, retraso, ES) VALUES (@p0, 'x', '2024-03-04', '08:00:00', '00:10:00', 'Entrada')", CStr(id))
                 Fichaje(id, "2024-03-04", "12:00:00", "Salida")
                 Fichaje(id, "2024-03-04", "13:00:00", "Entrada")
                 Fichaje(id, "2024-03-04", "16:30:00", "Salida")
                 ' Opening the listing from the menu loads fichemp and its user list before a user
                 ' and dates are chosen.
                 F1.ListadoDeFichajesEmparejadosToolStripMenuItem1.PerformClick()
                 Elegir(Forms.fichemp.usuariosempa, id)
                 Forms.fichemp.fechalistadosemp1.Text = "2024-03-01"
                 Forms.fichemp.fechalistadosemp2.Text = "2024-03-31"
                 F1.creartablatempfichajesemparaejados()
                 ' Two pairs: 08:00 to 12:00 is 4:00 and 13:00 to 16:30 is 3:30, which makes 7:30;
                 ' the hours lost are the single 00:10:00 lateness.
                 Assert.Equal(2, CType(Forms.fichemp.DataGrid4.DataSource, DataView).Count)
                 Assert.Equal("Total Horas Trabajadas : 07:30:00", Forms.fichemp.thoras.Text)
                 Assert.Equal("Total Horas Perdidas del Horario: 00:10:00", Forms.fichemp.tretraso.Text)
                 ' The temporary table must hold this user's rows only.
                 Assert.Equal({CStr(id)}, Filas("SELECT DISTINCT codusuario FROM temporal").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
             End Sub)
    End Sub

    <Fact>
    Public Sub FichajesTotales_SumaPorUsuarioEnElIntervalo()
        EnUI(Sub()
                 Dim id As Integer = Usuario("Totales")
                 Fichaje(id, "2024-04-01", "09:00:00", "Entrada")
                 Fichaje(id, "2024-04-01", "17:00:00", "Salida")
                 Fichaje(id, "2024-04-02", "09:00:00", "Entrada")
                 Fichaje(id, "2024-04-02", "10:15:00", "Salida")
                 Fichaje(id, "2024-05-01", "09:00:00", "Entrada")
                 Fichaje(id, "2024-05-01", "10:00:00", "Salida")
                 ' The May pair falls outside 1 to 30 April and must not be counted.
                 Forms.fichtotal.fechalistadosemp1.Text = "2024-04-01"
                 Forms.fichtotal.fechalistadosemp2.Text = "2024-04-30"
                 F1.creartablatempfichajestotales()
                 Dim v As DataView = CType(Forms.fichtotal.DataGrid4.DataSource, DataView)
                 ' The view holds every user with clockings in the interval, so it is filtered to
                 ' this user before reading.
                 v.RowFilter = "codusuario = '" & id & "'"
                 ' 09:00 to 17:00 is 8:00 and 09:00 to 10:15 is 1:15, which gives 09:15:00.
                 Assert.Equal("09:15:00", v(0)("Horas_Trabajadas"))
             End Sub)
    End Sub

    <Fact>
    Public Sub ListadoDeFichajes_ExportarEscribeCabeceraYFilas()
        EnUI(Sub()
                 Dim id As Integer = Usuario("Exportado")
                 Fichaje(id, "2024-06-03", "08:05:00", "Entrada")
                 F1.ListadoDeFichajesToolStripMenuItem.PerformClick()
                 Dim fichero As String = IO.Path.GetTempFileName()
                 F1.Exportar(Forms.listado.DataGrid1, fichero)
                 Dim lineas() As String = IO.File.ReadAllLines(fichero)
                 ' The first line is the column names joined by semicolons; the lines after it
                 ' hold the rows in the same column order.
                 Assert.Equal("id;codusuario;usuario;fecha;hora;retraso;anticipo;ES", lineas(0))
                 ' The user's line has the code and usuario x, and ends with the time, the two
                 ' empty lateness fields and the direction.
                 Assert.Contains(lineas, Function(l) l.Contains(";" & id & ";x;") And l.EndsWith(";08:05:00;;;Entrada"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Empresa_LoGuardadoEsLoQueSeMuestra()
        EnUI(Sub()
                 Forms.empresa.Show()
                 Forms.empresa.nempresa.Text = "Talleres Prueba SL"
                 Forms.empresa.nif.Text = "B12345678"
                 Forms.empresa.direccion.Text = "Calle Mayor 1"
                 Forms.empresa.telefono.Text = "900100200"
                 ' Button1 saves the company, and reopening the form from the menu must load the
                 ' saved values back into it.
                 Forms.empresa.Button1.PerformClick()
                 F1.EmpresaToolStripMenuItem.PerformClick()
                 Assert.Equal("Talleres Prueba SL", Forms.empresa.nempresa.Text)
                 Assert.Equal("900100200", Forms.empresa.telefono.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub EmpleadosTrabajando_MuestraAlUsuarioQueHaEntrado()
        EnUI(Sub()
                 Dim id As Integer = Usuario("Trabajador")
                 F1.num_menu_term_1 = "0"
                 F1.anotar_fichaje(id)
                 F1.EmpleadosTrabajandoActualmenteToolStripMenuItem1.PerformClick()
                 ' After that single clocking the user must appear among those working now.
                 Assert.Contains("Trabajador", Forms.empleact.ListBox1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
             End Sub)
    End Sub

    <Fact>
    Public Sub Incidencia_AbiertaYCerrada_DaUnaFilaFinalizada()
        EnUI(Sub()
                 Dim id As Integer = Usuario("Incidente")
                 F1.FichajeManualToolStripMenuItem.PerformClick()
                 Forms.fich_man.Show()
                 Elegir(Forms.fich_man.usuarios, id)
                 ' Index 2 in the list is stored as incidence 3, as the assertion below shows.
                 Forms.fich_man.incidencia.SelectedIndex = 2
                 ' The first click opens the incidence and the second closes that same one, so one
                 ' row ends Finalizada instead of two rows.
                 Forms.fich_man.Button2.PerformClick()
                 Forms.fich_man.Button2.PerformClick()
                 Forms.fich_man.Close()
                 CerrarGlobo()
                 Dim dt As DataTable = Filas("SELECT incidencia, estado FROM incidencias WHERE codusuario = @p0", CStr(id))
                 Assert.Equal(1, dt.Rows.Count)
                 Assert.Equal("3", dt.Rows(0)("incidencia"))
                 Assert.Equal("Finalizada", dt.Rows(0)("estado"))
             End Sub)
    End Sub

    <Fact>
    Public Sub EmpleadosEnIncidencia_MuestraAlUsuarioConIncidenciaAbierta()
        EnUI(Sub()
                 ' Right after another user's open incidence of another kind, on either terminal, a
                 ' user with no incidences opens one of his own.
                 Dim otro As Integer = Usuario("Abierta")
                 ' Another user's open incidence of type 3, written straight into the table.
                 Filas("INSERT INTO incidencias (codusuario, incidencia, estado) VALUES (@p0, '3', 'Iniciada')", CStr(otro))
                 Dim id2 As Integer = Usuario("Ausente2")
                 F1.inci_term2 = "1"
                 For Each u As Integer In {otro, id2}
                     ' The menu setting is set again before each clocking, the other user's first,
                     ' so the new user's clocking comes right after it.
                     F1.num_menu_term_2 = "0,0,2"
                     F1.anotar_fichaje2(u)
                 Next
                 CerrarGlobo()
                 Dim id As Integer = Usuario("Ausente")
                 F1.inci_term1 = "1"
                 For Each u As Integer In {otro, id}
                     F1.num_menu_term_1 = "0,0,2"
                     F1.anotar_fichaje(u)
                 Next
                 CerrarGlobo()
                 ' The terminal-2 user's own incidence must still be open.
                 Assert.Equal("Iniciada", Filas("SELECT estado FROM incidencias WHERE codusuario = @p0", CStr(id2)).Rows(0)(0))
                 F1.EmpleadosEnIncidenciaActualementeToolStripMenuItem.PerformClick()
                 Dim v As DataView = CType(Forms.listado.DataGrid1.DataSource, DataView)
                 ' Filtered to the terminal-1 user, who must be listed exactly once among those in
                 ' an incidence.
                 v.RowFilter = "codusuario = '" & id & "'"
                 Assert.Equal(1, v.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub FichajeManual_AnotaEntradaDelUsuarioElegido()
        EnUI(Sub()
                 Dim id As Integer = Usuario("Manual")
                 F1.FichajeManualToolStripMenuItem.PerformClick()
                 Forms.fich_man.Show()
                 Elegir(Forms.fich_man.usuarios, id)
                 Forms.fich_man.Button1.PerformClick()
                 Forms.fich_man.Close()
                 Dim dt As DataTable = Filas("SELECT ES FROM fichajes WHERE codusuario = @p0", CStr(id))
                 Assert.Equal(1, dt.Rows.Count)
                 ' The user had no clockings before, and the only row written must be an entry.
                 Assert.Equal("Entrada", dt.Rows(0)("ES"))
             End Sub)
    End Sub

    <Fact>
    Public Sub ParteDeTrabajo_GuardadoSeListaParaSuEmpleado()
        EnUI(Sub()
                 Dim id As Integer = Usuario("Partes")
                 F1.CrearNuevoParteDeTrabajoToolStripMenuItem.PerformClick()
                 With Forms.crear_parte_trabajo
                     .Show()
                     ' The report is stored under the worker id typed here, and the listing later
                     ' finds it through that user.
                     .id_traba.Text = CStr(id)
                     .n_a_traba.Text = "Partes Prueba"
                     .tema_p.Text = "Retraso reiterado"
                     ' Index 1 of gravedad is the one listed as Grave.
                     .gravedad.SelectedIndex = 1
                     .Button1.PerformClick()
                     .Close()
                 End With
                 F1.ListadoDePartesDeTrabajoToolStripMenuItem.PerformClick()
                 ' Choosing the user fills the grid with that user's reports, and exactly one must
                 ' be there.
                 Elegir(Forms.list_partes.usuarios, id)
                 Dim v As DataView = CType(Forms.list_partes.DataGrid1.DataSource, DataView)
                 Assert.Equal(1, v.Count)
                 Assert.Equal("Retraso reiterado", v(0)("tema"))
                 Assert.Equal("Grave", v(0)("gravedad"))
             End Sub)
    End Sub

End Class
