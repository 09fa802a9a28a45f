Imports System.Reflection
Imports VELTATRA.My.MyProject

''' <summary>
''' Users (Alta, Listado), departments and sections, schedules: each window opened from its menu,
''' filled and saved with its own buttons.
''' </summary>
Public Class UsuariosHorariosTests

    ''' <summary>
    ''' Opens the window from its menu and, while it is shown as the dialog, runs accion (the
    ''' user's clicks) and closes it.
    ''' </summary>
    Friend Shared Sub Abrir(Of T As Form)(ByVal menu As ToolStripMenuItem, ByVal f As T, ByVal accion As Action(Of T))
        ' An exception thrown inside the queued delegate would surface in the message loop rather
        ' than here, so it is caught and kept.
        Dim fallo As Exception = Nothing
        ' Queued before the menu click; the menu opens the window as a dialog, and the delegate
        ' runs in that dialog's message loop once it is shown.
        F1.BeginInvoke(New MethodInvoker(Sub()
                                             Try
                                                 accion(f)
                                             Catch ex As Exception
                                                 fallo = ex
                                             End Try
                                             ' Always closed, even after a failure, so that
                                             ' PerformClick returns and the test does not hang.
                                             f.Close()
                                         End Sub))
        menu.PerformClick()
        ' Rethrown with the full original text, including its stack trace, so the failing line
        ' inside accion is still visible.
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString(), fallo)
    End Sub

    ''' <summary>
    ''' A click on the row whose column col holds valor, raised as the grid raises it.
    ''' </summary>
    Private Shared Sub ClicFila(ByVal g As DataGridView, ByVal col As String, ByVal valor As Object)
        For Each r As DataGridViewRow In g.Rows
            ' Both sides are compared as text, so an Integer id matches its cell whatever type the
            ' cell holds.
            If CStr(r.Cells(col).Value & "") = CStr(valor) Then
                ' Calls the grid's protected OnCellClick, so the form's CellClick handler runs as
                ' for a real click on column 0 of that row.
                GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellEventArgs(0, r.Index)})
                Return
            End If
        Next
        ' Fails loudly when no row matches, instead of going on to test the wrong record.
        Throw New Exception("No row with " & col & " = " & CStr(valor))
    End Sub

    Private Shared Function Columna(ByVal g As DataGridView, ByVal col As String) As List(Of String)
        ' The new-row placeholder at the end of an editable grid is skipped so it does not add a
        ' blank value.
        Return g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(col).Value & "")).ToList()
    End Function

    Private Shared Function Textos(ByVal c As ComboBox) As List(Of String)
        Return c.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToList()
    End Function

    Private Shared Function NuevoDepartamento(ByVal nombre As String) As Integer
        Abrir(F1.DepartamentoToolStripMenuItem, Forms.departamentos,
              Sub(f)
                  f.descdepartamento.Text = nombre
                  f.Button1.PerformClick()
              End Sub)
        ' The id is looked up by the name just typed, so every test uses a distinct department
        ' name.
        Return Filas("select id from departamentos where descripcion = @p0", nombre).Rows(0)(0)
    End Function

    Private Shared Function NuevaSeccion(ByVal dep As Integer, ByVal nombre As String) As Integer
        Abrir(F1.SeccionesToolStripMenuItem1, Forms.secciones,
              Sub(f)
                  ' The combo lists departments in the order of ids_departamentos, so the id is
                  ' turned into its position there.
                  f.depsec.SelectedIndex = F1.ids_departamentos.IndexOf(dep)
                  f.descseccion.Text = nombre
                  f.Button1.PerformClick()
              End Sub)
        Return Filas("select id from secciones where seccion = @p0", nombre).Rows(0)(0)
    End Function

    ''' <summary>
    ''' Creates a schedule in Nuevo horario with the days marked in dias (Monday first).
    ''' </summary>
    Private Shared Function NuevoHorario(ByVal ParamArray dias() As Boolean) As Integer
        Dim id As Integer
        Abrir(F1.NuevoHorarioToolStripMenuItem1, Forms.Nhorario,
              Sub(f)
                  ' The proposed schedule number is read before saving; it is the id the row gets.
                  id = CInt(f.Numnhorario.Text)
                  For i As Integer = 0 To 6
                      ' The checkboxes labo_0 to labo_6 follow dias one by one, Monday first.
                      CType(f.Controls("labo_" & i), CheckBox).Checked = dias(i)
                  Next
                  f.Button1.PerformClick()
                  ' After saving, the window proposes the next number, which proves the save went
                  ' through.
                  Assert.Equal(CStr(id + 1), f.Numnhorario.Text)
              End Sub)
        Return id
    End Function

    ''' <summary>
    ''' Adds a user in Alta de usuario with the department, section item and schedule given; returns its code.
    ''' </summary>
    Private Shared Function NuevoUsuario(ByVal apellidos As String, ByVal dep As Integer, ByVal seccion As String, ByVal horario As Integer) As Integer
        Dim codigo As Integer
        Abrir(F1.AltaUsuariosToolStripMenuItem, Forms.altausuario,
              Sub(f)
                  ' The code shown before saving is the user id the database receives.
                  codigo = CInt(f.codalta.Text)
                  f.nombrealta.Text = "Ana"
                  f.apellidosalta.Text = apellidos
                  f.departamentoALTA.SelectedIndex = F1.ids_departamentos.IndexOf(dep)
                  ' Section items are texts like "12 - SecAlta", so the caller passes the full
                  ' item text.
                  f.seccionalta.SelectedIndex = f.seccionalta.Items.IndexOf(seccion)
                  f.horarioALTA.SelectedIndex = f.horarioALTA.Items.IndexOf(horario)
                  f.Button1.PerformClick()
                  ' The code advances by one after a successful save.
                  Assert.Equal(CStr(codigo + 1), f.codalta.Text)
              End Sub)
        Return codigo
    End Function

    <Fact>
    Public Sub Alta_GuardaDepartamentoSeccionYHorarioYAvanzaElCodigo()
        EnUI(Sub()
                 ' Ids with gaps, as left by rows deleted on the server: the ids chosen are stored, not list positions.
                 Filas("ALTER TABLE departamentos AUTO_INCREMENT = " & (Filas("SELECT MAX(id) FROM departamentos").Rows(0)(0) + 5))
                 ' Leaves the same kind of gap in the schedule ids.
                 Filas("INSERT INTO horarios (id) SELECT MAX(id) + 5 FROM horarios")
                 Dim dep As Integer = NuevoDepartamento("DepAlta")
                 Dim sec As Integer = NuevaSeccion(dep, "SecAlta")
                 Dim hor As Integer = NuevoHorario(True, True, True, True, True, False, False)
                 Dim id As Integer = NuevoUsuario("Alta", dep, sec & " - SecAlta", hor)
                 Dim u As DataRow = Filas("select * from usuarios where id = @p0", id).Rows(0)
                 ' The stored department, section and schedule must be the ids chosen, compared as
                 ' text.
                 Assert.Equal({"Alta", CStr(dep), CStr(sec), CStr(hor)}, {u("apellidos"), CStr(u("departamento")), u("seccion"), CStr(u("horario"))})
             End Sub)
    End Sub

    <Fact>
    Public Sub ListadoDeUsuarios_EditarUnUsuarioCambiaSuFila()
        EnUI(Sub()
                 Dim dep As Integer = NuevoDepartamento("DepListado")
                 Dim sec As Integer = NuevaSeccion(dep, "SecListado")
                 ' Schedule 0 is picked, since this test only edits surnames and sections.
                 Dim id As Integer = NuevoUsuario("Listado", dep, sec & " - SecListado", 0)
                 Abrir(F1.ListadoDeUsuariosToolStripMenuItem1, Forms.listusu,
                       Sub(f)
                           ' The click loads the user's surname and section into the edit boxes.
                           ClicFila(f.DataGrid1, "id", id)
                           Assert.Equal({"Listado", sec & " - SecListado"}, {f.apellidos.Text, f.seccion.Text})
                           f.apellidos.Text = "Editado"
                           ' "Ninguna" removes the section; the check below expects it stored as
                           ' an empty value.
                           f.seccion.SelectedItem = "Ninguna"
                           f.Button1.PerformClick()
                           ' The grid is refreshed with the edited surname before the window
                           ' closes.
                           Assert.Contains("Editado", Columna(f.DataGrid1, "apellidos"))
                       End Sub)
                 Dim u As DataRow = Filas("select * from usuarios where id = @p0", id).Rows(0)
                 Assert.Equal({"Editado", CStr(dep), ""}, {u("apellidos"), CStr(u("departamento")), u("seccion")})
             End Sub)
    End Sub

    <Fact>
    Public Sub Departamento_NuevoSeVeEnLaRejillaYEnLasListasDeUsuarios()
        EnUI(Sub()
                 NuevoDepartamento("DepNuevo")
                 ' One new department shows in its own grid and in the department lists of both
                 ' user windows.
                 Assert.Contains("DepNuevo", Columna(Forms.departamentos.DataGrid2, "descripcion"))
                 Assert.Contains("DepNuevo", Textos(Forms.altausuario.departamentoALTA))
                 Assert.Contains("DepNuevo", Textos(Forms.listusu.departamento))
             End Sub)
    End Sub

    <Fact>
    Public Sub Departamento_EditadoConservaSuId()
        EnUI(Sub()
                 Dim dep As Integer = NuevoDepartamento("DepAntes")
                 Abrir(F1.DepartamentoToolStripMenuItem, Forms.departamentos,
                       Sub(f)
                           ClicFila(f.DataGrid2, "id", dep)
                           ' The save-edit button is enabled by the row click.
                           Assert.True(f.guardep.Enabled)
                           f.descdepartamenton.Text = "DepDespues"
                           f.guardep.PerformClick()
                           Assert.Contains("DepDespues", Columna(f.DataGrid2, "descripcion"))
                       End Sub)
                 Assert.Equal("DepDespues", Filas("select descripcion from departamentos where id = @p0", dep).Rows(0)(0))
                 ' The edit renamed the row in place rather than adding a new one.
                 Assert.Equal(0, Filas("select id from departamentos where descripcion = 'DepAntes'").Rows.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub Seccion_NuevaSoloSeVeBajoSuDepartamento()
        EnUI(Sub()
                 Dim depA As Integer = NuevoDepartamento("DepSecA")
                 Dim depB As Integer = NuevoDepartamento("DepSecB")
                 NuevaSeccion(depA, "SecDeA")
                 Abrir(F1.SeccionesToolStripMenuItem, Forms.secciones,
                       Sub(f)
                           f.depsec.SelectedIndex = F1.ids_departamentos.IndexOf(depA)
                           ' Picking a department filters the section grid to that department's
                           ' sections.
                           Assert.Contains("SecDeA", Columna(f.DataGrid3, "seccion"))
                           f.depsec.SelectedIndex = F1.ids_departamentos.IndexOf(depB)
                           Assert.DoesNotContain("SecDeA", Columna(f.DataGrid3, "seccion"))
                       End Sub)
             End Sub)
    End Sub

    <Fact>
    Public Sub Horario_AnotarFichajeMideElRetrasoContraSuHoraDeEntrada()
        EnUI(Sub()
                 Dim hor As Integer = NuevoHorario(True, True, True, True, True, True, True)
                 ' Ten minutes ago, but never earlier than midnight, so the entry time always
                 ' falls on today; just after midnight it stays 00:00.
                 Dim entrada As Date = If(Now.AddMinutes(-10) > Today, Now.AddMinutes(-10), Today)
                 Abrir(F1.ListadoDeHorariosToolStripMenuItem1, Forms.listhorarios,
                       Sub(f)
                           f.horario.SelectedIndex = f.horario.Items.IndexOf(hor)
                           ' Only today's column (Monday is 0) holds entrada; the other days enter an hour earlier.
                           For i As Integer = 0 To 6
                               ' Weekday with Monday first runs 1 to 7, so subtracting 1 gives the
                               ' column: Wednesday is 3 - 1 = 2.
                               f.Controls("hentr1_" & i).Text = Format(If(i = Weekday(Today, FirstDayOfWeek.Monday) - 1, entrada, entrada.AddHours(-1)), "HH:mm")
                               ' Every day's first span ends at 23:59:59, so the clocking falls
                               ' inside it.
                               f.Controls("hsal1_" & i).Text = "23:59:59"
                           Next
                           f.Button1.PerformClick()
                       End Sub)
                 Dim id As Integer = NuevoUsuario("Tarde", 0, "Escoja Departamento Primero", hor)
                 ' Clocking is recorded with terminal 1 at its top menu.
                 F1.num_menu_term_1 = "0"
                 F1.anotar_fichaje(id)
                 ' The user arrived after entrada, so the message reports lateness.
                 Assert.StartsWith("Llega Tarde", F1.tiempo_fichaje_term1)
                 Dim fila As DataRow = Filas("select * from fichajes where codusuario = @p0", id).Rows(0)
                 Assert.Equal("Entrada", fila("ES"))
                 ' Clock time minus lateness gives back entrada to the second: clocking at
                 ' 10:00:05 with entrada 09:50 stores 00:10:05, and 10:00:05 - 00:10:05 =
                 ' 09:50:00.
                 Assert.Equal(Format(entrada, "HH:mm") & ":00", Format(CDate(fila("hora")).Subtract(CDate(fila("retraso")).TimeOfDay), "HH:mm:ss"))
                 ' An entry after both spans of the day stores no lateness nor earliness, on either terminal, not the previous clocking's.
                 Dim temprano As Integer = Filas("INSERT INTO horarios (lhe1,lhs1,lhe2,lhs2,mhe1,mhs1,mhe2,mhs2,xhe1,xhs1,xhe2,xhs2,jhe1,jhs1,jhe2,jhs2,vhe1,vhs1,vhe2,vhs2,she1,shs1,she2,shs2,dhe1,dhs1,dhe2,dhs2) " &
                                                 "VALUES ('00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00','00:00'); SELECT LAST_INSERT_ID()").Rows(0)(0)
                 ' The same case is checked once through anotar_fichaje and once through
                 ' anotar_fichaje2.
                 For Each terminal As Integer In {1, 2}
                     ' The first user clocks first, so a recent clocking with lateness exists
                     ' whose values must not be copied to the next row.
                     F1.anotar_fichaje(id)
                     ' A new user each pass, so the select below finds only this pass's row.
                     Dim otro As Integer = Filas("INSERT INTO usuarios (nombre, horario) VALUES ('Fuera', @p0); SELECT LAST_INSERT_ID()", temprano).Rows(0)(0)
                     F1.num_menu_term_2 = "0"
                     If terminal = 1 Then F1.anotar_fichaje(otro) Else F1.anotar_fichaje2(otro)
                     Dim r As DataRow = Filas("select retraso, anticipo from fichajes where codusuario = @p0", otro).Rows(0)
                     ' Every span of that schedule is 00:00, so any clock time is past both and
                     ' both stored values are zero.
                     Assert.Equal({TimeSpan.Zero, TimeSpan.Zero}, {CDate(r("retraso")).TimeOfDay, CDate(r("anticipo")).TimeOfDay})
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub Horario_UnDiaSinMarcarGuarda0()
        EnUI(Sub()
                 ' Thursday, the fourth flag, is left unmarked.
                 Dim hor As Integer = NuevoHorario(True, True, True, False, True, True, True)
                 Abrir(F1.ListadoDeHorariosToolStripMenuItem, Forms.listhorarios,
                       Sub(f)
                           f.horario.SelectedIndex = f.horario.Items.IndexOf(hor)
                           f.Button1.PerformClick()
                       End Sub)
                 Dim h As DataRow = Filas("select * from horarios where id = @p0", hor).Rows(0)
                 ' The seven day flags read Monday to Sunday, so the 0 in the fourth place is
                 ' Thursday.
                 Assert.Equal("1110111", String.Concat(h("ll"), h("ml"), h("xl"), h("jl"), h("vl"), h("sl"), h("dl")))
             End Sub)
    End Sub

End Class
