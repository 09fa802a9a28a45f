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
        ' The temporary folder plays the drive; PrKBIOMAXctl.oca (the first copy) is missing.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim sys As String = IO.Path.Combine(dir, "unidad/windows/system32")
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "data"))
        IO.Directory.CreateDirectory(sys)
        IO.File.WriteAllText(IO.Path.Combine(dir, "data/DaldaTor.dll"), "dalda")
        IO.File.WriteAllText(IO.Path.Combine(dir, "data/MySql.Data.dll"), "mysql")
        Dim antes As String = IO.Directory.GetCurrentDirectory()
        Try
            IO.Directory.SetCurrentDirectory(dir)
            Using f As New InstaladorVELTEVIKRetail.Form1()
                f.Show()
                f.un_d.Text = IO.Path.Combine(dir, "unidad")
                f.Button5.PerformClick()
            End Using
            Assert.Equal("dalda", IO.File.ReadAllText(IO.Path.Combine(sys, "DaldaTor.dll")))
            Assert.Equal("mysql", IO.File.ReadAllText(IO.Path.Combine(sys, "MySql.Data.dll")))
            Assert.False(IO.File.Exists(IO.Path.Combine(sys, "PrKBIOMAXctl.oca")))
        Finally
            IO.Directory.SetCurrentDirectory(antes)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

End Class
