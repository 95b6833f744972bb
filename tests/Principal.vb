Imports Formas = RecetasCulinarias_Mellavik.My.MyProject
Imports Ajustes = RecetasCulinarias_Mellavik.My.MySettings

' What Main starts: trial, licence key, licence menu, language, backup, restore and exit.
Public Class Principal
    Public Sub New()
        ' Each test calls Registrado itself because the age of the trial differs from test to
        ' test.
        Preparar()
    End Sub

    <Fact>
    Public Sub ElPeriodoDePruebaCuentaLosDiasYAlPasarLos30PideLaClave()
        ' The trial started 10 days ago, and 30 minus 10 leaves the 20 days shown.
        Registrado(10)
        Respondiendo(Sub() Formas.Forms.Main.Show())
        EnPantalla(Sub()
                       Assert.True(Formas.Forms.Main.GRBTest.Visible)
                       Assert.Contains("Days Remaining:20", Formas.Forms.Main.Label3.Text)
                       ' While the trial runs, the stored clave2 stays TEST.
                       Assert.Equal("TEST", Clave2Guardada())
                   End Sub)

        ' This is a second fresh start within the same test: the forms are dropped, so Main is
        ' built again and reads the older date.
        Preparar()
        ' At 35 days the 30-day trial is over, so Main stays hidden and the key form shows
        ' instead.
        Registrado(35)
        Respondiendo(Sub() Formas.Forms.Main.Show())
        EnPantalla(Sub()
                       Assert.False(Formas.Forms.Main.Visible)
                       Assert.True(Formas.Forms.TieneClave.Visible)
                   End Sub)
    End Sub

    Private Shared Function Clave2Guardada() As String
        Return CStr(Sql("SELECT clave2 FROM Setup WHERE id = 1").Single()(0))
    End Function

    <Fact>
    Public Sub UnaClaveErradaSePideOtraVezYLaTerceraTerminaElPrograma()
        ' The trial is over, so showing Main brings up TieneClave at once.
        Registrado(35)
        Respondiendo(Sub()
                         Formas.Forms.Main.Show()
                         ' One wrong key brings one warning and leaves the stored clave2
                         ' unchanged.
                         Formas.Forms.TieneClave.TXclave.Text = "no es la clave"
                         Formas.Forms.TieneClave.BTOk.PerformClick()
                     End Sub, Pulsar("OK"))
        Assert.Equal("The key is NOT correct, Try Again", Dialogos.Single())
        Assert.Equal("TEST", Clave2Guardada())

        Dim termino As Boolean
        ' The third wrong key must end the program, so the two further tries run inside a real
        ' message loop; TerminaElBucle tells whether that loop ended before its guard fired.
        Respondiendo(Sub() termino = TerminaElBucle(Sub()
                                                         Formas.Forms.TieneClave.BTOk.PerformClick()
                                                         Formas.Forms.TieneClave.BTOk.PerformClick()
                                                     End Sub), Pulsar("OK"), Pulsar("OK"))
        Assert.True(termino)
        Assert.StartsWith("You have entered the License Code incorrectly three (3) times", Dialogos.Last())
        ' Even on the way out, no key is stored.
        Assert.Equal("TEST", Clave2Guardada())
    End Sub

    <Fact>
    Public Sub ElMenuLicenciaAbreElRegistroYLaClave()
        Registrado(0)
        Respondiendo(Sub()
                         Formas.Forms.Main.Show()
                         ' The licence item opens Donacion; its register button hides it and shows
                         ' Pedir_Correo.
                         Formas.Forms.Main.DONACIONMenuItem.PerformClick()
                         Formas.Forms.Donacion.BRPrograma.PerformClick()
                     End Sub)
        EnPantalla(Sub()
                       Assert.True(Formas.Forms.Pedir_Correo.Visible)
                       ' The name field is filled from the owner that Registrado stored.
                       Assert.Equal("ANA PEREZ", Formas.Forms.Pedir_Correo.Tname.Text)
                       Assert.False(Formas.Forms.Donacion.Visible)
                       Formas.Forms.Main.Show()
                       Formas.Forms.Main.DONACIONMenuItem.PerformClick()
                       ' The key button hides Main and shows TieneClave in its place.
                       Formas.Forms.Donacion.BClave.PerformClick()
                       Assert.True(Formas.Forms.TieneClave.Visible)
                       Assert.False(Formas.Forms.Main.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ElBannerCambiaElIdiomaYLoGuarda()
        Registrado(0)
        Respondiendo(Sub()
                         Formas.Forms.Main.Show()
                         ' PictureBox has no PerformClick, so Clic raises OnClick directly; one
                         ' click switches from US to SP.
                         Clic(Formas.Forms.Main.PictureBox1)
                     End Sub)
        EnPantalla(Sub()
                       With Formas.Forms.Main
                           Assert.Equal({"SP", "Bienvenido a Mis Recetas", "Periodo Prueba", "Pague Aqui PayPal", "Mis Recetas"},
                                        { .Label2.Text, .Label1.Text, .GRBTest.Text, .LinkLabel1.Text, .Text})
                           Assert.Equal({"ARCHIVOS", "MANTENIMIENTO DE RECETAS", "REPORTES", "COPIA DE SEGURIDAD", "SALIR", "AYUDA", "NOSOTROS", "Licencia"},
                                        { .FILESToolStrip.Text, .RecipesMenuItem.Text, .REPORTSMenuItem.Text, .BACKUPMenuItem.Text, .EXITMenuItem.Text, .HELPToolStrip.Text, .ABOUTMenuItem.Text, .DONACIONMenuItem.Text})
                       End With
                   End Sub)
        ' The choice is saved in the settings at once, as 1.
        Assert.Equal(1, Ajustes.Default.idioma_)

        ' A new start reads the saved choice.
        EnPantalla(Sub() Formas.Forms.Main = Nothing)
        ' The global is set back to US, so the Spanish texts below can only come from the saved
        ' setting.
        idioma = "US"
        ' Reload rereads the persisted settings, so the check depends on the value that was
        ' stored, not on the copy in memory.
        Ajustes.Default.Reload()
        Respondiendo(Sub() Formas.Forms.Main.Show())
        EnPantalla(Sub()
                       Assert.Equal("SP", Formas.Forms.Main.Label2.Text)
                       Assert.Equal("Bienvenido a Mis Recetas", Formas.Forms.Main.Label1.Text)
                       ' A second click switches back to US, and the Reload below finds 0 saved.
                       Clic(Formas.Forms.Main.PictureBox1)
                       Assert.Equal("US", Formas.Forms.Main.Label2.Text)
                       Assert.Equal("Welcome to My Recipes", Formas.Forms.Main.Label1.Text)
                   End Sub)
        Ajustes.Default.Reload()
        Assert.Equal(0, Ajustes.Default.idioma_)
    End Sub

    <Fact>
    Public Sub LaCopiaDeSeguridadSeGuardaYSeRestaura()
        ' The copy is named by the minute: both backups must fall in the same one.
        If Now.Second > 50 Then Threading.Thread.Sleep((61 - Now.Second) * 1000)
        Registrado(0)
        Respondiendo(Sub()
                         Formas.Forms.Main.Show()
                         Formas.Forms.Main.BACKUPMenuItem.PerformClick()
                         ' A second backup within the same minute targets the same file name, and
                         ' it reports an error instead of a copy.
                         Formas.Forms.Main.BACKUPMenuItem.PerformClick()
                     End Sub, Pulsar("OK"), Pulsar("OK"))
        ' The copy lies in a Backup folder beside the database and is named by date, hour and
        ' minute.
        Dim copia = Path.Combine(Carpeta, "Backup", "BACKUP_" & Now.ToString("yyyyMMdd_HHmm") & ".sqlite")
        Assert.Equal("Backup successfully created at: " & copia, Dialogos(0))
        Assert.StartsWith("Error creating backup: ", Dialogos(1))
        ' The backup is a byte-for-byte copy of the database.
        Assert.Equal(File.ReadAllBytes(dbPath), File.ReadAllBytes(copia))

        ' This row is added after the backup, so the restore can be seen to remove it.
        Sql("INSERT INTO Recetas1 (nombre, categoria, autor, labortime, cooktime, temperatura, personas, notas) VALUES ('PAN', 'HORNO', 'ANA', '1', '1', '1', '1', '')")
        ' Elegir types the copy's path into the file dialog, and the OK answers the success
        ' message.
        Respondiendo(Sub() Formas.Forms.Main.RESTOREToolStripMenuItem.PerformClick(), Elegir(copia), Pulsar("OK"))
        Assert.Equal("Backup successfully restored from: " & copia, Dialogos.Last())
        ' The restored database matches the backup, which held no recipes.
        Assert.Empty(Sql("SELECT id FROM Recetas1"))
    End Sub

    <Fact>
    Public Sub SalirTerminaElPrograma()
        Registrado(0)
        Respondiendo(Sub() Formas.Forms.Main.Show())
        ' EXIT must end the message loop before the guard timer does.
        Assert.True(TerminaElBucle(Sub() Formas.Forms.Main.EXITMenuItem.PerformClick()))
    End Sub
End Class
