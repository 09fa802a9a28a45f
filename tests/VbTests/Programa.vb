Imports System.Threading
Imports MySql.Data.MySqlClient

''' <summary>
''' Runs the program as its users start it, on one UI thread, against MariaDB on 127.0.0.1 (root's
''' password in VELTEVIK_DB_PASS). Message boxes and dialogs that the code opens are closed at once
''' and their texts kept in Mensajes.
''' </summary>
Friend Module Programa

    Public ReadOnly Pass As String = If(Environment.GetEnvironmentVariable("VELTEVIK_DB_PASS"), "veltevik")
    Public ReadOnly Mensajes As New List(Of String)
    Private ui As Control
    Private iniciado As Boolean

    Public ReadOnly Property F1 As VELTATRA.form1
        Get
            Return VELTATRA.My.MyProject.Forms.form1
        End Get
    End Property

    Public ReadOnly Property Ajustes As VELTATRA.My.MySettings
        Get
            Return VELTATRA.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Runs accion on the UI thread, starting the program the first time: fresh databases made by
    ''' CrearBD (and the local one as Crear_BD_local makes it), the shipped settings, then the splash.
    ''' </summary>
    Public Sub EnUI(ByVal accion As Action)
        SyncLock Mensajes
            If ui Is Nothing Then
                Dim listo As New ManualResetEvent(False)
                Dim hilo As New Thread(Sub()
                                           ui = New Form
                                           Dim h As IntPtr = ui.Handle
                                           ' Mono posts every WindowsFormsSynchronizationContext.Post (the terminals'
                                           ' events) through one control made on the thread of the process's first
                                           ' control; a test that made a form on its own thread first would keep
                                           ' them from this thread.
                                           Dim marshal As Reflection.FieldInfo = GetType(WindowsFormsSynchronizationContext).GetField("invoke_control", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
                                           If marshal IsNot Nothing Then marshal.SetValue(Nothing, ui)
                                           Dim cierre As New System.Windows.Forms.Timer With {.Interval = 100}
                                           AddHandler cierre.Tick, AddressOf CerrarDialogos
                                           cierre.Start()
                                           listo.Set()
                                           Application.Run()
                                       End Sub)
                hilo.SetApartmentState(ApartmentState.STA)
                hilo.IsBackground = True
                hilo.Start()
                listo.WaitOne()
            End If
        End SyncLock
        If Not iniciado Then
            iniciado = True
            Ejecutar(AddressOf Arrancar)
            Esperar(Function() F1.Visible And Not F1.Timer9.Enabled, 30)
        End If
        Ejecutar(accion)
    End Sub

    Private Sub Ejecutar(ByVal accion As Action)
        Dim fallo As Exception = Nothing
        ui.Invoke(Sub()
                      Try
                          accion()
                      Catch ex As Exception
                          fallo = ex
                      End Try
                  End Sub)
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString(), fallo)
    End Sub

    Private Sub Arrancar()
        Dim c As New MySqlConnection("server=127.0.0.1;uid=root;password=" & Pass)
        c.Open()
        For Each bd As String In {"velnenix_VELTEVIK_Retail_NET", "velnenix_VELTEVIK_Retail_NET_local"}
            Dim drop As New MySqlCommand("DROP DATABASE IF EXISTS " & bd, c)
            drop.ExecuteNonQuery()
        Next
        ' The local database, table by table as Crear_BD_local makes it (its button ends the process).
        For Each sql As String In {"CREATE DATABASE velnenix_VELTEVIK_Retail_NET_local",
                                   "CREATE TABLE velnenix_VELTEVIK_Retail_NET_local.CONFITERMINALES (id int(11) NOT NULL AUTO_INCREMENT, IP varchar(40) NULL, descripcion varchar(40) NULL, PRIMARY KEY (id))",
                                   "CREATE TABLE velnenix_VELTEVIK_Retail_NET_local.CONFIGURACION (id int(11) NOT NULL AUTO_INCREMENT, VALOR varchar(40) NULL, PRIMARY KEY (id))",
                                   "INSERT INTO velnenix_VELTEVIK_Retail_NET_local.CONFITERMINALES (IP, descripcion) values('127.0.0.1', 'Entrada'), ('127.0.0.1', 'Almacen')"}
            Dim cmd As New MySqlCommand(sql, c)
            cmd.ExecuteNonQuery()
        Next
        For i As Integer = 1 To 51
            Dim fila As New MySqlCommand("INSERT INTO velnenix_VELTEVIK_Retail_NET_local.CONFIGURACION (VALOR) values('')", c)
            fila.ExecuteNonQuery()
        Next
        c.Close()
        Ajustes.Reset()
        Ajustes.serv_local = "127.0.0.1"
        Ajustes.pass_local = Pass
        With VELTATRA.My.MyProject.Forms.CrearBD
            .serv.Text = "127.0.0.1"
            .pass.Text = Pass
            If Not .crear_bd() Then Throw New Exception("CrearBD: " & String.Join(" | ", Mensajes))
        End With
        Environment.SetEnvironmentVariable("NBIOBSP_READER", Dedo)
        VELTATRA.My.MyProject.Forms.inicio.Show()
    End Sub

    ''' <summary>
    ''' Waits, with the UI thread running, until the condition holds; False after the timeout.
    ''' </summary>
    Public Function Esperar(ByVal condicion As Func(Of Boolean), Optional ByVal segundos As Double = 10) As Boolean
        Dim fin As Date = Now.AddSeconds(segundos)
        Do
            Dim ok As Boolean
            Ejecutar(Sub() ok = condicion())
            If ok Then Return True
            Thread.Sleep(50)
        Loop While Now < fin
        Return False
    End Function

    Private Sub CerrarDialogos(ByVal sender As Object, ByVal e As EventArgs)
        Dim abiertos As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If f.Modal Then abiertos.Add(f)
        Next
        For Each f As Form In abiertos
            Dim texto As String = f.Text
            For Each c As Control In f.Controls
                texto = texto & " " & c.Text
            Next
            SyncLock Mensajes
                Mensajes.Add(texto)
            End SyncLock
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Rows of a query on the central database.
    ''' </summary>
    Public Function Filas(ByVal sql As String, ParamArray valores() As Object) As DataTable
        Using c As New MySqlConnection("server=127.0.0.1;uid=root;password=" & Pass & ";database=velnenix_VELTEVIK_Retail_NET")
            Dim cmd As New MySqlCommand(sql, c)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Dim t As New DataTable
            Dim da As New MySqlDataAdapter(cmd)
            da.Fill(t)
            Return t
        End Using
    End Function

    ''' <summary>
    ''' The file the stand-in fingerprint reader reads the finger from.
    ''' </summary>
    Public ReadOnly Dedo As String = IO.Path.Combine(IO.Path.GetTempPath(), "veltevik-dedo-" & Process.GetCurrentProcess().Id & ".txt")

End Module
