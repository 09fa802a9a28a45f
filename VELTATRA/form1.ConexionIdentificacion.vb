Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection string that Conexion builds for dbCon, dbCon2 and dbCon3; constr_local holds the
    ''' string for dbCon_local.
    ''' </summary>
    Dim constr As String
    Dim constr_local As String
    ''' <summary>
    ''' Inside UserIdentify and UserIdentify2 this field is hidden by their parameter of the same
    ''' name, so those functions never read or set it.
    ''' </summary>
    Public sUserFIR As String
    ''' <summary>
    ''' Last result for terminal 1, set by UserIdentify, UserIdentifytarjeta and UserIdentifymanual;
    ''' "----" and "Desconocido" mark a person who was not found, and the term2 pair below is filled
    ''' in the same way by the "2" variants.
    ''' </summary>
    Public nom_usu_term1 As String
    Public id_usu_term1 As String
    Public nom_usu_term2 As String
    Public id_usu_term2 As String

    ''' <summary>
    ''' Conexion shows this label only when the tp_p_si_o_no setting is True; inside updatehorario a
    ''' local Integer named ml hides it.
    ''' </summary>
    Friend WithEvents ml As System.Windows.Forms.Label
    Friend WithEvents pass_usu As System.Windows.Forms.TextBox
    Friend WithEvents ID_USU As System.Windows.Forms.TextBox
    Friend WithEvents pass_Ad As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Saves the weekly schedule of user id into the horarios table for the current server: seven
    ''' check boxes become 0/1 day flags, and four time texts per day (two entry/exit pairs) are
    ''' passed as parameters. For example, with only labo_2 checked the query writes xl = '1' and
    ''' every other flag as '0'.
    ''' </summary>
    Public Sub updatehorario(ByVal id As Integer)
        ' Nothing gives an Integer 0, so these start at 0 and are set to 0 again inside the With
        ' block.
        Dim ll As Integer = Nothing
        Dim ml As Integer = Nothing
        Dim xl As Integer = Nothing
        Dim jl As Integer = Nothing
        Dim vl As Integer = Nothing
        Dim sl As Integer = Nothing
        Dim dl As Integer = Nothing
        ' The inner With ends before the query is built, so every .hentr/.hsal reference below
        ' reads from listhorarios, while the checkbox flags come from Nhorario.
        With listhorarios
            ll = 0
            ml = 0
            xl = 0
            jl = 0
            vl = 0
            sl = 0
            dl = 0
            With Nhorario
                If .labo_0.Checked = True Then : ll = 1 : End If
                If .labo_1.Checked = True Then : ml = 1 : End If
                If .labo_2.Checked = True Then : xl = 1 : End If
                If .labo_3.Checked = True Then : jl = 1 : End If
                If .labo_4.Checked = True Then : vl = 1 : End If
                If .labo_5.Checked = True Then : sl = 1 : End If
                If .labo_6.Checked = True Then : dl = 1 : End If
            End With
            ' Closing first means Open does not throw when an earlier caller left the shared
            ' connection open.
            If Not dbCon Is Nothing Then : dbCon.Close() : End If
            dbCon.Open()
            Dim dbCmd As New MySqlCommand
            ' Day index 0 to 6 maps to the prefixes l, m, x, j, v, s, d in that order, matching
            ' labo_0 to labo_6 and the _0 to _6 suffixes of the time boxes.
            dbCmd.CommandText = "update " & TablaServidor("horarios") & " set " & "lhe1= @lhe1, lhs1 = @lhs1, lhe2 = @lhe2, lhs2 = @lhs2, ll = '" & ll & "',mhe1= @mhe1, mhs1 = @mhs1, mhe2 = @mhe2, mhs2 = @mhs2, ml = '" & ml & "', xhe1= @xhe1, xhs1 = @xhs1, xhe2 = @xhe2, xhs2 = @xhs2, xl = '" & xl & "', jhe1= @jhe1, jhs1 = @jhs1, jhe2 = @jhe2, jhs2 = @jhs2, jl = '" & jl & "', vhe1= @vhe1, vhs1 = @vhs1, vhe2 = @vhe2, vhs2 = @vhs2, vl = '" & vl & "', she1= @she1, shs1 = @shs1, she2 = @she2, shs2 = @shs2, sl = '" & sl & "' ,dhe1= @dhe1, dhs1 = @dhs1, dhe2 = @dhe2, dhs2 = @dhs2, dl = '" & dl & "' Where ID = '" & id & "'"
            dbCmd.Parameters.AddWithValue("@lhe1", .hentr1_0.Text)
            dbCmd.Parameters.AddWithValue("@lhs1", .hsal1_0.Text)
            dbCmd.Parameters.AddWithValue("@lhe2", .hentr2_0.Text)
            dbCmd.Parameters.AddWithValue("@lhs2", .hsal2_0.Text)
            dbCmd.Parameters.AddWithValue("@mhe1", .hentr1_1.Text)
            dbCmd.Parameters.AddWithValue("@mhs1", .hsal1_1.Text)
            dbCmd.Parameters.AddWithValue("@mhe2", .hentr2_1.Text)
            dbCmd.Parameters.AddWithValue("@mhs2", .hsal2_1.Text)
            dbCmd.Parameters.AddWithValue("@xhe1", .hentr1_2.Text)
            dbCmd.Parameters.AddWithValue("@xhs1", .hsal1_2.Text)
            dbCmd.Parameters.AddWithValue("@xhe2", .hentr2_2.Text)
            dbCmd.Parameters.AddWithValue("@xhs2", .hsal2_2.Text)
            dbCmd.Parameters.AddWithValue("@jhe1", .hentr1_3.Text)
            dbCmd.Parameters.AddWithValue("@jhs1", .hsal1_3.Text)
            dbCmd.Parameters.AddWithValue("@jhe2", .hentr2_3.Text)
            dbCmd.Parameters.AddWithValue("@jhs2", .hsal2_3.Text)
            dbCmd.Parameters.AddWithValue("@vhe1", .hentr1_4.Text)
            dbCmd.Parameters.AddWithValue("@vhs1", .hsal1_4.Text)
            dbCmd.Parameters.AddWithValue("@vhe2", .hentr2_4.Text)
            dbCmd.Parameters.AddWithValue("@vhs2", .hsal2_4.Text)
            dbCmd.Parameters.AddWithValue("@she1", .hentr1_5.Text)
            dbCmd.Parameters.AddWithValue("@shs1", .hsal1_5.Text)
            dbCmd.Parameters.AddWithValue("@she2", .hentr2_5.Text)
            dbCmd.Parameters.AddWithValue("@shs2", .hsal2_5.Text)
            dbCmd.Parameters.AddWithValue("@dhe1", .hentr1_6.Text)
            dbCmd.Parameters.AddWithValue("@dhs1", .hsal1_6.Text)
            dbCmd.Parameters.AddWithValue("@dhe2", .hentr2_6.Text)
            dbCmd.Parameters.AddWithValue("@dhs2", .hsal2_6.Text)
            dbCmd.CommandType = CommandType.Text
            dbCmd.Connection = dbCon
            ' If no row has this ID, nothing is updated and no error is raised.
            dbCmd.ExecuteNonQuery()
            dbCon.Close()
        End With
    End Sub
    ''' <summary>
    ''' Builds the quoted table name by appending server.Text to the prefix and wrapping the result
    ''' in backticks, with any backtick doubled so the name stays a single identifier; for example
    ''' "usuarios" with server "3" gives `usuarios3`, and with server "a`b" gives `usuariosa``b`.
    ''' </summary>
    Private Function TablaServidor(ByVal prefijo As String) As String
        Return "`" & (prefijo & server.Text).Replace("`", "``") & "`"
    End Function
    ''' <summary>
    ''' Creates dbCon_ext and tries to open it; any failure is swallowed, so callers can tell
    ''' whether it opened only from its State.
    ''' </summary>
    Private Sub Conexion_externa()
        Dim strconext As String = "server=www.velnenix.example;" & "uid=velnenix_inter;" & "password=YOUR_PASSWORD;" & "database=velnenix_interna"
        dbCon_ext = New MySqlConnection(strconext)
        Try
            dbCon_ext.Close()
            dbCon_ext.Open()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the remote and local connection strings and test-opens every connection, then closes
    ''' them all again so later methods can reopen dbCon as needed. The function returns False only
    ''' when a remote connection throws a MySqlException; a failure of the local one just opens
    ''' Crear_BD_local.
    ''' </summary>
    Function Conexion() As Boolean
        Dim blconex As Boolean = True
        serv_local = My.Settings.serv_local
        pass_local = My.Settings.pass_local
        ' The local connection always uses the root user, with the server and password taken from
        ' settings.
        constr_local = "server=" & serv_local & ";uid=root;password=" & pass_local & ";database=velnenix_VELTEVIK_Retail_NET_local"
        ' When tp_p_si_o_no is False, the fixed server is used and only the user comes from
        ' ID_USU. When it is True, the server comes from settings and the password from pass_usu.
        If My.Settings.tp_p_si_o_no = False Then
            constr = "server=velnenix.example;uid=" & ID_USU.Text & ";password=YOUR_PASSWORD;database=velnenix_VELTEVIK_Retail_NET"
            ml.Visible = False
        Else
            constr = "server=" & My.Settings.tp_p_servidor & ";uid=" & ID_USU.Text & ";password=" & pass_usu.Text & ";database=velnenix_VELTEVIK_Retail_NET"
            ml.Visible = True
        End If
        ' All three remote objects share constr but are separate connections; Close on a
        ' connection that was never opened does nothing.
        dbCon = New MySqlConnection(constr)
        dbCon2 = New MySqlConnection(constr)
        dbCon3 = New MySqlConnection(constr)
        dbCon_local = New MySqlConnection(constr_local)
        dbCon.Close()
        dbCon2.Close()
        dbCon3.Close()
        dbCon_local.Close()
        ' The three remote connections open in order, and the first MySqlException skips the local
        ' open and the timers. Exceptions of other types are not caught here and reach the caller.
        Try
            dbCon.Open()
            dbCon2.Open()
            dbCon3.Open()
            ' The nested Try keeps a local failure from reaching the outer Catch, so the result
            ' stays True.
            Try
                dbCon_local.Open()
            Catch
                MsgBox("No se creo la base de datos LOCAL.")
                Crear_BD_local.ShowDialog()
            End Try
            ' The timers are enabled only after all three remote connections have opened.
            Timer3.Enabled = True
            Timer8.Enabled = True

            dbCon.Close()
            dbCon2.Close()
            dbCon3.Close()
            dbCon_local.Close()
        Catch ex As MySqlException
            MsgBox("No se creo la base de datos." & vbNewLine & ex.Message)
            CrearBD.ShowDialog()
            blconex = False
        End Try
        Return blconex
    End Function
    ''' <summary>
    ''' A missing Url or destination returns False before any file is touched. Otherwise, when the
    ''' function fails, it returns the default False for Boolean.
    ''' </summary>
    Function Descargar_Archivo(ByVal Url As String, ByVal Path_Destino As String) As Boolean
        '-- Esta función descarga un archivo indicado y lo coloca en el destino seleccionado.
        '-- La función devuelve un tipo booleano, con valor TRUE si se consiguió descargar y
        '-- FALSE en caso de error.
        '---------------------------------------------------------------------------------------
        If Url = Nothing Or Path_Destino = Nothing Then
            Descargar_Archivo = False
            Exit Function
        End If
        ' A leftover .tmp from an earlier failed call is deleted first, because DownloadFile
        ' without the overwrite argument throws if the target already exists.
        If Len(Dir(Path_Destino & ".tmp")) Then Kill(Path_Destino & ".tmp")
        ' From here on, errors only set Err and execution continues, which is why the download
        ' result is read from Err.Number.
        On Error Resume Next

        '-- Descargamos el archivo con la ayuda de My.Computer.Network, junto al destino: el
        '-- archivo que habia solo se sustituye si la descarga termina bien.
        '----------------------------------------------------
        My.Computer.Network.DownloadFile(Url, Path_Destino & ".tmp")
        '-- Comprobamos que no ha habido ningún error (p.ej. archivo inexistente) y devolvemos
        '-- valor a la función.
        '-----------------------------------------------------------------------------------------
        If Err.Number = 0 Then
            ' The old file is deleted first, because Rename fails when the new name already
            ' exists.
            If Len(Dir(Path_Destino)) Then Kill(Path_Destino)
            Rename(Path_Destino & ".tmp", Path_Destino)
            Descargar_Archivo = True
        Else
            ' On failure the previous file at Path_Destino is left as it was.
            MsgBox(Err.Description)
        End If

        ' Clearing Err keeps this function's error from showing in the caller's Err object.
        Err.Clear()
    End Function

    ''' <summary>
    ''' Chooses the fingerprint database file for the current server. In the first mode it downloads
    ''' the file to a fixed path; in the second it uses the folder from settings. It then loads the
    ''' file and records it in bd_huellas only when NSDK_LoadDB returns 0. The download result is
    ''' not checked, so a failed download still loads any older file at that path. ActInfoDB runs in
    ''' every case.
    ''' </summary>
    Private Sub cmdLoadDB_Click()
        On Error Resume Next

        Dim filename As String
        If My.Settings.tp_p_si_o_no = False Then
            filename = ("c:\infoDCPR_NET\dcprhubc" & server.Text & ".fdb")
            Descargar_Archivo("http://www.velnenix.example/files/huellas/dcprhubc" & server.Text & ".fdb", filename)
        Else
            filename = My.Settings.ruta_bd_h & "\" & "VELTEVIKRhubc" & server.Text & ".fdb"
        End If

        If filename <> "" Then

            If NSDK_LoadDB(filename) = 0 Then
                bd_huellas = filename
            End If

        Else

            MsgBox("You must enter filename !", MsgBoxStyle.OkOnly, "Error")

        End If

        ActInfoDB()
    End Sub

    ''' <summary>
    ''' The returned ID is not used here; UserIdentify updates the form and the terminal 1 fields
    ''' itself.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        textcompro.Text = ""
        UserIdentify(NSDK_GetHuella())
    End Sub
    ''' <summary>
    ''' Matches a fingerprint for terminal 1. NSDK_IdentifyUser is called with 5, and an empty
    ''' result means no match. The last four characters are used as the user ID to look up in
    ''' usuarios, and CodeSearch runs whenever a match was returned. With no fingerprint match, the
    ''' function exits early with its default Nothing, not "----", and CodeSearch is not called.
    ''' </summary>
    Function UserIdentify(ByVal sUserFIR As String) As String
        Dim sUserIDPassed As String
        Dim iduser As String

        sUserIDPassed = NSDK_IdentifyUser(sUserFIR, 5)

        If sUserIDPassed <> "" Then
            If Not dbCon Is Nothing Then : dbCon.Close() : End If

            dbCon.Open()
            ' For example, a returned "000123" becomes "0123".
            sUserIDPassed = Microsoft.VisualBasic.Right(sUserIDPassed, 4)
            textcompro.Text = sUserIDPassed
            iduser = sUserIDPassed
            Dim data As IDataReader
            Dim dbCmd As New MySqlCommand
            dbCmd.Connection = dbCon
            dbCmd.CommandText = "SELECT * FROM " & TablaServidor("usuarios") & " where id = @id"
            dbCmd.Parameters.AddWithValue("@id", sUserIDPassed)
            dbCmd.CommandType = CommandType.Text
            Try
                data = dbCmd.ExecuteReader
            Catch ex As Exception
                MsgBox("Error")
                ShowNoUser()
                Exit Function
            End Try
            ' An ID without a user row is unknown, as an unmatched finger is.
            id_usu_term1 = "----"
            nom_usu_term1 = "Desconocido"
            textcompro2.Text = "Desconocido"
            ' If several rows match, the last row read sets the name.
            While data.Read()
                textcompro2.Text = data("Nombre") & " " & data("apellidos")
                nom_usu_term1 = data("Nombre") & " " & data("apellidos")
                id_usu_term1 = sUserIDPassed
            End While
            ' ShowNoUser runs here, but execution continues, so CodeSearch still receives "----"
            ' and "Desconocido".
            If id_usu_term1 = "----" Then ShowNoUser()

            data = Nothing
            dbCon.Close()
        Else
            textcompro.Text = "----"
            id_usu_term1 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term1 = "Desconocido"
            ' Only terminal 1 shows GroupBox1 when the fingerprint is not matched; UserIdentify2
            ' does not.
            GroupBox1.Visible = True
            ShowNoUser()
            Exit Function
        End If
        If id_usu_term1 <> "----" Then
            UserIdentify = iduser
        Else
            UserIdentify = "----"
        End If

        CodeSearch(id_usu_term1, nom_usu_term1)

    End Function
    ''' <summary>
    ''' Same flow as UserIdentify but for terminal 2: it fills the term2 fields and calls
    ''' ShowNoUser2 and CodeSearch2. It writes the same textcompro boxes, so those boxes show
    ''' whichever terminal ran last.
    ''' </summary>
    Function UserIdentify2(ByVal sUserFIR As String) As String
        Dim sUserIDPassed As String
        Dim iduser As String

        sUserIDPassed = NSDK_IdentifyUser(sUserFIR, 5)

        If sUserIDPassed <> "" Then
            If Not dbCon Is Nothing Then : dbCon.Close() : End If

            dbCon.Open()
            sUserIDPassed = Microsoft.VisualBasic.Right(sUserIDPassed, 4)
            textcompro.Text = sUserIDPassed
            iduser = sUserIDPassed
            Dim data As IDataReader
            Dim dbCmd As New MySqlCommand
            dbCmd.Connection = dbCon
            dbCmd.CommandText = "SELECT * FROM " & TablaServidor("usuarios") & " where id = @id"
            dbCmd.Parameters.AddWithValue("@id", sUserIDPassed)
            dbCmd.CommandType = CommandType.Text
            Try
                data = dbCmd.ExecuteReader
            Catch ex As Exception
                MsgBox("Error")
                ShowNoUser2()
                Exit Function
            End Try
            ' An ID without a user row is unknown, as an unmatched finger is.
            id_usu_term2 = "----"
            nom_usu_term2 = "Desconocido"
            textcompro2.Text = "Desconocido"
            While data.Read()
                textcompro2.Text = data("Nombre") & " " & data("apellidos")
                nom_usu_term2 = data("Nombre") & " " & data("apellidos")
                id_usu_term2 = sUserIDPassed
            End While
            If id_usu_term2 = "----" Then ShowNoUser2()

            data = Nothing
            dbCon.Close()
        Else
            textcompro.Text = "----"
            id_usu_term2 = "----"
            textcompro2.Text = "Desconocido"
            nom_usu_term2 = "Desconocido"
            ShowNoUser2()
            Exit Function
        End If
        If id_usu_term2 <> "----" Then
            UserIdentify2 = iduser
        Else
            UserIdentify2 = "----"
        End If

        CodeSearch2(id_usu_term2, nom_usu_term2)

    End Function
    ''' <summary>
    ''' Finds the terminal 1 user by card number. The boxes are reset before the query. An unknown
    ''' card shows GroupBox2 with the card number, passes it to UPDATE_CONFIGURACION with 26, calls
    ''' ShowNoUser and returns the default Nothing. In that case id_usu_term1 and nom_usu_term1 keep
    ''' their previous values, because only a found row sets them.
    ''' </summary>
    Function UserIdentifytarjeta(ByVal sTarjeta As String) As String
        Dim iduser As String = ""

        textcompro.Text = "----"
        textcompro2.Text = "Desconocido"
        If Not dbCon Is Nothing Then : dbCon.Close() : End If

        dbCon.Open()

        Dim data As IDataReader
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM " & TablaServidor("usuarios") & " where Tarjeta = @tarjeta;"
        dbCmd.Parameters.AddWithValue("@tarjeta", sTarjeta)
        dbCmd.CommandType = CommandType.Text
        Try
            data = dbCmd.ExecuteReader
        Catch ex As Exception
            MsgBox("Error")
            ShowNoUser()
            Exit Function
        End Try
        ' When several rows share a card, the last one read wins; data("id") is converted to a
        ' String on assignment.
        While data.Read()
            iduser = data("id")
            textcompro.Text = data("id")
            textcompro2.Text = data("Nombre") & " " & data("apellidos")
            nom_usu_term1 = data("nombre") & " " & data("apellidos")
            id_usu_term1 = data("id")
        End While
        data = Nothing
        ' Both branches close dbCon; only an unknown card skips CodeSearch.
        If iduser <> "" Then
            dbCon.Close()
        Else
            dbCon.Close()
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            GroupBox2.Visible = True
            ntarjeta.Text = sTarjeta
            UPDATE_CONFIGURACION(sTarjeta, 26)
            ShowNoUser()
            Exit Function
        End If
        UserIdentifytarjeta = iduser
        CodeSearch(iduser, nom_usu_term1)
    End Function
    ''' <summary>
    ''' Terminal 2 version of UserIdentifytarjeta: it sets the term2 fields and calls ShowNoUser2
    ''' and CodeSearch2, but still writes the same textcompro, GroupBox2 and ntarjeta controls as
    ''' terminal 1.
    ''' </summary>
    Function UserIdentifytarjeta2(ByVal sTarjeta As String) As String
        Dim iduser As String = ""

        textcompro.Text = "----"
        textcompro2.Text = "Desconocido"
        If Not dbCon Is Nothing Then : dbCon.Close() : End If

        dbCon.Open()

        Dim data As IDataReader
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM " & TablaServidor("usuarios") & " where Tarjeta = @tarjeta;"
        dbCmd.Parameters.AddWithValue("@tarjeta", sTarjeta)
        dbCmd.CommandType = CommandType.Text
        Try
            data = dbCmd.ExecuteReader
        Catch ex As Exception
            MsgBox("Error")
            ShowNoUser2()
            Exit Function
        End Try
        While data.Read()
            iduser = data("id")
            textcompro.Text = data("id")
            textcompro2.Text = data("Nombre") & " " & data("apellidos")
            nom_usu_term2 = data("nombre") & " " & data("apellidos")
            id_usu_term2 = data("id")
        End While
        data = Nothing
        If iduser <> "" Then
            dbCon.Close()
        Else
            dbCon.Close()
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            GroupBox2.Visible = True
            ntarjeta.Text = sTarjeta
            UPDATE_CONFIGURACION(sTarjeta, 26)
            ShowNoUser2()
            Exit Function
        End If
        UserIdentifytarjeta2 = iduser
        CodeSearch2(iduser, nom_usu_term2)
    End Function
    ''' <summary>
    ''' Looks up a typed user ID for terminal 1. An unknown ID goes through the same GroupBox2 and
    ''' UPDATE_CONFIGURACION path as an unknown card, but without ShowNoUser. A found ID calls
    ''' CodeSearch and then ShowWelcome.
    ''' </summary>
    Function UserIdentifymanual(ByVal sIdUsuario As String) As String
        If Not dbCon Is Nothing Then : dbCon.Close() : End If

        dbCon.Open()
        Dim iduser As String = ""

        textcompro.Text = "----"
        textcompro2.Text = "Desconocido"
        Dim data As IDataReader
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM " & TablaServidor("usuarios") & " where id = @id;"
        dbCmd.Parameters.AddWithValue("@id", sIdUsuario)
        dbCmd.CommandType = CommandType.Text
        Try
            data = dbCmd.ExecuteReader
        Catch ex As Exception
            MsgBox("Error")
            Exit Function
        End Try
        While data.Read()
            iduser = data("id")

            textcompro.Text = data("id")
            textcompro2.Text = data("Nombre") & " " & data("apellidos")
            nom_usu_term1 = data("nombre") & " " & data("apellidos")
            ' Stores the text as typed, while iduser holds the id value read from the row.
            id_usu_term1 = sIdUsuario

        End While

        data = Nothing
        dbCon.Close()
        If iduser = "" Then
            textcompro.Text = "----"
            textcompro2.Text = "Desconocido"
            GroupBox2.Visible = True
            ntarjeta.Text = sIdUsuario
            UPDATE_CONFIGURACION(sIdUsuario, 26)
            Exit Function
        End If

        UserIdentifymanual = iduser
        ' The displayed "Nombre apellidos" text is passed as the name, the same text that
        ' ShowWelcome receives next.
        CodeSearch(iduser, textcompro2.Text)
        ShowWelcome(textcompro2.Text)

    End Function
End Class
