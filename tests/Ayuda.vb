Imports Formas = RecetasCulinarias_Mellavik.My.MyProject

' HELP > ABOUT, and the donation link.
Public Class Ayuda
    Public Sub New()
        Preparar()
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraElProgramaYAbreLaPaginaDelAutor()
        ' Deleting the log first means Direcciones waits for and reads only what this test's click
        ' writes.
        Dim registro = Path.Combine(Path.GetTempPath(), "explorer.exe.log")
        File.Delete(registro)
        ' The trial starts today, so Main opens straight away without asking for the key.
        Registrado(0)
        Respondiendo(Sub()
                         Formas.Forms.Main.Show()
                         Formas.Forms.Main.ABOUTMenuItem.PerformClick()
                     End Sub)
        EnPantalla(Sub()
                       Assert.True(Formas.Forms.About.Visible)
                       Assert.Equal("My recipes (Mis Recetas)", Formas.Forms.About.Label1.Text)
                       Assert.Equal("Developed by: Mellavik System Solution", Formas.Forms.About.Label3.Text)
                   End Sub)
        ' Besides showing About, the ABOUT click hands exactly one address to the system's opener,
        ' and that address is recorded in the log.
        Assert.Equal({"https://developer.example"}, Direcciones(registro))
    End Sub

    <Fact>
    Public Sub PayHerePayPalAbreLaPaginaDeDonacion()
        Dim registro = Path.Combine(Path.GetTempPath(), "xdg-open.log")
        File.Delete(registro)
        Registrado(0)
        Respondiendo(Sub()
                         Formas.Forms.Main.Show()
                         Dim enlace = Formas.Forms.Main.LinkLabel1
                         ' LinkLabel has no PerformClick, so the click goes through its mouse
                         ' handlers, aimed at the label's centre so that it lands inside the
                         ' control.
                         ClicEn(enlace, enlace.Width \ 2, enlace.Height \ 2)
                     End Sub)
        Assert.Equal({"https://www.paypal.com/donate/?hosted_button_id=YOUR_BUTTON_ID"}, Direcciones(registro))
    End Sub

    ''' <summary>The addresses that a stand-in of stubs/ wrote to registro, once it is there.</summary>
    Private Shared Function Direcciones(registro As String) As String()
        ' The address is written by another process after the click returns, so this polls up to
        ' 50 times every 200 ms, about 10 seconds; if the log never appears, ReadAllLines throws
        ' and the test fails.
        For i = 1 To 50
            If File.Exists(registro) Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Return File.ReadAllLines(registro)
    End Function
End Class
