Imports MySql.Data.MySqlClient
Imports PrKBIOMAXnet
Imports System.Management
Imports System.Net.Sockets
Imports System.Web


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a section from the new-section fields of the secciones dialog. The department id comes
    ''' from IdDepartamento at depsec's selected index, and the password is stored exactly as typed.
    ''' </summary>
    Sub nuevaseccion()
        ' Closing first lets the Open below succeed even when an earlier routine left the shared
        ' connection open; every routine in this class repeats this close-then-open step.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd2 As New MySqlCommand
        cmd2.CommandText = "INSERT INTO " + NombreTabla("secciones") + " (ndepartamento, seccion,password)" _
                         & " values(@ndepartamento, @seccion, @password)"
        cmd2.Parameters.AddWithValue("@ndepartamento", CStr(IdDepartamento(secciones.depsec.SelectedIndex)))
        cmd2.Parameters.AddWithValue("@seccion", secciones.descseccion.Text)
        cmd2.Parameters.AddWithValue("@password", secciones.TextBox1.Text)
        cmd2.CommandType = CommandType.Text
        cmd2.Connection = dbCon
        cmd2.ExecuteNonQuery()
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Updates the section whose ID is in codseccionn. That field, and the other edit fields, are
    ''' filled when a row in the secciones grid is clicked.
    ''' </summary>
    Sub guardardseccion()
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd2 As New MySqlCommand
        cmd2.CommandText = "update " + NombreTabla("secciones") _
                             & " set seccion= @seccion, ndepartamento= @ndepartamento, password= @password" _
                             & " Where ID = @id"
        cmd2.Parameters.AddWithValue("@seccion", secciones.descseccionn.Text)
        cmd2.Parameters.AddWithValue("@ndepartamento", CStr(IdDepartamento(secciones.depsecn.SelectedIndex)))
        cmd2.Parameters.AddWithValue("@password", secciones.TextBox3.Text)
        cmd2.Parameters.AddWithValue("@id", secciones.codseccionn.Text)
        cmd2.CommandType = CommandType.Text
        cmd2.Connection = dbCon
        cmd2.ExecuteNonQuery()
        dbCon.Close()
        ' The save button stays off until another grid row is clicked, so the same edit cannot be
        ' saved twice.
        secciones.guarsec.Enabled = False
    End Sub

    ''' <summary>
    ''' Saves a department's new description by ID, then reloads the fields through SHOWDATA2 and
    ''' the grid through showgrid2.
    ''' </summary>
    Sub guardardepartamento()
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd2 As New MySqlCommand
        cmd2.CommandText = "update " + NombreTabla("departamentos") _
                             & " set descripcion= @descripcion" _
                             & " Where ID = @id"
        cmd2.Parameters.AddWithValue("@descripcion", departamentos.descdepartamenton.Text)
        cmd2.Parameters.AddWithValue("@id", departamentos.coddepartamenton.Text)
        cmd2.CommandType = CommandType.Text
        cmd2.Connection = dbCon
        cmd2.ExecuteNonQuery()
        dbCon.Close()
        ' Runs after the connection is closed, because SHOWDATA2 closes and reopens it itself.
        SHOWDATA2()
        showgrid2()
        departamentos.guardep.Enabled = False
    End Sub

    ''' <summary>
    ''' Rereads the department named in coddepartamenton and writes its id and description back into
    ''' the fields. It also resets altausuario's horarioALTA list to a single selected "Escoja
    ''' Seccion" entry.
    ''' </summary>
    Private Sub SHOWDATA2()
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        altausuario.horarioALTA.Items.Clear()
        altausuario.horarioALTA.Items.Add("Escoja Seccion")
        altausuario.horarioALTA.SelectedIndex = 0
        Dim cmd2 As MySqlCommand
        Dim reader2 As IDataReader
        cmd2 = New MySqlCommand
        cmd2.Connection = dbCon
        cmd2.CommandText = ("SELECT * FROM " + NombreTabla("Departamentos") + " where id = @id")
        cmd2.Parameters.AddWithValue("@id", departamentos.coddepartamenton.Text)
        cmd2.CommandType = CommandType.Text
        Try
            reader2 = cmd2.ExecuteReader()
        Catch ex As Exception
            MsgBox("Error")
            Exit Sub
        End Try

        ' If no row matches the id, the fields keep the text they already had.
        Do While reader2.Read()
            departamentos.coddepartamenton.Text = reader2("id")
            departamentos.descdepartamenton.Text = reader2("descripcion")

        Loop
        reader2 = Nothing
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Puts the next section code in codseccion as the highest existing id plus one. For example,
    ''' ids 3, 7 and 5 give 8, and an empty table gives 1 because nid starts at 0.
    ''' </summary>
    Sub ultid3()
        Dim nid As Integer
        Dim ntable As String
        ntable = NombreTabla("secciones")
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim cmd2 As MySqlCommand
        Dim reader2 As IDataReader
        cmd2 = New MySqlCommand
        cmd2.Connection = dbCon
        cmd2.CommandText = ("select * from " & ntable & ";")
        Try
            reader2 = cmd2.ExecuteReader()
        Catch ex As Exception
            MsgBox("Error")
            Exit Sub
        End Try

        Do While reader2.Read()
            nid = Math.Max(nid, reader2("id"))
        Loop
        reader2.Close()
        reader2 = Nothing
        dbCon.Close()
        secciones.codseccion.Text = nid + 1
    End Sub

    Private Sub SeccionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeccionesToolStripMenuItem.Click, SeccionesToolStripMenuItem1.Click
        ' Departments are loaded and the next code is set before the dialog opens modally.
        llenardepartamentos()
        ultid3()
        secciones.ShowDialog()
    End Sub

    Private Sub ComprobacionDeHuellasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprobacionDeHuellasToolStripMenuItem.Click, ComprobacionDeHuellasToolStripMenuItem1.Click
        ' Clears the previous check result before the finger is read.
        textcompro.Text = ""
        tipo = "Comprobacion"
        UserIdentify(NSDK.NSDK_GetHuella())
        ' The check is done; the next identification clocks again.
        tipo = "Fichaje"
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ok_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Formats the span between two dates as hours:minutes:seconds. Hours wrap at 24 and nothing is
    ''' zero-padded, and Str puts a space before each non-negative number, so 3725 seconds gives "
    ''' 1: 2: 5".
    ''' </summary>
    Public Function sTiempo(ByVal dInicio As Date, ByVal dFin As Date) As String
        Dim tiempo As String = ""
        tiempo = Str(DateDiff("s", dInicio, dFin) \ 3600 Mod 24) + ":"
        tiempo = tiempo + Str(DateDiff("s", dInicio, dFin) \ 60 Mod 60) + ":"
        tiempo = tiempo + Str(DateDiff("s", dInicio, dFin) Mod 60)
        sTiempo = tiempo
    End Function
    ''' <summary>
    ''' Gives hours and minutes with a comma between them and drops the seconds. For example, 3725
    ''' seconds gives " 1,02" and 5400 seconds gives " 1,30".
    ''' </summary>
    Public Function dif_minutos(ByVal dInicio As Date, ByVal dFin As Date) As String
        Dim tiempo As String = ""
        Dim minutos As Integer
        tiempo = Str(DateDiff("s", dInicio, dFin) \ 3600 Mod 24) + ","
        minutos = Int(DateDiff("s", dInicio, dFin) \ 60 Mod 60)
        ' Pads a single-digit minute count with a leading zero, so the minutes always take two
        ' characters when they are not negative.
        If Len(CStr(minutos)) = 1 Then
            tiempo = tiempo + "0" + CStr(Int(DateDiff("s", dInicio, dFin) \ 60 Mod 60))
        Else
            tiempo = tiempo + CStr(Int(DateDiff("s", dInicio, dFin) \ 60 Mod 60))
        End If

        dif_minutos = tiempo
    End Function

End Class
