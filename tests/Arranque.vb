Imports Formas = RecetasCulinarias_Mellavik.My.MyProject

Public Class Arranque
    Public Sub New()
        ' Each test gets a new temporary folder and database, start-of-program globals and no
        ' forms yet, so this start finds no tables.
        Preparar()
    End Sub

    <Fact>
    Public Sub PrimerArranqueCreaLasTablasLaClaveYPideElRegistro()
        ' No answers are queued, so any modal dialog fails the test; the registration form is
        ' checked below, so it must open without being modal.
        Respondiendo(Sub() Formas.Forms.Main.Show())
        Dim tablas = Sql("SELECT name FROM sqlite_master WHERE type = 'table' ORDER BY name").Select(Function(f) CStr(f(0)))
        Assert.Equal({"Recetas1", "Recetas2", "Setup"}, tablas)
        Dim setup = Sql("SELECT clave1, fecha, owner FROM Setup WHERE id = 1").Single()
        Assert.NotEqual("", CStr(setup(0)))
        Assert.Equal(Now.ToString("MM/dd/yyyy"), setup(1))
        Assert.Equal("", setup(2))
        EnPantalla(Sub()
                       Assert.True(Formas.Forms.Pedir_Correo.Visible)
                       Assert.Equal("REGISTER PROGRAM", Formas.Forms.Pedir_Correo.Text)
                   End Sub)
    End Sub
End Class
