Imports Formas = RecetasCulinarias_Mellavik.My.MyProject

' Job 16: HELP > ABOUT.
Public Class Ayuda
    Public Sub New()
        Preparar()
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraElProgramaYAbreLaPaginaDelAutor()
        Dim registro = Path.Combine(Path.GetTempPath(), "explorer.exe.log")
        File.Delete(registro)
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
        For i = 1 To 50
            If File.Exists(registro) Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Assert.Equal({"https://developer.example"}, File.ReadAllLines(registro))
    End Sub
End Class
