Imports Formas = RecetasCulinarias_Mellavik.My.MyProject

' The registration form that a first start opens, with the mail stand-in running.
Public Class Registro
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from Preparar, the
    ''' mail-server setting and a shown Main form.
    ''' </summary>
    Public Sub New()
        Preparar()
        ' The setting that names the mail server points at the stand-in on this machine.
        RecetasCulinarias_Mellavik.My.MySettings.Default("ServidorSmtp") = "localhost"
        Respondiendo(Sub() Formas.Forms.Main.Show())
    End Sub

    ''' <summary>
    ''' Each call is one submission attempt: it fills the name, address and confirmation fields of
    ''' Pedir_Correo and then clicks Button1.
    ''' </summary>
    Private Shared Sub Escribir(nombre As String, correo As String, repetido As String)
        With Formas.Forms.Pedir_Correo
            .Tname.Text = nombre
            .TEmail.Text = correo
            .TRemail.Text = repetido
            .Button1.PerformClick()
        End With
    End Sub

    <Fact>
    Public Sub RegistrarGuardaElDuenoYEnviaLosDosCorreos()
        ' The random eight-character suffix makes the address unique, so filtering the mail folder
        ' by it picks only this run's messages.
        Dim correo = "ana." & Guid.NewGuid().ToString("N").Substring(0, 8) & "@example.com"
        Respondiendo(Sub() Escribir("ANA PEREZ", correo, correo), Pulsar("OK"))
        Assert.StartsWith("Email sent correctly", Dialogos.Single())
        ' clave1 is read back so the registration mail can be checked against the stored key.
        Dim setup = Sql("SELECT owner, mail, clave1 FROM Setup WHERE id = 1").Single()
        Assert.Equal({"ANA PEREZ", correo}, {setup(0), setup(1)})
        EnPantalla(Sub()
                       Assert.True(Formas.Forms.Main.Visible)
                       Assert.True(Formas.Forms.Main.GRBTest.Visible)
                       Assert.False(Formas.Forms.Pedir_Correo.Visible)
                   End Sub)

        Dim buzon = Path.Combine(Path.GetTempPath(), "recetas-correo", "new")
        ' Messages are read as files from the new folder under the temp directory, and the Single
        ' calls below fail if either subject appears zero times or twice.
        Dim correos = Directory.GetFiles(buzon).Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains(correo)).ToList()
        Dim registro = correos.Single(Function(t) t.Contains("Subject: REGISTRO Mis Recetas"))
        Assert.Contains("To: registro@misrecetas.example", registro)
        Assert.Contains("Usuario Nombre: ANA PEREZ", registro)
        Assert.Contains("Esta es la clave para el sistema: " & CStr(setup(2)), registro)
        Dim gracias = correos.Single(Function(t) t.Contains("Subject: RE-REGISTRO Mis Recetas"))
        Assert.Contains("To: " & correo, gracias)
        Assert.Contains("Thank you for registering", gracias)
    End Sub

    <Fact>
    Public Sub ElRegistroRechazaCamposVaciosCorreosDistintosYMalEscritos()
        ' The three attempts run in order, each answered by one Pulsar("OK"), giving the three
        ' messages below: empty confirmation, mismatched addresses, then a rejected address.
        Respondiendo(Sub()
                         Escribir("ANA PEREZ", "ana@example.com", "")
                         Escribir("ANA PEREZ", "ana@example.com", "ana@example.org")
                         Escribir("ANA PEREZ", "ana@example", "ana@example")
                     End Sub, Pulsar("OK"), Pulsar("OK"), Pulsar("OK"))
        Assert.Equal({"Check first and last name or email or rewrite email is empty",
                      "Check your email, they are not the same",
                      "The email address that you have written has an error, please rectify it."}, Dialogos)
        ' The owner and mail stay empty, so no rejected attempt was saved.
        Assert.Equal({"", ""}, Sql("SELECT owner, mail FROM Setup WHERE id = 1").Single())
        EnPantalla(Sub() Assert.True(Formas.Forms.Pedir_Correo.Visible))
    End Sub
End Class
