Imports Formas = RecetasCulinarias_Mellavik.My.MyProject

' FILES > REPORTS, ALL to a PDF or SELECT ONE to the printer.
Public Class Informes
    Public Sub New()
        Preparar()
        ' Each test starts registered on trial day zero, so Main opens at once and its REPORTS
        ' item can be used.
        Registrado(0)
    End Sub

    Private Shared ReadOnly Property Forma As RecetasCulinarias_Mellavik.Reportes
        Get
            ' This is read on each use, so after Preparar clears the forms it returns the Reportes
            ' that the current test creates.
            Return Formas.Forms.Reportes
        End Get
    End Property

    Private Shared Sub Abrir(ParamArray respuestas() As Action(Of Form))
        DesdeMain(Function(m) m.REPORTSMenuItem, respuestas)
    End Sub

    ''' <summary>Clicks Print with ALL chosen; returns the path of the PDF that the message names.</summary>
    Private Shared Function TodasAlPdf() As String
        ' Abrir queues no answers, so opening the form must show no modal dialog.
        Abrir()
        Respondiendo(Sub()
                         Assert.Equal("ALL", Forma.CBPregunta.Text)
                         Forma.BTPrint.PerformClick()
                     End Sub, Pulsar("OK"))
        ' Exactly one message, the one answered by OK, names the saved file: a PDF folder, then Mr
        ' and fourteen digits.
        Assert.Matches("^File Save AS: .*\\PDF\\Mr\d{14}\.pdf$", Dialogos.Single())
        ' Backslashes become forward slashes so that the path can be opened where the tests run
        ' and passed to pdftotext.
        Return Dialogos.Single().Substring("File Save AS: ".Length).Replace("\", "/")
    End Function

    <Fact>
    Public Sub TodasLasRecetasVanAlPdfUnaPorPagina()
        Receta("PAN", "HORNO", "HARINA", "SAL")
        Receta("TARTA", "DULCE", "AZUCAR", "HUEVO")
        Dim pdf = TodasAlPdf()
        Assert.StartsWith(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "PDF"), pdf)
        Dim texto As New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        ' pdftotext ends each page with a form feed (character 12); blank pieces, such as the one
        ' after the last feed, are dropped, so two recipes must give two pages.
        Dim paginas = Diagnostics.Process.Start(texto).StandardOutput.ReadToEnd().Split(ChrW(12)).Where(Function(p) p.Trim() <> "").ToArray()
        Assert.Equal(2, paginas.Length)
        Assert.Contains("PAN", paginas(0))
        Assert.Contains("HARINA", paginas(0))
        Assert.Contains("SAL", paginas(0))
        Assert.Contains("NOTAS DE PAN", paginas(0))
        Assert.Contains("TARTA", paginas(1))
        Assert.Contains("AZUCAR", paginas(1))
        Assert.Contains("HUEVO", paginas(1))
        ' PAN must not show up on the second page, so each recipe starts on a page of its own.
        Assert.DoesNotContain("PAN", paginas(1))
    End Sub

    <Fact>
    Public Sub SinRecetasNoSeEscribeNadaNiSeMuestraLaRuta()
        Dim carpetaPdf = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "PDF")
        ' Each file is paired with its last write time, so an overwritten file counts as a change
        ' as well as a new one.
        Dim antes = If(Directory.Exists(carpetaPdf), Directory.GetFiles(carpetaPdf).Select(Function(f) f & File.GetLastWriteTimeUtc(f).Ticks).ToArray(), {})
        Abrir()
        ' With no recipes, Print must show no dialog at all, not even the saved-path message.
        Respondiendo(Sub() Forma.BTPrint.PerformClick())
        Assert.Equal(antes, Directory.GetFiles(carpetaPdf).Select(Function(f) f & File.GetLastWriteTimeUtc(f).Ticks))
    End Sub

    <Fact>
    Public Sub UnaRecetaElegidaVaALaImpresora()
        Receta("PAN", "HORNO", "HARINA", "SAL")
        Receta("TARTA", "DULCE", "AZUCAR", "HUEVO")
        Abrir()
        Dim impreso As New List(Of String)
        Respondiendo(Sub()
                         ' Index 1 of the question is the one-recipe choice, which shows the grid
                         ' to pick from.
                         Forma.CBPregunta.SelectedIndex = 1
                         Assert.True(Forma.DGV.Visible)
                         ' Clicking the empty entry row first only brings the blank-row notice,
                         ' which the first OK answers.
                         ClicEnFila(Forma.DGV, Forma.DGV.NewRowIndex)
                         ClicEnFila(Forma.DGV, Array.IndexOf(Columna(Forma.DGV, 1), "TARTA"))
                         Forma.BTPrint.PerformClick()
                     End Sub, Pulsar("OK"), Imprimir(Function() Forma.RichTextBox1, impreso))
        Assert.Equal("This is the last blank row. No action will be taken.", Dialogos.First())
        RecetaImpresa(impreso.Single(), "TARTA", "DULCE", "AZUCAR", "HUEVO")
    End Sub
End Class
