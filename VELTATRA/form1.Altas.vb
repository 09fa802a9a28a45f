Imports System

Imports PrKBIOMAXnet.KBIOMAXdll
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports System.Management
Imports System.Drawing
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The last clock-in's user id and time; CodeSearch compares them with the current user and the
    ''' current time to refuse a repeated clock-in.
    ''' </summary>
    Dim ult_id1 As String
    Dim ult_hora1 As Date
    ''' <summary>
    ''' Schedule number of the user CodeSearch last read.
    ''' </summary>
    Dim horario_usuario As Int32
    ''' <summary>
    ''' Menu state of terminal 1: fich_man sets it to "0" or "0,0,2" before a manual clock-in, and
    ''' CodeSearch resets it to "0" when it refuses one.
    ''' </summary>
    Public num_menu_term_1 As String
    ''' <summary>
    ''' The id of the department at each position of the department lists; position 0 is
    ''' "Escoja Departamento".
    ''' </summary>
    Public ids_departamentos As New List(Of Integer)

    ''' <summary>
    ''' The id of the department chosen at position posicion of a department list; 0 when none is.
    ''' </summary>
    Public Function IdDepartamento(ByVal posicion As Integer) As Integer
        ' Position 0 is the placeholder and any position outside the list is unknown, so both give
        ' 0. With ids_departamentos holding 0, 4 and 7, position 2 gives 7 while positions 0, 3
        ' and -1 give 0.
        If posicion < 1 Or posicion >= ids_departamentos.Count Then Return 0
        Return ids_departamentos(posicion)
    End Function

    Private Function TablaTerminal(ByVal baseName As String) As String
        ' Each terminal has its own set of tables, named by the base name followed by server.Text
        ' and quoted as one identifier with any backquote doubled: usuarios with server.Text "2"
        ' gives `usuarios2`.
        Return "`" & (baseName & server.Text).Replace("`", "``") & "`"
    End Function

    ''' <summary>
    ''' Looks up the identified user in dbCon3 and decides the clock-in. Inactive users and, when
    ''' controlar_seguidos is "1", a repeat by the previous user are refused with a message on the
    ''' terminal display; otherwise "Comprobacion" mode shows the user in GroupBox1 and any other
    ''' mode records the clock-in and shows the welcome. Returns True for an accepted user.
    ''' </summary>
    Private Function CodeSearch(ByVal id_usuario As String, ByVal nombre As String) As Boolean
        Dim com As MySqlCommand
        Dim reader3 As IDataReader
        Dim uActivo As Integer
        Dim uDiffMin As String
        Dim fichaseg As Boolean
        Dim res3 As Byte
        Dim strpresent As String
        Dim strmsg As String

        Dim res4 As Byte
        Dim strpresent2 As String
        Dim strmsg2 As String

        ' "----" in textcompro means no user was identified, so nothing is looked up.
        If textcompro.Text = "----" Then
            textcompro2.Text = "Usuario No Identificado"
            GroupBox1.Visible = True
            Return False
        End If
        ' dbCon3 is closed first so Open never meets a connection still open from an earlier
        ' search.
        If Not dbCon3 Is Nothing Then
            dbCon3.Close()
        End If
        dbCon3.Open()

        com = New MySqlCommand()
        com.Connection = dbCon3
        com.CommandText = "SELECT * FROM " & TablaTerminal("usuarios") & " where id = @id"
        com.Parameters.AddWithValue("@id", id_usuario)
        com.CommandType = CommandType.Text

        Try

            reader3 = com.ExecuteReader()         ' after ExecuteReader(), it con will be busy until clossing

        Catch ex As Exception
            MsgBox("Error")
            ' A failed query skips to the end with the result still at its default, False.
            GoTo pe
        End Try
        While reader3.Read()
            Try
                textcompro2.Text = reader3("nombre") & " " & reader3("apellidos")
                nom_usu_term1 = reader3("nombre") & " " & reader3("apellidos")

                id_usu_term1 = id_usuario
            Catch
                CodeSearch = False
            End Try

            ' horario_usuario and the name shown in textcompro2 come from the same row;
            ' textcompro2 ends up with the first name only.
            horario_usuario = reader3("HORARIO")
            textcompro2.Text = reader3("nombre")
            uActivo = reader3("activo")

            ' "0,0" stays when dif_minutos throws, which keeps fichaseg True.
            uDiffMin = "0,0"
            Try
                uDiffMin = dif_minutos(ult_hora1, Now)
            Catch
            End Try

            ' fichaseg is True only for these four exact strings from dif_minutos; any other
            ' result counts as a separate clock-in.
            If uDiffMin = "0,0" Or uDiffMin = " 0,00" Or uDiffMin = " 0,01" Or uDiffMin = " 0,02" Then
                fichaseg = True
            Else
                fichaseg = False
            End If
            If uActivo = 0 Then

                ' Each display line is padded to 20 characters and the two are sent together as
                ' 40; "     USUARIO     " has 17 characters, so three spaces are added.
                strpresent = Kimlib0.StringLen20("     USUARIO     ")
                strmsg = Kimlib0.StringLen20("     INACTIVO    ")
                res3 = KBIOMAXctl1.ActivateDigitalOutput(&H3, &H5) ' Set Relay Time up to 5 seconds 
                res3 = KBIOMAXctl1.WriteDisplay(strpresent + strmsg)

                ' A refusal logs the attempt, closes dbCon3, resets the menu state and starts
                ' Timer2 before leaving.
                ToolStripStatusLabel1.Text = "Usuario inactivo intentando fichar: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString
                CodeSearch = False
                dbCon3.Close()
                num_menu_term_1 = "0"
                Timer2.Enabled = True
                Exit Function

            End If
            ' A repeat needs all three: the setting at "1", the same id as ult_id1 and fichaseg.
            If My.Settings.controlar_seguidos = "1" And id_usuario = ult_id1 And fichaseg = True Then

                strpresent2 = Kimlib0.StringLen20("  El Fichaje ya fue ")
                strmsg2 = Kimlib0.StringLen20(" Registrado, Gracias")
                res4 = KBIOMAXctl1.ActivateDigitalOutput(&H3, &H5) ' Set Relay Time up to 5 seconds 
                res4 = KBIOMAXctl1.WriteDisplay(strpresent2 + strmsg2)

                ToolStripStatusLabel1.Text = "Usuario intentando fichar SEGUIDO: " & nom_usu_term1 & " a las " & Now.TimeOfDay.ToString
                CodeSearch = False
                dbCon3.Close()
                num_menu_term_1 = "0"
                Timer2.Enabled = True
                Exit Function

            End If
            CodeSearch = True
            ' "Comprobacion" only shows the user and carries on reading; any other value of tipo
            ' becomes "Fichaje", and the clock-in is stored through anotar_fichaje before the
            ' welcome.
            Select Case tipo
                Case "Comprobacion"
                    GroupBox1.Visible = True
                Case Else
                    tipo = "Fichaje"
                    anotar_fichaje(id_usuario)
                    ShowWelcome(nom_usu_term1)
                    Exit Function
            End Select

        End While
        reader3.Close()
        reader3 = Nothing
        dbCon3.Close()

