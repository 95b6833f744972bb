Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading.Thread
Imports Formas = RecetasCulinarias_Mellavik.My.MyProject

' Helpers of the tests: one Windows Forms thread, a fresh database and fresh forms for each test,
' and a user who answers the dialogs that the program opens.
Public Module Ayudas
    Private ReadOnly cola As New Concurrent.BlockingCollection(Of Action)
    Private hilo As Threading.Thread
    Public Carpeta As String
    ' The text of each dialog answered, in order.
    Public ReadOnly Dialogos As New List(Of String)

    ''' <summary>Runs accion on the one Windows Forms thread and waits for it.</summary>
    Public Sub EnPantalla(accion As Action)
        If CurrentThread Is hilo Then
            accion()
            Return
        End If
        If hilo Is Nothing Then
            hilo = New Threading.Thread(Sub()
                                  For Each paso In cola.GetConsumingEnumerable()
                                      paso()
                                  Next
                              End Sub) With {.IsBackground = True}
            hilo.SetApartmentState(Threading.ApartmentState.STA)
            hilo.Start()
        End If
        Dim fallo As ExceptionDispatchInfo = Nothing
        Using hecho As New Threading.ManualResetEventSlim()
            cola.Add(Sub()
                         Try
                             accion()
                             Application.DoEvents()
                         Catch ex As Exception
                             fallo = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             hecho.Set()
                         End Try
                     End Sub)
            If Not hecho.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("the forms thread did not answer")
        End Using
        fallo?.Throw()
    End Sub

    ''' <summary>A new folder and database, the program's globals as at a start, and no form made yet.</summary>
    Public Sub Preparar()
        EnPantalla(Sub()
                       For Each p In Formas.Forms.GetType().GetProperties()
                           p.SetValue(Formas.Forms, Nothing)
                       Next
                   End Sub)
        Carpeta = Path.Combine(Path.GetTempPath(), "recetas-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        dbPath = Path.Combine(Carpeta, "MisRecetas.sqlite")
        idioma = "US" : Clave1 = Nothing : Clave2 = Nothing : Fecha = Nothing : Usuario = Nothing : Mail = Nothing
        Digitar123 = 0 : SW_Ex1 = 0 : SW_Ex2 = 0 : M_id1 = 0 : M_id2 = Nothing
        Dialogos.Clear()
    End Sub

    ''' <summary>The program's tables, with an owner and a mail stored and the trial started dias ago.</summary>
    Public Sub Registrado(dias As Integer)
        TMain()
        Sql("UPDATE Setup SET fecha = @p0, owner = 'ANA PEREZ', mail = 'ana@example.com' WHERE id = 1", Now.AddDays(-dias).ToString("MM/dd/yyyy"))
    End Sub

    ''' <summary>A recipe stored as the program stores it: its Recetas1 row, and a Recetas2 line (2 TAZA) for
    ''' each ingredient, with codigo equal to the recipe's id.</summary>
    Public Function Receta(nombre As String, categoria As String, ParamArray ingredientes() As String) As Long
        Sql("INSERT INTO Recetas1 (nombre, categoria, autor, labortime, cooktime, temperatura, personas, notas) VALUES (@p0, @p1, 'ANA', '    20 M', '    40 M', '180°C 356°F', '4', @p2)", nombre, categoria, "NOTAS DE " & nombre)
        Dim id = CLng(Sql("SELECT MAX(id) FROM Recetas1").Single()(0))
        For Each ingrediente In ingredientes
            Sql("INSERT INTO Recetas2 (nombre, categoria, autor, cantidad, medida, ingrediente, comentario, codigo) VALUES (@p0, @p1, 'ANA', '2', 'TAZA', @p2, 'FINO', @p3)", nombre, categoria, ingrediente, id.ToString())
        Next
        Return id
    End Function

    ''' <summary>A left click at the middle of the header of row fila of a grid, as Mono delivers it to the grid.</summary>
    Public Sub ClicEnFila(grilla As DataGridView, fila As Integer)
        Dim celda = grilla.GetCellDisplayRectangle(-1, fila, False)
        ClicEn(grilla, celda.X + celda.Width \ 2, celda.Y + celda.Height \ 2)
    End Sub

    ''' <summary>A left click at (x, y) of a control, as Mono delivers it to the control's own mouse handling.</summary>
    Public Sub ClicEn(control As Control, x As Integer, y As Integer)
        Dim raton As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        For Each metodo In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(Control).GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {raton})
        Next
    End Sub

    ''' <summary>The values of one column of a grid, its entry row left out.</summary>
    Public Function Columna(grilla As DataGridView, col As Integer) As String()
        Return grilla.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(col).Value)).ToArray()
    End Function

    ''' <summary>Runs sql with @p0, @p1... taken from valores; returns the rows read.</summary>
    Public Function Sql(consulta As String, ParamArray valores() As Object) As List(Of Object())
        Dim filas As New List(Of Object())
        Using cn As New SQLiteConnection("Data Source=" & dbPath & ";Version=3;")
            cn.Open()
            Using cmd As New SQLiteCommand(consulta, cn)
                For i = 0 To valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                Using lector = cmd.ExecuteReader()
                    While lector.Read()
                        Dim fila(lector.FieldCount - 1) As Object
                        lector.GetValues(fila)
                        filas.Add(fila)
                    End While
                End Using
            End Using
        End Using
        Return filas
    End Function

    ''' <summary>
    ''' Runs accion on the forms thread; each dialog that opens meanwhile is answered by the next of
    ''' respuestas, and its text is added to Dialogos. A dialog with no answer left is closed and
    ''' fails the test.
    ''' </summary>
    Public Sub Respondiendo(accion As Action, ParamArray respuestas() As Action(Of Form))
        Dim pendientes As New Queue(Of Action(Of Form))(respuestas)
        Dim vistos As New HashSet(Of Form)
        Dim sobrante As String = Nothing
        EnPantalla(Sub()
                       Using reloj As New Timer With {.Interval = 100}
                           AddHandler reloj.Tick,
                               Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Modal OrElse Not f.Visible OrElse Not vistos.Add(f) Then Continue For
                                       Dim campo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       Dialogos.Add(If(campo Is Nothing, f.Text, CStr(campo.GetValue(f))))
                                       If pendientes.Count = 0 Then
                                           sobrante = Dialogos.Last()
                                           f.Close()
                                       Else
                                           pendientes.Dequeue()(f)
                                       End If
                                   Next
                               End Sub
                           reloj.Start()
                           accion()
                       End Using
                   End Sub)
        Assert.True(sobrante Is Nothing, "unexpected dialog: " & sobrante)
        Assert.True(pendientes.Count = 0, "a dialog expected did not open; seen: " & String.Join(" | ", Dialogos))
    End Sub

    ''' <summary>Shows Main and clicks one of its menu items, as the user opens a form.</summary>
    Public Sub DesdeMain(item As Func(Of RecetasCulinarias_Mellavik.Main, ToolStripMenuItem), ParamArray respuestas() As Action(Of Form))
        Respondiendo(Sub()
                         Formas.Forms.Main.Show()
                         item(Formas.Forms.Main).PerformClick()
                     End Sub, respuestas)
    End Sub

    ''' <summary>The answer that clicks the dialog's button whose text is texto.</summary>
    Public Function Pulsar(texto As String) As Action(Of Form)
        Return Sub(f) Boton(f, texto).PerformClick()
    End Function

    ''' <summary>The answer that types ruta as the file name of a file dialog and clicks Open.</summary>
    Public Function Elegir(ruta As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = ruta
                   Boton(f, "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>The answer to a print dialog: keeps what caja holds then, which is what the form prints, and clicks OK.</summary>
    Public Function Imprimir(caja As Func(Of RichTextBox), impreso As List(Of String)) As Action(Of Form)
        Return Sub(f)
                   impreso.Add(caja().Text)
                   Pulsar("OK")(f)
               End Sub
    End Function

    ''' <summary>Asserts that a printed recipe holds its header, times, two lines and notes (as made by Receta).</summary>
    Public Sub RecetaImpresa(texto As String, nombre As String, categoria As String, ingrediente1 As String, ingrediente2 As String)
        Assert.StartsWith(nombre & vbLf & categoria & vbLf & "ANA" & vbLf & "Preparation:(20 M)  Cooking:(40 M)  Temperature:(180°C 356°F)  Peoples:(4)", texto.Replace(vbCr, ""))
        Assert.Contains("2" & vbTab & "TAZA " & ingrediente1 & " FINO", texto)
        Assert.Contains("2" & vbTab & "TAZA " & ingrediente2 & " FINO", texto)
        Assert.EndsWith("NOTAS DE " & nombre, texto)
    End Sub

    ''' <summary>A mouse click on a control that has no PerformClick, such as a PictureBox.</summary>
    Public Sub Clic(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Function Boton(raiz As Control, texto As String) As Button
        For Each c As Control In raiz.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "").Equals(texto, StringComparison.OrdinalIgnoreCase) Then Return c
            Dim hallado = Boton(c, texto)
            If hallado IsNot Nothing Then Return hallado
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs accion inside a message loop of the forms thread, as in the running program; True when
    ''' accion ends that loop within a few seconds.
    ''' </summary>
    Public Function TerminaElBucle(accion As Action) As Boolean
        Dim termino = True
        EnPantalla(Sub()
                       Using inicio As New Timer With {.Interval = 50}, guardia As New Timer With {.Interval = 8000}
                           AddHandler inicio.Tick, Sub()
                                                       inicio.Stop()
                                                       accion()
                                                   End Sub
                           AddHandler guardia.Tick, Sub()
                                                        termino = False
                                                        Application.ExitThread()
                                                    End Sub
                           inicio.Start()
                           guardia.Start()
                           Application.Run()
                       End Using
                       ' Mono's Application.Exit leaves a quit message behind; one more loop takes it.
                       Using resto As New Timer With {.Interval = 50}
                           AddHandler resto.Tick, Sub() Application.ExitThread()
                           resto.Start()
                           Application.Run()
                       End Using
                   End Sub)
        Return termino
    End Function
End Module
