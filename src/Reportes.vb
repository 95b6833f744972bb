' Lists recipes from table Recetas1 and prints them, either one at a time on a printer or all
' together into a PDF file under Documents\PDF. Choosing the all-recipes entry in CBPregunta loads
' the list into a hidden DGV, and the print button then walks every recipe: it copies its fields
' into the edit controls, queries its ingredients from Recetas2 into DGVRecipes, lays out a sheet
' in RichTextBox1 with ImprimirReceta and adds that text to the PDF. Choosing the single entry
' shows DGV, where a row header click loads that recipe and its ingredients, and the print button
' sends the sheet to a printer. The methods share the conn field, the doc field, the global M_
' variables and the edit controls, and the ingredient queries take their name, category and author
' from those controls. The load handler must set filePath before any PDF is written.
Imports System.Data.SQLite
Imports System.IO
Imports Document = iTextSharp.text.Document
Imports Paragraph = iTextSharp.text.Paragraph
Imports PdfWriter = iTextSharp.text.pdf.PdfWriter

Public Class Reportes

    ''' <summary>
    ''' One connection shared by LlenarDGV, Llenarreceta and rutinaimpresion; each of them opens it
    ''' and closes it in its Finally, so it is closed again between calls.
    ''' </summary>
    Dim conn As SQLiteConnection = New SQLiteConnection("Data Source=" & dbPath & ";Version=3;UseUTF8Encoding=True;")
    ''' <summary>
    ''' Replaced with a new Document on each PDF run; ImprimirReceta adds one paragraph per recipe
    ''' to it while the all-recipes entry is selected.
    ''' </summary>
    Private doc As New Document()
    ''' <summary>
    ''' Set once in the load handler; filePath is the copy that the PDF writer uses.
    ''' </summary>
    Dim path As String
    Dim filePath As String

    Private Sub Reportes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Generar el nombre del archivo PDF con la fecha y hora actual
        Dim fechaHoraActual As String = DateTime.Now.ToString("MMddyyyyHHmmss")
        ' The stamp is two-digit month, day, four-digit year, then 24-hour hour, minute and
        ' second, 14 digits with no separators, so the name is Documents\PDF\Mr followed by those
        ' digits and .pdf. It is fixed at load, so every PDF run in the same form session writes
        ' to the same name.
        path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PDF\" & "Mr" & fechaHoraActual & ".pdf"

        ' Verificar si la carpeta existe, de lo contrario, crearla
        Dim folderPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PDF"
        ' The folder must exist before the FileStream in rutinaimpresion is created, because
        ' FileMode.Create makes the file but not missing folders.
        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If

        filePath = path

        Label1.Text = CI("PRINT", "IMPRIMIR")
        BTPrint.Text = CI("Print", "Imprimir")
        ' Runs last, because selecting the first item raises CBPregunta_SelectedIndexChanged,
        ' which loads the recipe list.
        LlenarComboBoxManualmente()
    End Sub
    Private Sub LlenarComboBoxManualmente()
        ' Item order matters: index 0 is the all-recipes entry, index 1 the single-recipe entry,
        ' and the handlers compare the combo text against both spellings of each.
        CBPregunta.Items.Add(CI("ALL", "TODOS"))
        CBPregunta.Items.Add(CI("SELECT ONE", "SELECCIONA UNA"))
        ' Moving from no selection to index 0 raises SelectedIndexChanged, so LlenarDGV runs
        ' during load while DGV stays hidden.
        CBPregunta.SelectedIndex = 0
    End Sub
    Private Sub DGV_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DGV.CellPainting
        ' Row and column index both -1 is the top-left corner header cell. The image is drawn at
        ' the size of PictureBox1, not of the cell, starting at the cell's corner.
        If e.ColumnIndex = -1 AndAlso e.RowIndex = -1 Then
            Dim cellBounds As Rectangle = e.CellBounds
            Dim pictureBoxWidth As Integer = PictureBox1.Width
            Dim pictureBoxHeight As Integer = PictureBox1.Height

            Dim pictureBoxRect As New Rectangle(cellBounds.X, cellBounds.Y, pictureBoxWidth, pictureBoxHeight)

            ' Limpiar el fondo de la celda ocupada por la imagen
            Using backgroundBrush As New SolidBrush(Color.White) ' Cambia el color según tus necesidades
                e.Graphics.FillRectangle(backgroundBrush, pictureBoxRect)
            End Using

            ' Dibuja la imagen en la celda del encabezado
            e.Graphics.DrawImage(PictureBox1.Image, pictureBoxRect)

            ' Without this the grid would paint its default corner header over the image.
            e.Handled = True ' Indica que el evento de pintura ha sido manejado
        End If
    End Sub

    Private Sub CBPregunta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBPregunta.SelectedIndexChanged

        ' Each branch accepts both spellings, so it matches whichever text the combo holds.
        If CBPregunta.Text = "ALL" Or CBPregunta.Text = "TODOS" Then
            DGV.Visible = False

            ' In all-recipes mode the list is hidden, so the print button takes the spot the grid
            ' would use; the list is still reloaded here.
            BTPrint.Location = New Point(262, 63)
            LlenarDGV()

        ElseIf CBPregunta.Text = "SELECT ONE" Or CBPregunta.Text = "SELECCIONA UNA" Then
            ' In single mode the grid sits at 262,63 and the button moves to 582,63 beside it. The
            ' grid keeps the rows loaded when the all-recipes entry was last selected.
            BTPrint.Location = New Point(582, 63)
            DGV.Visible = True
            DGV.Location = New Point(262, 63)
        End If

    End Sub
    ''' <summary>
    ''' Binds all recipes, sorted by name, to DGV through columns built by hand. AutoGenerateColumns
    ''' is off, so only the nine columns added here appear, and their order fixes the indexes 0 to 8
    ''' that DGV_RowHeaderMouseClick reads.
    ''' </summary>
    Sub LlenarDGV()
        Dim CONSULTA As String = ""
        Try

            ' The binding is cleared before the columns are removed and rebuilt.
            DGV.DataSource = Nothing
            CONSULTA = "Select * from Recetas1  ORDER BY nombre"
            conn.Open()
            Dim dad As SQLite.SQLiteDataAdapter = New SQLiteDataAdapter(CONSULTA, conn)
            Dim dts As DataSet = New DataSet()
            Dim dv As DataView = New DataView()
            DGV.AutoGenerateColumns = False
            DGV.Columns.Clear()
            DGV.Columns.Add("id", CI("Code", "Codigo"))
            DGV.Columns.Add("nombre", CI("Name", "Nombre"))
            DGV.Columns.Add("categoria", CI("Category", "Categoria"))
            DGV.Columns.Add("autor", CI("Author", "Autor"))
            DGV.Columns.Add("labortime", CI("LaborT", "LaborT"))
            DGV.Columns.Add("cooktime", CI("CookT", "CocionT"))
            DGV.Columns.Add("temperatura", CI("Temp", "Temp"))
            DGV.Columns.Add("notas", CI("Notes", "Notas"))
            DGV.Columns.Add("personas", CI("Peoples", "Personas"))

            ' DataPropertyName ties each column to the query column of the same name; a name the
            ' query lacks leaves that column empty.
            DGV.Columns(0).DataPropertyName = "id"
            DGV.Columns(1).DataPropertyName = "nombre"
            DGV.Columns(2).DataPropertyName = "categoria"
            DGV.Columns(3).DataPropertyName = "autor"
            DGV.Columns(4).DataPropertyName = "labortime"
            DGV.Columns(5).DataPropertyName = "cooktime"
            DGV.Columns(6).DataPropertyName = "temperatura"
            DGV.Columns(7).DataPropertyName = "notas"
            DGV.Columns(8).DataPropertyName = "personas"

            ' The grid is bound first to the table and then to dv, a view over that same table;
            ' the second binding is the one that stays.
            dad.Fill(dts)
            dv.Table = dts.Tables(0)
            DGV.DataSource = dts.Tables(0)

            DGV.DataSource = dv

            DGV.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            DGV.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

            With DGV
                ' Width is 30 percent of the grid width, e.g. a 600 px grid gives a 180 px name
                ' column.
                .Columns(1).Width = DGV.Width * 0.3 'Nombre
                ' Only the name stays visible; the hidden columns still hold their values for the
                ' row header handler.
                .Columns(0).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).Visible = False
                .Columns(8).Visible = False

            End With
        Catch ex As Exception
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
            ' Errors are shown with the -Error DG- suffix and the grid is left unbound.
            MessageBox.Show(ex.Message & "-Error DG-")
        Finally
            conn.Close()
        End Try
    End Sub
    Private Sub DGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellContentClick

    End Sub
    Private Sub DGV_MouseClick(sender As Object, e As MouseEventArgs) Handles DGV.MouseClick
        ClicEnEncabezadoDeFila(DGV, e, AddressOf DGV_RowHeaderMouseClick)
    End Sub

    ''' <summary>
    ''' Copies the clicked recipe into the M_ variables and the edit controls, then loads its
    ''' ingredients. The blank new row at the end is rejected with a message.
    ''' </summary>
    Private Sub DGV_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.RowHeaderMouseClick
        Dim lastRowIndex As Integer = DGV.Rows.Count - 1
        If e.RowIndex = lastRowIndex AndAlso DGV.Rows(e.RowIndex).IsNewRow Then
            ' Es la última fila en blanco, por lo tanto, no hace nada
            MessageBox.Show(CI("This is the last blank row. No action will be taken.", "Esta es la última fila en blanco. No se realizará ninguna acción."))
            Return
        End If
        Dim fila As Integer
        ' fila is RowCount - 1, so with one recipe plus the blank new row RowCount is 2 and fila
        ' is 1, which passes the test; with a single row and no new row fila is 0 and the else
        ' message appears.
        fila = DGV.RowCount - 1

        If fila > 0 Then
            SW_Ex1 = 1

            ' Values are read from CurrentRow by the column indexes LlenarDGV created: 0 id, 1
            ' nombre, 2 categoria, 3 autor, 4 labortime, 5 cooktime, 6 temperatura, 7 notas, 8
            ' personas.
            M_id1 = DGV.Item(0, DGV.CurrentRow.Index).Value
            M_nombre = DGV.Item(1, DGV.CurrentRow.Index).Value
            M_categoria = DGV.Item(2, DGV.CurrentRow.Index).Value
            M_autor = DGV.Item(3, DGV.CurrentRow.Index).Value
            M_codigo = M_id1.ToString
            M_labortime = DGV.Item(4, DGV.CurrentRow.Index).Value
            M_cooktime = DGV.Item(5, DGV.CurrentRow.Index).Value
            M_temperatura = DGV.Item(6, DGV.CurrentRow.Index).Value
            M_notas = DGV.Item(7, DGV.CurrentRow.Index).Value
            M_personas = DGV.Item(8, DGV.CurrentRow.Index).Value

            ' Llenarreceta takes its name, category and author parameters from these controls, so
            ' they must be filled before it is called.
            Tnombre.Text = M_nombre
            CBCategoria.Text = M_categoria
            Tautor.Text = M_autor

            CBLaborTme.Text = M_labortime
            Cooking.Text = M_cooktime
            CBTemperture.Text = M_temperatura
            CBPersonas.Text = M_personas
            TNotas.Text = M_notas
            Llenarreceta()
        Else
            MessageBox.Show(CI("Nothing to show", "Nada para mostrar"))
        End If

    End Sub
    ''' <summary>
    ''' Loads the ingredients of one recipe from Recetas2 into DGVRecipes, sorted by id. A row
    ''' matches only when name, category and author equal the control texts and codigo equals M_id1
    ''' as text, e.g. recipe id 42 matches codigo "42".
    ''' </summary>
    Sub Llenarreceta()
        Dim CONSULTA As String = ""
        Try

            DGVRecipes.DataSource = Nothing
            CONSULTA = "Select * from Recetas2 where " & "nombre" & " = @nombre " &
                "and " & "categoria" & " = @categoria " &
                  "and " & "autor" & "=@autor " &
                    "and " & "codigo" & "=@codigo " &
                    " ORDER BY id"
            conn.Open()
            Dim comando As New SQLiteCommand(CONSULTA, conn)
            ' The values travel as command parameters, so quotes in a name or author do not change
            ' the SQL text.
            comando.Parameters.AddWithValue("@nombre", Tnombre.Text)
            comando.Parameters.AddWithValue("@categoria", CBCategoria.Text)
            comando.Parameters.AddWithValue("@autor", Tautor.Text)
            comando.Parameters.AddWithValue("@codigo", CStr(M_id1))
            Dim dad As SQLite.SQLiteDataAdapter = New SQLiteDataAdapter(comando)
            Dim dts As DataSet = New DataSet()
            Dim dv As DataView = New DataView()
            DGVRecipes.AutoGenerateColumns = False
            DGVRecipes.Columns.Clear()

            ' Column order 0 cantidad, 1 medida, 2 ingrediente, 3 comentario, 4 estatus is what
            ' LlenarRichTextBoxConFormato relies on when it prints columns 0 to 3.
            DGVRecipes.Columns.Add("cantidad", CI("Amount", "Cantidad"))
            DGVRecipes.Columns.Add("medida", CI("Measure", "Medida"))
            DGVRecipes.Columns.Add("ingrediente", CI("Ingredent", "Ingrediente"))
            DGVRecipes.Columns.Add("comentario", CI("Comment", "Comentario"))
            DGVRecipes.Columns.Add("estatus", CI("Estatus", "Estado"))
            DGVRecipes.Columns.Add("id", CI("Id", "Id"))
            DGVRecipes.Columns.Add("codigo", CI("Codigo", "Codigo"))

            DGVRecipes.Columns(0).DataPropertyName = "cantidad"
            DGVRecipes.Columns(1).DataPropertyName = "medida"
            DGVRecipes.Columns(2).DataPropertyName = "ingrediente"
            DGVRecipes.Columns(3).DataPropertyName = "comentario"
            DGVRecipes.Columns(4).DataPropertyName = "estatus"
            DGVRecipes.Columns(5).DataPropertyName = "id"
            DGVRecipes.Columns(6).DataPropertyName = "codigo"

            dad.Fill(dts)
            dv.Table = dts.Tables(0)
            DGVRecipes.DataSource = dts.Tables(0)

            DGVRecipes.DataSource = dv

            DGVRecipes.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            DGVRecipes.DefaultCellStyle.Font = New Font("Arial Narrow", 8)

            With DGVRecipes

                ' On an 800 px grid amount and measure get 56 px each, ingredient 240 px and
                ' status 40 px, while the comment column fills what remains.
                .Columns(0).Width = DGVRecipes.Width * 0.07 'cantidad
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(0).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                .Columns(1).Width = DGVRecipes.Width * 0.07 'medida
                .Columns(1).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                .Columns(2).Width = DGVRecipes.Width * 0.3 'ingrediente
                .Columns(2).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .Columns(3).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                .Columns(4).Width = DGVRecipes.Width * 0.05 'estatus
                .Columns(4).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                .Columns(5).Visible = False
                .Columns(6).Visible = False


            End With

        Catch ex As Exception
            ' Unlike LlenarDGV nothing is closed here; the Finally closes conn.
            MessageBox.Show(ex.Message & "-Error DG-")
        Finally
            conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The all-recipes mode writes a PDF; the single mode prints the recipe now in the controls.
    ''' </summary>
    Private Sub BTPrint_Click(sender As Object, e As EventArgs) Handles BTPrint.Click
        If CBPregunta.Text = "ALL" Or CBPregunta.Text = "TODOS" Then

            rutinaimpresion()
        Else

            ImprimirReceta()
        End If

    End Sub
    ''' <summary>
    ''' Writes every recipe in Recetas1 to one PDF, one page per recipe. For each row it fills the
    ''' controls, loads the ingredients into DGVRecipes, clears RichTextBox1 and calls
    ''' ImprimirReceta, which adds the sheet text to doc because the all-recipes entry is selected.
    ''' </summary>
    Sub rutinaimpresion()
        Dim consulta As String = "Select * from Recetas1 "

        Using connection As New SQLiteConnection(connectionString)

            Using comando As New SQLiteCommand(consulta, conn) 'Metodo SQLiteCommand

                Try
                    ' conn stays open for the whole loop, so the ingredient query below runs on it
                    ' without opening it again.
                    conn.Open()


                    ' Ejecuta la consulta y obtiene los resultados
                    Dim adapter As New SQLiteDataAdapter(comando)
                    Dim dataSet As New DataSet()
                    adapter.Fill(dataSet, "Tabla")
                    Dim dataTable As DataTable = dataSet.Tables("Tabla")

                    ' Verifica si la recuperación fue exitosa y si se obtuvieron filas
                    If dataTable IsNot Nothing AndAlso dataTable.Rows.Count > 0 Then

                        ' Crear un documento PDF usando iTextSharp
                        doc = New Document()
                        ' FileMode.Create replaces a file of the same name, so a second run in the
                        ' same session overwrites the first PDF.
                        PdfWriter.GetInstance(doc, New FileStream(filePath, FileMode.Create))
                        doc.Open()

                    End If

                    ' With no recipes the loop does nothing and doc is never opened, so no path is
                    ' shown.
                    For Each row As DataRow In dataTable.Rows
                        ' A null value in any of these columns makes CInt or CStr throw, which
                        ' ends the loop and reaches the outer Catch.
                        M_id1 = CInt(row("id"))
                        M_nombre = CStr(row("nombre"))
                        M_categoria = CStr(row("categoria"))
                        M_autor = CStr(row("autor"))
                        M_codigo = M_id1.ToString()
                        M_labortime = CStr(row("labortime"))
                        M_cooktime = CStr(row("cooktime"))
                        M_temperatura = CStr(row("temperatura"))
                        M_personas = CStr(row("personas"))
                        M_notas = CStr(row("notas"))
                        ' The controls are set because both the ingredient query below and
                        ' ImprimirReceta read their values from them, not from the
                        ' M_ variables.
                        Tnombre.Text = M_nombre
                        CBCategoria.Text = M_categoria
                        Tautor.Text = M_autor
                        CBLaborTme.Text = M_labortime
                        Cooking.Text = M_cooktime
                        CBTemperture.Text = M_temperatura
                        CBPersonas.Text = M_personas
                        TNotas.Text = M_notas

                        Dim consultaReceta As String = ""
                        ' An ingredient query error is reported for that recipe only; the loop
                        ' goes on and ImprimirReceta still runs with whatever DGVRecipes holds.
                        Try

                            DGVRecipes.DataSource = Nothing
                            consultaReceta = "Select * from Recetas2 where " & "nombre" & " = @nombre " &
                "and " & "categoria" & " = @categoria " &
                  "and " & "autor" & "=@autor " &
                    "and " & "codigo" & "=@codigo " &
                    " ORDER BY id"
                            ' Same query as Llenarreceta, but without opening or closing conn,
                            ' which must remain open for the rest of the loop.
                            Dim comandoReceta As New SQLiteCommand(consultaReceta, conn)
                            comandoReceta.Parameters.AddWithValue("@nombre", Tnombre.Text)
                            comandoReceta.Parameters.AddWithValue("@categoria", CBCategoria.Text)
                            comandoReceta.Parameters.AddWithValue("@autor", Tautor.Text)
                            comandoReceta.Parameters.AddWithValue("@codigo", CStr(M_id1))
                            Dim dad As SQLite.SQLiteDataAdapter = New SQLiteDataAdapter(comandoReceta)
                            Dim dts As DataSet = New DataSet()
                            Dim dv As DataView = New DataView()
                            DGVRecipes.AutoGenerateColumns = False
                            DGVRecipes.Columns.Clear()

                            DGVRecipes.Columns.Add("cantidad", CI("Amount", "Cantidad"))
                            DGVRecipes.Columns.Add("medida", CI("Measure", "Medida"))
                            DGVRecipes.Columns.Add("ingrediente", CI("Ingredent", "Ingrediente"))
                            DGVRecipes.Columns.Add("comentario", CI("Comment", "Comentario"))
                            DGVRecipes.Columns.Add("estatus", CI("Estatus", "Estado"))
                            DGVRecipes.Columns.Add("id", CI("Id", "Id"))
                            DGVRecipes.Columns.Add("codigo", CI("Codigo", "Codigo"))

                            DGVRecipes.Columns(0).DataPropertyName = "cantidad"
                            DGVRecipes.Columns(1).DataPropertyName = "medida"
                            DGVRecipes.Columns(2).DataPropertyName = "ingrediente"
                            DGVRecipes.Columns(3).DataPropertyName = "comentario"
                            DGVRecipes.Columns(4).DataPropertyName = "estatus"
                            DGVRecipes.Columns(5).DataPropertyName = "id"
                            DGVRecipes.Columns(6).DataPropertyName = "codigo"

                            dad.Fill(dts)
                            dv.Table = dts.Tables(0)
                            DGVRecipes.DataSource = dts.Tables(0)

                            DGVRecipes.DataSource = dv

                            DGVRecipes.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                            DGVRecipes.DefaultCellStyle.Font = New Font("Arial Narrow", 8)

                            With DGVRecipes

                                .Columns(0).Width = DGVRecipes.Width * 0.07 'cantidad
                                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                .Columns(0).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                                .Columns(1).Width = DGVRecipes.Width * 0.07 'medida
                                .Columns(1).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                                .Columns(2).Width = DGVRecipes.Width * 0.3 'ingrediente
                                .Columns(2).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                                .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                                .Columns(3).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                                .Columns(4).Width = DGVRecipes.Width * 0.05 'estatus
                                .Columns(4).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                                .Columns(5).Visible = False
                                .Columns(6).Visible = False


                            End With

                        Catch ex As Exception
                            MessageBox.Show(ex.Message & "-Error DG-")
                        End Try

                        ' Agrega la lógica de formateo aquí, por ejemplo, el método para llenar el TextBox con formato
                        RichTextBox1.Clear()

                        'esta rutina llena el Richtextbox para imprimir
                        ImprimirReceta()
                        ' Agregar una página en blanco después de cada receta
                        doc.NewPage()
                    Next
                    ' The path is shown only when recipes were written and the file is complete.
                    If doc.IsOpen() Then
                        ' Closing the document finishes the PDF file.
                        doc.Close()
                        MessageBox.Show(CI("File Save AS: " & filePath, "Archivo fué Guardado en: " & filePath))
                    End If

                Catch ex As Exception
                    ' Maneja el error de manera adecuada, por ejemplo, mostrando un mensaje al usuario
                    MessageBox.Show("Error al recuperar datos: " & ex.Message)
                Finally
                    ' Cerrar la conexión y el documento PDF
                    conn.Close()
                    ' After an error this closes what was written so far; no path is shown then.
                    doc.Close()

                End Try
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Lays out the recipe now held in the controls and in DGVRecipes as formatted text in
    ''' RichTextBox1: name, category, author, times line, ingredient list and notes. In single mode
    ''' the text is sent to the printer; in all-recipes mode its plain text becomes one Paragraph in
    ''' doc.
    ''' </summary>
    Private Sub ImprimirReceta()


        ' Definir las dimensiones del RichTextBox personalizado
        Dim ancho As Integer = 518 ' Ajusta este valor según tus necesidades
        ' The box is set to 518 by 672 px before it is centered, since centering uses its size.
        Dim alto As Integer = 672 ' Ajusta este valor según tus necesidades

        ' Establecer el tamaño del RichTextBox
        RichTextBox1.Size = New Size(ancho, alto)
        ' Llama al método para centrar el RichTextBox
        CentrarRichTextBoxEnPantalla()

        ' Captura los datos desde tus controles o variables
        Dim nombre As String = Tnombre.Text
        Dim categoria As String = CBCategoria.Text
        Dim autor As String = Tautor.Text
        Dim notas As String = TNotas.Text

        ' Limpia el RichTextBox
        RichTextBox1.Clear()


        ' Configura el formato para los datos (estos son ejemplos, personalízalos según tus preferencias)
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left

        ' Agrega los datos al RichTextBox con formato personalizado
        RichTextBox1.SelectionFont = New Font("Arial", 12, FontStyle.Bold)
        RichTextBox1.AppendText(nombre & vbCrLf)
        RichTextBox1.SelectionFont = New Font("Arial", 10, FontStyle.Regular)
        RichTextBox1.AppendText(categoria & vbCrLf)

        ' The author follows the category in the same 10 pt font.
        RichTextBox1.AppendText(autor)
        RichTextBox1.SelectionFont = New Font("Arial", 10, FontStyle.Regular)
        RichTextBox1.AppendText(vbCrLf)
        ' Each value is trimmed and wrapped in parentheses after its label, e.g. a labor time of "
        ' 30 " appears as (30).
        RichTextBox1.AppendText(CI("Preparation:(", "Preparacion:(") & Trim(CBLaborTme.Text) &
        CI(")  Cooking:(", ")  Coccion:(") & Trim(Cooking.Text) &
        CI(")  Temperature:(", ")  Temperatura:(") & Trim(CBTemperture.Text) &
        CI(")  Peoples:(", ")  Personas:(") & Trim(CBPersonas.Text) & ")" & vbCrLf)

        RichTextBox1.AppendText(vbCrLf)
        ' Alinea a la izquierda los datos agregados
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left

        RichTextBox1.SelectionFont = New Font("Arial", 9, FontStyle.Bold)
        ' The heading uses 9 pt bold and the ingredient lines follow it.
        RichTextBox1.AppendText("INGREDIENTES" & vbCrLf)
        RichTextBox1.AppendText(vbCrLf)

        ' Dibuja un borde alrededor del RichTextBox
        Dim margin As Integer = 10 ' Puedes ajustar este margen según tus necesidades
        ' With a 10 px margin on a 518 by 672 box the rectangle is 10,10,498,652. Lines drawn
        ' through CreateGraphics exist only on the screen surface until the control repaints; they
        ' are not part of the text, so neither the printout nor the PDF carries them.
        Dim borderRectangle As New Rectangle(margin, margin, RichTextBox1.Width - 2 * margin, RichTextBox1.Height - 2 * margin)
        Dim pen As New Pen(Color.Black, 2)
        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        Using g As Graphics = RichTextBox1.CreateGraphics()
            g.DrawRectangle(pen, borderRectangle)
        End Using


        ' Mueve el cursor al final del texto actual antes de agregar más líneas
        RichTextBox1.SelectionStart = RichTextBox1.TextLength
        ' The cursor goes to the end so that the 10 pt font applies to the ingredient lines.
        RichTextBox1.SelectionFont = New Font("Arial", 10)

        'esta rutina llena la Grilla
        LlenarRichTextBoxConFormato()

        ' Contenido adicional después de las primeras líneas
        RichTextBox1.SelectionStart = RichTextBox1.TextLength
        ' AppendText always adds at the end, even though LlenarRichTextBoxConFormato left the
        ' cursor at position 0.
        RichTextBox1.AppendText(vbCrLf & vbCrLf & "NOTA: ")
        RichTextBox1.AppendText(vbCrLf)
        RichTextBox1.AppendText(vbCrLf)
        ' Moving the cursor to the end first makes the 9 pt font apply to the notes only, not to
        ' earlier text.
        RichTextBox1.SelectionStart = RichTextBox1.TextLength
        RichTextBox1.SelectionFont = New Font("Arial", 9)


        RichTextBox1.AppendText(notas)


        'rutinas para imprimir
        If CBPregunta.Text = "SELECT ONE" Or CBPregunta.Text = "SELECCIONA UNA" Then

            ' Only the single-recipe mode reaches the printer.
            ImprimirRichTextBox()

        ElseIf CBPregunta.Text = "ALL" Or CBPregunta.Text = "TODOS" Then

            ' Only the plain text goes into the PDF; fonts, sizes and indents in the box are lost.
            Dim documentContent As String = RichTextBox1.Text
            doc.Add(New Paragraph(documentContent))

        End If
        RichTextBox1.Visible = False

    End Sub

    Sub AgregarPDF()

    End Sub
    ''' <summary>
    ''' Centers the box in the client area. For a client of 1001 by 800 and a 518 by 672 box, X is
    ''' 483/2 = 241.5, which VB rounds to the even value 242, and Y is 64. A client smaller than the
    ''' box gives negative coordinates.
    ''' </summary>
    Private Sub CentrarRichTextBoxEnPantalla()
        ' Calcular las coordenadas para centrar el RichTextBox
        Dim posicionX As Integer = (Me.ClientSize.Width - RichTextBox1.Size.Width) / 2
        Dim posicionY As Integer = (Me.ClientSize.Height - RichTextBox1.Size.Height) / 2
        ' Ajustar la ubicación del RichTextBox para centrarlo en la pantalla
        RichTextBox1.Location = New Point(posicionX, posicionY)
    End Sub
    ''' <summary>
    ''' A new PrintDocument is made on each call, and it prints only when the user confirms the
    ''' dialog.
    ''' </summary>
    Private Sub ImprimirRichTextBox()
        Dim printDocument As New Printing.PrintDocument()
        AddHandler printDocument.PrintPage, AddressOf ImprimirContenido

        ' Crear un cuadro de diálogo de impresión
        Dim printDialog As New PrintDialog With {.Document = printDocument}

        ' Mostrar el cuadro de diálogo de impresión y verificar si el usuario hizo clic en "Imprimir"
        If printDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Realizar la impresión
            printDocument.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws the whole text once inside the page margins. HasMorePages is never set, so exactly one
    ''' page prints and text beyond the margin area is cut off.
    ''' </summary>
    Private Sub ImprimirContenido(sender As Object, e As Printing.PrintPageEventArgs)
        ' Imprime el contenido del RichTextBox
        Dim printArea As RectangleF = e.MarginBounds

        Dim textoParaImprimir As String = RichTextBox1.Text
        ' RichTextBox1.Font is the control's base font, so the bold headings print in the same
        ' font as the rest.
        e.Graphics.DrawString(textoParaImprimir, RichTextBox1.Font, Brushes.Black, printArea)
    End Sub
    ''' <summary>
    ''' Appends one line per ingredient row from DGVRecipes, skipping the blank new row. Only
    ''' columns 0 to 3 are printed: the amount is followed by a tab and measure, ingredient and
    ''' comment by a space. Empty or DBNull cells are skipped, e.g. 2, tazas, harina and an empty
    ''' comment give "2", a tab, then "tazas harina ".
    ''' </summary>
    Private Sub LlenarRichTextBoxConFormato()
        ' Captura los datos desde tu DataGridView
        For Each row As DataGridViewRow In DGVRecipes.Rows
            If Not row.IsNewRow Then
                For Each cell As DataGridViewCell In row.Cells
                    If cell.ColumnIndex >= 0 AndAlso cell.ColumnIndex <= 3 Then
                        ' Agrega los datos al RichTextBox con formato personalizado
                        If cell.ColumnIndex = 1 OrElse cell.ColumnIndex = 2 OrElse cell.ColumnIndex = 3 Then
                            ' Alignment applies to the whole paragraph, so the left setting for
                            ' columns 1 to 3 replaces the center set for column 0 on the same
                            ' line.
                            RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
                        Else
                            RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
                        End If

                        ' Aplicar formato a las celdas
                        RichTextBox1.SelectionFont = New Font("Arial", 8, FontStyle.Regular)
                        RichTextBox1.SelectionColor = Color.Black
                        RichTextBox1.SelectionBackColor = Color.White

                        ' Aquí, imprimimos el contenido solo si la celda no viene vacía
                        If cell.Value IsNot Nothing AndAlso Not IsDBNull(cell.Value) Then
                            ' Aquí aplicas formato si no está vacía
                            If cell.ColumnIndex >= 1 AndAlso cell.ColumnIndex <= 3 Then
                                RichTextBox1.AppendText(cell.Value.ToString() & " ")
                            Else
                                RichTextBox1.AppendText(cell.Value.ToString() & vbTab)
                            End If
                        End If
                    End If
                Next

                ' The line break ends each row, even when all four cells were empty.
                RichTextBox1.AppendText(vbCrLf)
            End If
        Next

        ' Selecciona todo el texto en el RichTextBox
        RichTextBox1.SelectAll()
        ' Elimina los puntos de viñeta al inicio de cada línea
        RichTextBox1.SelectionBullet = False
        ' The whole text is still selected, so both indents and the left alignment also reach the
        ' heading lines ImprimirReceta wrote before this call.
        RichTextBox1.SelectionIndent = 10 ' Ajusta el margen izquierdo
        RichTextBox1.SelectionRightIndent = 10 ' Ajusta el margen derecho
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left ' Alinea el texto a la izquierda

        ' Dibuja un borde alrededor de la tabla utilizando un objeto Pen y un objeto Rectangle
        Dim tablePen As New Pen(Color.Black, 1) ' Color del borde de la tabla y el grosor del borde

        ' The rectangle spans the full box, with the same on-screen-only drawing as in
        ' ImprimirReceta.
        Dim tableBorderRectangle As New Rectangle(0, 0, RichTextBox1.Width, RichTextBox1.Height) ' Tamaño del rectángulo que cubre toda la tabla

        ' Dibuja el borde alrededor de la tabla utilizando el objeto Graphics del RichTextBox
        Using g As Graphics = RichTextBox1.CreateGraphics()
            g.DrawRectangle(tablePen, tableBorderRectangle)
        End Using
        ' Collapsing the selection keeps a later SelectionFont from restyling the whole text; the
        ' caller then moves the cursor back to the end.
        RichTextBox1.SelectionLength = 0
        ' Coloca el cursor al principio del texto seleccionado
        RichTextBox1.SelectionStart = 0
    End Sub
End Class
