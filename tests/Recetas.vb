Imports Formas = RecetasCulinarias_Mellavik.My.MyProject

' FILES > RECIPES MAINTENANCE.
Public Class Recetas
    Public Sub New()
        Preparar()
        ' Each test starts registered on trial day zero, with no recipes stored.
        Registrado(0)
    End Sub

    Private Shared ReadOnly Property Forma As RecetasCulinarias_Mellavik.Recipes
        Get
            ' This is read on each use, so it always names the Recipes form that the current test
            ' opened.
            Return Formas.Forms.Recipes
        End Get
    End Property

    Private Shared Sub Abrir(ParamArray respuestas() As Action(Of Form))
        DesdeMain(Function(m) m.RecipesMenuItem, respuestas)
    End Sub

    <Fact>
    Public Sub LaListaSeOrdenaPorNombreOCategoriaYSeFiltraAlEscribir()
        ' Recipes without ingredients are enough to test the list.
        Receta("PAN", "HORNO")
        Receta("ARROZ", "OLLA")
        Receta("TARTA", "DULCE")
        Abrir()
        EnPantalla(Sub()
                       ' While checked, the list follows the categories DULCE, HORNO, OLLA; once
                       ' cleared, the names in alphabetical order.
                       Assert.True(Forma.CheckBox2.Checked)
                       Assert.Equal({"TARTA", "PAN", "ARROZ"}, Columna(Forma.DGV, 1))
                       Forma.CheckBox2.Checked = False
                       Assert.Equal({"ARROZ", "PAN", "TARTA"}, Columna(Forma.DGV, 1))
                       Forma.TextBox1.Text = "TAR"
                       Assert.Equal({"TARTA"}, Columna(Forma.DGV, 1))
                       ' Lowercase oll still finds ARROZ through its category OLLA, so the filter
                       ' ignores case and looks at categories as well as names.
                       Forma.TextBox1.Text = "oll"
                       Assert.Equal({"ARROZ"}, Columna(Forma.DGV, 1))
                   End Sub)
    End Sub

    Private Shared Sub Cabecera()
        ' The times keep their four leading spaces, and the later check expects them stored
        ' exactly as typed.
        Forma.Tnombre.Text = "SOPA"
        Forma.cbCategoria.Text = "OLLA"
        Forma.Tautor.Text = "ANA"
        Forma.CBLaborTme.Text = "    10 M"
        Forma.Cooking.Text = "    20 M"
        Forma.CBTemperture.Text = "100°C 212°F"
        Forma.CBPersonas.Text = "2"
        Forma.TNotas.Text = "CALIENTE"
    End Sub

    Private Shared Sub Item(cantidad As String, medida As String, ingrediente As String)
        ' One ingredient line: open the entry, fill in quantity, measure and ingredient, then save
        ' it.
        Forma.BTAgregarIngrediente.PerformClick()
        Forma.TM_cantidad.Text = cantidad
        Forma.CBM_medida.Text = medida
        Forma.TM_ingrediente.Text = ingrediente
        Forma.BTGuardarModify.PerformClick()
    End Sub

    <Fact>
    Public Sub UnaRecetaNuevaSeGuardaConSusIngredientes()
        ' The form shows a message as it opens here, and each saved item shows one more; the same
        ' OK answers all of them.
        Dim vacia = Pulsar("OK")
        Abrir(vacia)
        Respondiendo(Sub()
                         Forma.BTRecetaN.PerformClick()
                         Cabecera()
                         Item("1", "LITRO", "AGUA")
                         Item("2", "TAZA", "ARROZ")
                     End Sub, vacia, vacia)
        Dim receta = Sql("SELECT id, nombre, categoria, autor, labortime, cooktime, temperatura, personas, notas FROM Recetas1").Single()
        ' The header is stored exactly as typed, spaces included; the id is skipped before
        ' comparing.
        Assert.Equal({"SOPA", "OLLA", "ANA", "    10 M", "    20 M", "100°C 212°F", "2", "CALIENTE"}, receta.Skip(1))
        Dim lineas = Sql("SELECT cantidad, medida, ingrediente, codigo, nombre FROM Recetas2 ORDER BY id")
        ' Each line repeats the recipe's name and holds the recipe's id, as text, in codigo.
        Assert.Equal({"1", "LITRO", "AGUA", receta(0).ToString(), "SOPA"}, lineas(0))
        Assert.Equal({"2", "TAZA", "ARROZ", receta(0).ToString(), "SOPA"}, lineas(1))
        EnPantalla(Sub()
                       Assert.Equal({"SOPA"}, Columna(Forma.DGV, 1))
                       ' Column 2 of the ingredient grid holds the ingredient.
                       Assert.Equal({"AGUA", "ARROZ"}, Columna(Forma.DGVRecipes, 2))
                   End Sub)
    End Sub

    <Fact>
    Public Sub NoSeGuardaUnItemVacioNiUnaRecetaConTiemposEnCero()
        Dim ok = Pulsar("OK")
        Abrir(ok)
        Respondiendo(Sub()
                         Forma.BTRecetaN.PerformClick()
                         Cabecera()
                         ' An item with every field empty is refused with Nothing To SAVE.
                         Item("", "", "")
                         ' With the labour time at 0 the recipe itself is refused, so this item
                         ' saves nothing either.
                         Forma.CBLaborTme.Text = "0"
                         Item("1", "LITRO", "AGUA")
                     End Sub, ok, ok, ok, ok, ok)
        Assert.Equal({"Nothing To SAVE", "Labor Time Or Cooking Time Or Temperature are empty"}, Dialogos.Where(Function(d) Not d.StartsWith("La tabla")))
        Assert.Empty(Sql("SELECT id FROM Recetas1"))
        Assert.Empty(Sql("SELECT id FROM Recetas2"))
    End Sub

    <Fact>
    Public Sub UnaRecetaSeAbreSeRenombraYSeCambiaUnIngrediente()
        Receta("PAN", "HORNO", "HARINA", "SAL")
        Dim id = Receta("TARTA", "DULCE", "AZUCAR", "HUEVO")
        ' TORTA is the name TARTA gets below; this recipe has no lines, another category and,
        ' next, another author.
        Dim otra = Receta("TORTA", "FRIO")
        ' LITRO comes first in the measure list, before the TAZA of the line that is changed.
        Sql("UPDATE Recetas2 SET medida = 'LITRO' WHERE ingrediente = 'SAL'")
        Sql("UPDATE Recetas1 SET autor = 'LUIS' WHERE id = @p0", otra)
        Abrir()
        Respondiendo(Sub()
                         ' Clicking the entry row while no recipe is open shows the notice and
                         ' keeps the delete button hidden.
                         ClicEnFila(Forma.DGV, Forma.DGV.NewRowIndex)
                         Assert.False(Forma.BTDeleteRecipe.Visible)
                         ClicEnFila(Forma.DGV, Array.IndexOf(Columna(Forma.DGV, 1), "TARTA"))
                         ' With a recipe open, the entry row brings the notice again and leaves
                         ' that recipe's fields as they were.
                         ClicEnFila(Forma.DGV, Forma.DGV.NewRowIndex)
                         Assert.Equal({"TARTA", "DULCE", "ANA", "NOTAS DE TARTA"}, {Forma.Tnombre.Text, Forma.cbCategoria.Text, Forma.Tautor.Text, Forma.TNotas.Text})
                         Assert.Equal({"AZUCAR", "HUEVO"}, Columna(Forma.DGVRecipes, 2))
                         Forma.Tnombre.Text = "TORTA"
                         Assert.True(Forma.btnGuardar.Visible)
                         ' Saving the renamed header changes only this recipe's row and the name
                         ' on its own lines.
                         Forma.btnGuardar.PerformClick()
                         ' Both TORTA rows now sort before PAN.
                         Assert.Equal({"TORTA", "TORTA", "PAN"}, Columna(Forma.DGV, 1))
                         Assert.Equal({"AZUCAR", "HUEVO"}, Columna(Forma.DGVRecipes, 2))

                         ' On the ingredient grid, the entry row brings the third notice and opens
                         ' no edit box.
                         ClicEnFila(Forma.DGVRecipes, Forma.DGVRecipes.NewRowIndex)
                         Assert.False(Forma.GBModify.Visible)
                         ' Row 1 is HUEVO, the second line, and its edit box shows it.
                         ClicEnFila(Forma.DGVRecipes, 1)
                         Assert.Equal("HUEVO", Forma.TM_ingrediente.Text)
                         Forma.TM_ingrediente.Text = "HUEVOS"
                         Forma.BTGuardarModify.PerformClick()
                         Assert.Equal({"AZUCAR", "HUEVOS"}, Columna(Forma.DGVRecipes, 2))
                     End Sub, Pulsar("OK"), Pulsar("OK"), Pulsar("OK"))
        Assert.Equal(Enumerable.Repeat("This is the last blank row. No action will be taken.", 3), Dialogos)
        ' The renamed recipe keeps its id.
        Assert.Equal({"TORTA"}, Sql("SELECT nombre FROM Recetas1 WHERE id = @p0", id).Single())
        ' The other recipe of the same name keeps its own header.
        Assert.Equal({"LUIS", "FRIO", "NOTAS DE TORTA"}, Sql("SELECT autor, categoria, notas FROM Recetas1 WHERE id = @p0", otra).Single())
        ' Sorted by codigo descending, then by id: TARTA's lines, now under TORTA, come before
        ' PAN's, and the edited line keeps TAZA although LITRO comes first in the measure list.
        Assert.Equal({"TORTA TAZA AZUCAR", "TORTA TAZA HUEVOS", "PAN TAZA HARINA", "PAN LITRO SAL"},
                     Sql("SELECT nombre || ' ' || medida || ' ' || ingrediente FROM Recetas2 ORDER BY codigo DESC, id").Select(Function(f) CStr(f(0))))
    End Sub

    <Fact>
    Public Sub SeBorraUnIngredienteYLuegoLaRecetaEnteraSiSeConfirma()
        Receta("PAN", "HORNO", "HARINA", "SAL")
        Dim id = Receta("TARTA", "DULCE", "AZUCAR", "HUEVO")
        Abrir()
        Respondiendo(Sub()
                         ' Opening TARTA fills the ingredient grid, where row 0 is AZUCAR.
                         ClicEnFila(Forma.DGV, Array.IndexOf(Columna(Forma.DGV, 1), "TARTA"))
                         ClicEnFila(Forma.DGVRecipes, 0)
                         ' Yes answers the confirmation, and only the AZUCAR line is deleted.
                         Forma.BTDeletoInModify.PerformClick()
                     End Sub, Pulsar("Yes"))
        Assert.Equal({"HUEVO"}, Sql("SELECT ingrediente FROM Recetas2 WHERE codigo = @p0", id.ToString()).Select(Function(f) f(0)))
        EnPantalla(Sub() Assert.Equal({"HUEVO"}, Columna(Forma.DGVRecipes, 2)))

        ' Answering No keeps both recipes.
        Respondiendo(Sub() Forma.BTDeleteRecipe.PerformClick(), Pulsar("No"))
        Assert.Equal(2, Sql("SELECT id FROM Recetas1").Count)
        ' Yes deletes TARTA's header and all its lines, while PAN's lines stay.
        Respondiendo(Sub() Forma.BTDeleteRecipe.PerformClick(), Pulsar("Yes"))
        Assert.Equal("Are you sure you Delete the Recipe TARTA", Dialogos.Last())
        Assert.Equal({"PAN"}, Sql("SELECT nombre FROM Recetas1").Select(Function(f) f(0)))
        Assert.Equal({"HARINA", "SAL"}, Sql("SELECT ingrediente FROM Recetas2").Select(Function(f) f(0)))
        EnPantalla(Sub() Assert.Equal({"PAN"}, Columna(Forma.DGV, 1)))
    End Sub

    <Fact>
    Public Sub ElBotonDeImprimirMandaLaRecetaAbiertaALaImpresora()
        Receta("PAN", "HORNO", "HARINA", "SAL")
        Receta("TARTA", "DULCE", "AZUCAR", "HUEVO")
        Abrir()
        Dim impreso As New List(Of String)
        Respondiendo(Sub()
                         ClicEnFila(Forma.DGV, Array.IndexOf(Columna(Forma.DGV, 1), "TARTA"))
                         ' BTPdf sends the open recipe to the print dialog, and the dialog's
                         ' answer keeps the text that would be printed.
                         Forma.BTPdf.PerformClick()
                     End Sub, Imprimir(Function() Forma.RichTextBox1, impreso))
        RecetaImpresa(impreso.Single(), "TARTA", "DULCE", "AZUCAR", "HUEVO")
    End Sub
End Class
