Imports System.Reflection

Public Class InicioTests

    <Fact>
    Public Sub Splash_AbreLaVentanaPrincipalEnElQuintoTick()
        EnUI(Sub()
                 F1.Hide()
                 Dim splash As New VELTATRA.inicio()
                 splash.Show()
                 ' The timer is stopped so the test can drive Timer1_Tick itself, through
                 ' reflection, one tick at a time.
                 splash.Timer1.Enabled = False
                 Dim tick As MethodInfo = GetType(VELTATRA.inicio).GetMethod("Timer1_Tick", BindingFlags.Instance Or BindingFlags.NonPublic)
                 For i As Integer = 1 To 4
                     tick.Invoke(splash, {Nothing, EventArgs.Empty})
                 Next
                 Assert.False(F1.Visible)
                 ' After four ticks the bar is full and form1 is still hidden; the fifth tick
                 ' stops the timer, shows form1 and hides the splash.
                 Assert.Equal(100, splash.ProgressBar1.Value)
                 tick.Invoke(splash, {Nothing, EventArgs.Empty})
                 Assert.False(splash.Timer1.Enabled)
                 Assert.True(F1.Visible, "form1")
                 Assert.False(splash.Visible, "splash")
                 splash.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub StringLen20_RellenaYCortaA20()
        Assert.Equal("ab" & New String(" "c, 18), VELTATRA.Kimlib0.StringLen20("ab"))
        ' Longer input is cut, so both cases come out exactly 20 characters long.
        Assert.Equal("12345678901234567890", VELTATRA.Kimlib0.StringLen20("1234567890123456789012"))
    End Sub

End Class