pe:
    End Function

    ''' <summary>
    ''' Both menu items prepare the new-user dialog: today's date in yyyy-MM-dd, the department,
    ''' section and schedule lists, and the next code, then show it modally.
    ''' </summary>
    Private Sub AltaDeUsuarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AltaDeUsuarioToolStripMenuItem.Click, AltaUsuariosToolStripMenuItem.Click
        altausuario.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        llenardepartamentos()
        ' Setting departamentoALTA to index 0 inside llenardepartamentos raises its
        ' SelectedIndexChanged, which loads sections; this call then puts the prompt back in their
        ' place.
        llenarseccionesalta()
        llenarnumhorariosalta()



        ultid()
        altausuario.ShowDialog()
    End Sub
    ''' <summary>
    ''' Fills the four department lists of altausuario, secciones and listusu in step with
    ''' ids_departamentos, so one index means the same department everywhere; index 0 is the "Escoja
    ''' Departamento" placeholder with id 0.
    ''' </summary>
    Private Sub llenardepartamentos()
        altausuario.departamentoALTA.Items.Clear()
        secciones.depsec.Items.Clear()
        secciones.depsecn.Items.Clear()
        listusu.departamento.Items.Clear()

        altausuario.departamentoALTA.Items.Add("Escoja Departamento")
        secciones.depsec.Items.Add("Escoja Departamento")
        secciones.depsecn.Items.Add("Escoja Departamento")
        listusu.departamento.Items.Add("Escoja Departamento")

        altausuario.departamentoALTA.SelectedIndex = 0
        secciones.depsec.SelectedIndex = 0
        secciones.depsecn.SelectedIndex = 0
        listusu.departamento.SelectedIndex = 0
        ' The list is rebuilt from scratch on each call so it keeps no departments from an earlier
        ' load.
        ids_departamentos.Clear()
        ids_departamentos.Add(0)

        ' dbCon is shared by every method here; each closes it before opening so Open is not
        ' called on an open connection.
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim com As MySqlCommand
        com = New MySqlCommand()
        com.Connection = dbCon
        com.CommandText = "SELECT * FROM " & TablaTerminal("DEPARTAMENTOS")
        com.CommandType = CommandType.Text

        Dim reader3 As IDataReader
        Try

            reader3 = com.ExecuteReader()         ' after ExecuteReader(), it con will be busy until clossing

        Catch ex As Exception
            MsgBox("Error")
            Exit Sub
        End Try
        While reader3.Read()
            altausuario.departamentoALTA.Items.Add(reader3("descripcion"))
            secciones.depsec.Items.Add(reader3("descripcion"))
            secciones.depsecn.Items.Add(reader3("descripcion"))
            listusu.departamento.Items.Add(reader3("descripcion"))
            ids_departamentos.Add(reader3("id"))
        End While
        reader3 = Nothing
        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Inserts the user from altausuario's fields. The id is left to AUTO_INCREMENT, so the code
    ''' shown by ultid is only a forecast.
    ''' </summary>
    Sub Guardaralta()
        Dim val_activo As String
        Dim longitud As Integer
        Dim addseccion As String
        Dim caracter As String
        ' val_activo is stored as "1" or "0" and sent as text to the int ACTIVO column.
        If altausuario.CheckBox1.Checked = True Then
            val_activo = 1
        Else
            val_activo = 0
        End If

        ' The section code is the text before the first space: "12 - Caja" gives "12". Without a
        ' space addseccion stays Nothing and "" is stored.
        longitud = Len(altausuario.seccionalta.SelectedItem.ToString)

        For count = 1 To longitud
            caracter = Mid(altausuario.seccionalta.SelectedItem.ToString, count, 1)
            If caracter = " " Then
                addseccion = Mid(altausuario.seccionalta.SelectedItem.ToString, 1, count - 1)
                Exit For
            End If
        Next


        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim com As MySqlCommand
        com = New MySqlCommand()
        com.Connection = dbCon
        com.CommandText = "INSERT INTO " & TablaTerminal("usuarios") & "(tarjeta,nombre,apellidos,telefono,fechaalta,EMAIL,ANACIMIENTO, CARGO, INFOEXTRA, DEPARTAMENTO, seccion,HORARIO,DF,ACTIVO,password) values(@tarjeta,@nombre,@apellidos,@telefono,@fechaalta,@email,@anacimiento,@cargo,@infoextra,@departamento,@seccion,@horario,'f',@activo,@password)"
        com.Parameters.AddWithValue("@tarjeta", altausuario.Ntarjeta.Text)
        com.Parameters.AddWithValue("@nombre", altausuario.nombrealta.Text)
        com.Parameters.AddWithValue("@apellidos", altausuario.apellidosalta.Text)
        com.Parameters.AddWithValue("@telefono", altausuario.telefonoalta.Text)
        com.Parameters.AddWithValue("@fechaalta", altausuario.faltaalta.Text)
        com.Parameters.AddWithValue("@email", altausuario.emailalta.Text)
        com.Parameters.AddWithValue("@anacimiento", altausuario.ANACIMIENTOALTA.Text)
        com.Parameters.AddWithValue("@cargo", altausuario.CARGOALTA.Text)
        com.Parameters.AddWithValue("@infoextra", altausuario.INFOEXTRAALTA.Text)
        ' The department is stored by its id through IdDepartamento, so the placeholder gives "0".
        com.Parameters.AddWithValue("@departamento", CStr(IdDepartamento(altausuario.departamentoALTA.SelectedIndex)))
        com.Parameters.AddWithValue("@seccion", If(addseccion, ""))
        ' Index 0 is the "Escoja Horario" placeholder, stored as schedule "0"; any other choice
        ' stores its schedule id.
        com.Parameters.AddWithValue("@horario", If(altausuario.horarioALTA.SelectedIndex > 0, CStr(altausuario.horarioALTA.SelectedItem), "0"))
        com.Parameters.AddWithValue("@activo", val_activo)
        com.Parameters.AddWithValue("@password", altausuario.TextBox1.Text)
        com.CommandType = CommandType.Text

        ' The connection is closed even when the insert throws; the exception still reaches
        ' altausuario's button handler.
        Try
            com.ExecuteNonQuery()
        Finally
            dbCon.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Saves the work report from crear_parte_trabajo. On success the form is reset with "-" in the
    ''' code and name fields, a green notice, the next report number and the current date and time;
    ''' on failure the exception is shown and the notice turns red.
    ''' </summary>
    Sub Guardar_parte()
        Dim com As MySqlCommand

        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        com = New MySqlCommand()
        com.Connection = dbCon
        com.CommandText = "INSERT INTO " & TablaTerminal("partes") & "(cod_encargado,encargado,cod_empleado,empleado,empleado_no_identificado,cod_testigo,testigo, tema, descripcion, fecha,hora,gravedad) values(@cod_encargado,@encargado,@cod_empleado,@empleado,@empleado_no_identificado,@cod_testigo,@testigo,@tema,@descripcion,@fecha,@hora,@gravedad)"
        com.Parameters.AddWithValue("@cod_encargado", crear_parte_trabajo.id_encar.Text)
        com.Parameters.AddWithValue("@encargado", crear_parte_trabajo.n_a_encar.Text)
        com.Parameters.AddWithValue("@cod_empleado", crear_parte_trabajo.id_traba.Text)
        com.Parameters.AddWithValue("@empleado", crear_parte_trabajo.n_a_traba.Text)
        com.Parameters.AddWithValue("@empleado_no_identificado", crear_parte_trabajo.trabajador_no_identificado.Text)
        com.Parameters.AddWithValue("@cod_testigo", crear_parte_trabajo.id_testi.Text)
        com.Parameters.AddWithValue("@testigo", crear_parte_trabajo.n_a_testi.Text)
        com.Parameters.AddWithValue("@tema", crear_parte_trabajo.tema_p.Text)
        com.Parameters.AddWithValue("@descripcion", crear_parte_trabajo.desc_p.Text)
        com.Parameters.AddWithValue("@fecha", crear_parte_trabajo.fecha_p.Text)
        com.Parameters.AddWithValue("@hora", crear_parte_trabajo.hora_p.Text)
        ' Concatenating "" turns a missing gravity choice (Nothing) into an empty string.
        com.Parameters.AddWithValue("@gravedad", crear_parte_trabajo.gravedad.SelectedItem & "")
        com.CommandType = CommandType.Text
        Try
            com.ExecuteNonQuery()
            crear_parte_trabajo.aviso.Visible = True
            crear_parte_trabajo.aviso.Text = "Parte Guardado Correctamente."
            crear_parte_trabajo.aviso.ForeColor = Color.DarkGreen
            crear_parte_trabajo.id_encar.Text = "-"
            crear_parte_trabajo.id_testi.Text = "-"
            crear_parte_trabajo.id_traba.Text = "-"
            crear_parte_trabajo.n_a_encar.Text = "-"
            crear_parte_trabajo.n_a_testi.Text = "-"
            crear_parte_trabajo.n_a_traba.Text = "-"
            crear_parte_trabajo.CheckBox1.Checked = False
            crear_parte_trabajo.CheckBox2.Checked = False
            crear_parte_trabajo.tema_p.Text = ""
            crear_parte_trabajo.desc_p.Text = ""
            crear_parte_trabajo.trabajador_no_identificado.Text = ""
            ' ultpart uses dbCon too, closing and reopening it itself, before the final Close
            ' below.
            ultpart()
            crear_parte_trabajo.fecha_p.Text = Format(Now.Date, "yyyy/MM/dd")

            ' Parts are not zero-padded: 09:05:03 gives "9:5:3".
            crear_parte_trabajo.hora_p.Text = CStr(Now.TimeOfDay.Hours) + ":" + CStr(Now.TimeOfDay.Minutes) + ":" + CStr(Now.TimeOfDay.Seconds)

        Catch ex As Exception
            MsgBox(ex.ToString)
            crear_parte_trabajo.aviso.Visible = True
            crear_parte_trabajo.aviso.Text = "Ocurrio un error Guardando el Parte."
            crear_parte_trabajo.aviso.ForeColor = Color.DarkRed
        End Try


        dbCon.Close()


    End Sub

    ''' <summary>
    ''' Loads the sections of the department chosen in altausuario as "id - seccion" items after an
    ''' "Escoja Seccion" prompt; the placeholder department gives ndepartamento = 0.
    ''' </summary>
    Public Sub llenarseccionesalta2()
        altausuario.seccionalta.Items.Clear()
        altausuario.seccionalta.Items.Add("Escoja Seccion")
        altausuario.seccionalta.SelectedIndex = 0
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim com As MySqlCommand
        com = New MySqlCommand()
        com.Connection = dbCon
        ' IdDepartamento returns an Integer, so only a number is added to the query text.
        com.CommandText = "SELECT * FROM " & TablaTerminal("secciones") & " where ndepartamento = " & IdDepartamento(altausuario.departamentoALTA.SelectedIndex)
        com.CommandType = CommandType.Text

        Dim reader3 As IDataReader
        Try

            reader3 = com.ExecuteReader()         ' after ExecuteReader(), it con will be busy until clossing

        Catch ex As Exception
            MsgBox("Error")
            Exit Sub
        End Try
        While reader3.Read()
            ' The id comes first so Guardaralta can cut the code at the first space: id 3, section
            ' Caja gives "3 - Caja".
            altausuario.seccionalta.Items.Add(reader3("id") & " - " & reader3("seccion"))
        End While
        reader3 = Nothing
        dbCon.Close()

    End Sub

    Private Sub llenarseccionesalta()
        altausuario.seccionalta.Items.Clear()
        altausuario.seccionalta.Items.Add("Escoja Departamento Primero")
        altausuario.seccionalta.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Fills the schedule lists of altausuario and listusu with the ids from horarios, after an
    ''' "Escoja Horario" prompt at index 0.
    ''' </summary>
    Private Sub llenarnumhorariosalta()
        altausuario.horarioALTA.Items.Clear()
        listusu.horario.Items.Clear()
        altausuario.horarioALTA.Items.Add("Escoja Horario")
        listusu.horario.Items.Add("Escoja Horario")
        altausuario.horarioALTA.SelectedIndex = 0
        listusu.horario.SelectedIndex = 0


        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim com As MySqlCommand
        com = New MySqlCommand()
        com.Connection = dbCon
        com.CommandText = "SELECT * FROM " & TablaTerminal("horarios")
        com.CommandType = CommandType.Text

        Dim reader3 As IDataReader
        Try

            reader3 = com.ExecuteReader()         ' after ExecuteReader(), it con will be busy until clossing

        Catch ex As Exception
            MsgBox("Error")
            Exit Sub
        End Try
        While reader3.Read()
            altausuario.horarioALTA.Items.Add(reader3("id"))
            listusu.horario.Items.Add(reader3("id"))
        End While
        reader3 = Nothing
        dbCon.Close()

    End Sub

    ''' <summary>
    ''' Shows in codalta one more than the highest user id; an empty table gives 1. Every row is
    ''' read and compared.
    ''' </summary>
    Public Sub ultid()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'From db1
        '
        'obtener ultimo id desde la db
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim com As MySqlCommand
        com = New MySqlCommand()
        com.Connection = dbCon
        com.CommandText = "SELECT * FROM " & TablaTerminal("usuarios")
        Dim reader3 As IDataReader
        Try

            reader3 = com.ExecuteReader()         ' after ExecuteReader(), it con will be busy until clossing

        Catch ex As Exception
            MsgBox("Error")
            Exit Sub
        End Try
        Dim ultimoid As Integer

        While reader3.Read()
            ' Val turns the id into a number; ids 1, 4 and 2 leave 4, so codalta shows 5.
            ultimoid = Math.Max(ultimoid, Val(reader3("id")))
        End While
        reader3.Close()
        reader3 = Nothing
        altausuario.codalta.Text = ultimoid + 1
        dbCon.Close()

    End Sub
    ''' <summary>
    ''' Same scan over partes, written to id_part; a failed query leaves id_part as it was, with no
    ''' message.
    ''' </summary>
    Public Sub ultpart()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'From db1
        '
        'obtener ultimo id desde la db
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim com As MySqlCommand
        com = New MySqlCommand()
        com.Connection = dbCon
        com.CommandText = "SELECT * FROM " & TablaTerminal("partes")
        Dim reader3 As IDataReader
        Try

            reader3 = com.ExecuteReader()         ' after ExecuteReader(), it con will be busy until clossing

        Catch
            Exit Sub
        End Try
        Dim ultimoid As Integer

        While reader3.Read()
            ultimoid = Math.Max(ultimoid, Val(reader3("id")))
        End While
        reader3.Close()
        reader3 = Nothing
        crear_parte_trabajo.id_part.Text = ultimoid + 1
        dbCon.Close()

    End Sub
    ''' <summary>
    ''' Same scan over horarios into Numnhorario. Nhorario inserts that number as the id itself, so
    ''' here it is the id the new schedule gets unless edited. A failing query throws to the caller.
    ''' </summary>
    Sub ulthorario()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'From db1
        '
        'obtener ultimo id desde la db
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim reader As IDataReader
        Dim ultimoid As Integer
        Dim com As MySqlCommand
        com = New MySqlCommand()
        com.Connection = dbCon
        com.CommandText = "select * from " & TablaTerminal("horarios")
        com.CommandType = CommandType.Text

        reader = com.ExecuteReader()

        While reader.Read()
            ultimoid = Math.Max(ultimoid, Val(reader("id")))
        End While
        reader.Close()
        reader = Nothing

        dbCon.Close()

        Nhorario.Numnhorario.Text = ultimoid + 1
    End Sub


    Private Sub UsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsuariosToolStripMenuItem.Click
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Both menu items refresh the department grid and next code before showing departamentos
    ''' modally.
    ''' </summary>
    Private Sub DepartametosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartametosToolStripMenuItem.Click, DepartamentoToolStripMenuItem.Click
        SHOWDATA2()
        showgrid2()
        ultid2()
        departamentos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Binds DataGrid2 to all departments; departamentos.DataGrid2_CellClick reads the ID from the
    ''' first column of this view.
    ''' </summary>
    Private Sub showgrid2()
        Dim dbDataAdapter As MySqlDataAdapter
        Dim dbDataSet As DataSet
        Dim com As MySqlCommand

        com = New MySqlCommand()
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        com.Connection = dbCon

        com.CommandText = "SELECT * FROM " & TablaTerminal("Departamentos")
        com.CommandType = CommandType.Text

        dbDataAdapter = New MySqlDataAdapter(com)
        dbDataSet = New DataSet
        dbDataAdapter.Fill(dbDataSet)
        departamentos.DataGrid2.DataSource = dbDataSet.Tables(0).DefaultView
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Binds DataGrid3 to the sections of the department chosen in secciones.depsec; the
    ''' placeholder gives ndepartamento = 0, and a failed fill shows a prompt to add departments and
    ''' sections first.
    ''' </summary>
    Public Sub showgrid3()
        Dim dbDataAdapter As MySqlDataAdapter
        Dim dbDataSet As DataSet
        Dim com As MySqlCommand

        com = New MySqlCommand()
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        com.Connection = dbCon
        com.CommandText = "SELECT * FROM " & TablaTerminal("secciones") & " where ndepartamento = " & IdDepartamento(secciones.depsec.SelectedIndex)
        com.CommandType = CommandType.Text

        dbDataAdapter = New MySqlDataAdapter(com)
        dbDataSet = New DataSet
        Try
            dbDataAdapter.Fill(dbDataSet)
            secciones.DataGrid3.DataSource = dbDataSet.Tables(0).DefaultView
        Catch
            MsgBox("Por favor primero inserte Departamentos y Secciones")

        End Try
        dbCon.Close()
    End Sub


    ''' <summary>
    ''' Same scan as ultid over departamentos, written to coddepartamento; here the id is compared
    ''' without Val.
    ''' </summary>
    Public Sub ultid2()
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'From db1
        '
        'obtener ultimo id desde la db
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim tabel As String
        tabel = TablaTerminal("departamentos")
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim com3 As MySqlCommand
        com3 = New MySqlCommand()
        com3.Connection = dbCon
        com3.CommandText = "select * from " & tabel & ";"

        Dim reader3 As IDataReader
        Try

            reader3 = com3.ExecuteReader()         ' after ExecuteReader(), it con will be busy until clossing

        Catch ex As Exception
            MsgBox("Error" & ex.ToString)
            Exit Sub
        End Try
        Dim ultimoid As Integer

        While reader3.Read()
            ultimoid = Math.Max(ultimoid, reader3("id"))
        End While
        reader3.Close()
        reader3 = Nothing
        departamentos.coddepartamento.Text = ultimoid + 1
        dbCon.Close()

    End Sub

    ''' <summary>
    ''' Inserts a department from descdepartamento, then refreshes the grid, every department list
    ''' with ids_departamentos, and the next code; each of those reopens dbCon itself, so it is
    ''' closed first.
    ''' </summary>
    Public Sub nuevodepartamento()
        'INSERTAR NUEVO DPTO
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim com As MySqlCommand
        com = New MySqlCommand()

        com.CommandText = "INSERT INTO " & TablaTerminal("departamentos") & " (descripcion) values(@descripcion)"
        com.Parameters.AddWithValue("@descripcion", departamentos.descdepartamento.Text)

        com.CommandType = CommandType.Text
        com.Connection = dbCon

        ' A failing insert throws to departamentos.Button1_Click, so neither the refresh nor the
        ' clearing of descdepartamento happens.
        com.ExecuteNonQuery()


        dbCon.Close()
        showgrid2()
        llenardepartamentos()
        ultid2()

    End Sub

End Class
