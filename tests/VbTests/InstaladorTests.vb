''' <summary>
''' Drives the installer's Form1 directly. Button11 copies the drive chosen in the combo into un_d.
''' Button5 copies the driver files from AppPath's data folder into windows/system32 under un_d. The
''' copy test builds both folders in a temporary directory and counts the captured message boxes to
''' tell whether an error was shown.
''' </summary>
Public Class InstaladorTests

    <Fact>
    Public Sub Establecer_PasaLaUnidadDelComboAUnD()
        Using f As New InstaladorVELTEVIKRetail.Form1()
            f.Show()
            f.ComboBox1.Text = "D:"
            f.Button11.PerformClick()
            Assert.Equal("D:", f.un_d.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DriversVELTEVIK_CopiaLosFicherosDeDataASystem32()
        ' The temporary folder plays the installer's folder and the drive.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        ' un_d points to dir/unidad, so the copy lands in dir/unidad/windows/system32.
        Dim sys As String = IO.Path.Combine(dir, "unidad/windows/system32")
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "data"))
        IO.Directory.CreateDirectory(sys)
        ' Each file's content is its own name, so the test can tell which source a copied file
        ' came from.
        For Each nombre As String In {"PrKBIOMAXctl.oca", "PrKBIOMAXctl.ocx", "DaldaTor.dll", "NBioBSP.dll", "NBioBSPCOM.dll", "PrKBIOMAXnet.dll", "NSearch.dll", "MSADODC.DEP", "msadodc.ocx", "adodb.dll", "MySql.Data.dll"}
            IO.File.WriteAllText(IO.Path.Combine(dir, "data", nombre), nombre)
        Next
        Dim copiar As Action = Sub()
                                   Using f As New InstaladorVELTEVIKRetail.Form1()
                                       f.Show()
                                       f.AppPath = dir
                                       f.un_d.Text = IO.Path.Combine(dir, "unidad")
                                       f.Button5.PerformClick()
                                   End Using
                               End Sub
        Try
            Dim avisos As Integer
            EnUI(Sub() avisos = Mensajes.Count)
            EnUI(copiar)
            Assert.Equal("DaldaTor.dll", IO.File.ReadAllText(IO.Path.Combine(sys, "DaldaTor.dll")))
            Assert.Equal("MySql.Data.dll", IO.File.ReadAllText(IO.Path.Combine(sys, "MySql.Data.dll")))
            ' A complete copy shows no message box.
            Assert.Equal(avisos, Mensajes.Count)

            ' A file that fails to copy (the first one is missing) shows the error and the guidance, and copies nothing after it.
            IO.File.Delete(IO.Path.Combine(dir, "data/PrKBIOMAXctl.oca"))
            ' DaldaTor.dll is removed from the target, so if it is still missing after the second
            ' run the copy stopped before reaching it.
            IO.File.Delete(IO.Path.Combine(sys, "DaldaTor.dll"))
            EnUI(copiar)
            Assert.Equal(avisos + 2, Mensajes.Count)
            Assert.False(IO.File.Exists(IO.Path.Combine(sys, "DaldaTor.dll")))
        Finally
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

End Class
