' Maintains recipes in two SQLite tables: one header row per recipe in Recetas1, and ingredient
' lines in Recetas2 that point back to the header through codigo, which holds the header id as
' text. Clicking a header row copies its fields into the editors and into the shared M_ variables,
' then loads that recipe's lines. Clicking a line row opens the GBModify panel to edit it. SW_Ex1
' records whether a header is already stored and SW_Ex2 whether the panel edits an existing line.
' The change handlers compare each editor with its M_ snapshot to decide whether btnGuardar shows.
' A save writes the header first, so a new recipe has an id before its first line is inserted.
Imports System.Data.SQLite

''' <summary>
''' Every database step shares the connection field below, except the two combo loaders, which open
''' their own.
''' </summary>
Public Class Recipes
    Dim dataTable As DataTable
    ''' <summary>
    ''' Each method opens this connection and closes it again. LlenarDGV, Llenarreceta, BuscarReceta
    ''' and ObtenerUltimoID call Open without checking its state, so the connection must be closed
    ''' whenever they start; an already open connection makes Open throw.
    ''' </summary>
    Dim conn As New SQLite.SQLiteConnection("Data Source=" & dbPath & ";Version=3;UseUTF8Encoding=True;")

    ''' <summary>
    ''' Starts with no recipe selected: SW_Ex1 = 0 makes the first save insert a header, and SW_Ex2
    ''' = 0 makes it insert a line.
    ''' </summary>
    Private Sub Recipes_Load(sender As Object, e As EventArgs) Handles Me.Load
        SW_Ex1 = 0 : SW_Ex2 = 0 : btnGuardar.Visible = False
        Dim ToolTip1 As New ToolTip() : Dim ToolTip2 As New ToolTip()
        ToolTip1.SetToolTip(DGV, (CI("With the mouse click on the first column in the row you want", "Con el raton click en la primera columna en la fila que desea")))
        ToolTip2.SetToolTip(DGVRecipes, (CI("With the mouse click on the first column in the row you want", "Con el raton click en la primera columna en la fila que desea")))
        LlenarDGV()
        LlenarCb_categoria()
        Rev_CI()
    End Sub

    ''' <summary>
    ''' Rebuilds the header grid on every call. A non-empty search box takes precedence over the
    ''' sort checkbox. The nine columns are added by hand in a fixed order, because
    ''' DGV_RowHeaderMouseClick reads the cells by position 0 to 8.
    ''' </summary>
    Sub LlenarDGV()
        Dim sql As String = ""
        Try
            DGV.DataSource = Nothing
            ' Len returns 0 for both an empty and a Nothing string, so clearing the box goes back
            ' to the CheckBox2 ordering.
            If Len(TextBox1.Text) > 0 Then
                sql = "Select * from Recetas1 where nombre like @buscar or categoria like @buscar  ORDER BY nombre"
            Else

                If CheckBox2.CheckState = CheckState.Checked Then
                    sql = "Select * from Recetas1 " & " ORDER BY categoria"
                ElseIf CheckBox2.CheckState = CheckState.Unchecked Then
                    sql = "Select * from Recetas1" & " ORDER BY nombre "
                End If
            End If
            conn.Open()
            Dim da As New SQLiteDataAdapter(sql, conn)
            ' The wildcards are added here, so typing "pan" becomes "%pan%". That matches any name
            ' or category containing it, and one named parameter serves both places it appears in
            ' the query. A "%" or "_" the user types also acts as a wildcard.
            If Len(TextBox1.Text) > 0 Then da.SelectCommand.Parameters.AddWithValue("@buscar", "%" & TextBox1.Text & "%")
            Dim dt As New DataSet
            Dim dv As New DataView
            DGV.AutoGenerateColumns = False
            ' Without Clear, each reload would append another nine columns after the earlier ones.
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

            ' DataPropertyName binds each hand-made column by name to the SELECT * result, so
            ' column order in the table does not matter.
            DGV.Columns(0).DataPropertyName = "id"
            DGV.Columns(1).DataPropertyName = "nombre"
            DGV.Columns(2).DataPropertyName = "categoria"
            DGV.Columns(3).DataPropertyName = "autor"
            DGV.Columns(4).DataPropertyName = "labortime"
            DGV.Columns(5).DataPropertyName = "cooktime"
            DGV.Columns(6).DataPropertyName = "temperatura"
            DGV.Columns(7).DataPropertyName = "notas"
            DGV.Columns(8).DataPropertyName = "personas"

            ' Fill creates the first table of the DataSet from the query result. The grid ends up
            ' bound to a DataView over that table; the assignment just before it is replaced
            ' straight away.
            da.Fill(dt)
            dv.Table = dt.Tables(0)
            DGV.DataSource = dt.Tables(0)
            DGV.DataSource = dv
            '------------------------------------
            DGV.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            DGV.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            With DGV
                ' Widths are fractions of the grid width. For a grid 800 pixels wide, Code gets
                ' 40, Name 240 and Category 120, and Author takes the remaining space.
                .Columns(0).Width = DGV.Width * 0.05
                .Columns(1).Width = DGV.Width * 0.3
                .Columns(2).Width = DGV.Width * 0.15

                .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                ' The hidden columns stay bound, so the row-header click can still read times,
                ' temperature, notes and people from them.
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).Visible = False
                .Columns(8).Visible = False
            End With
        Catch ex As Exception
            ' Closing twice is harmless here: Close on a closed connection does nothing, and the
            ' Finally block closes it again.
            If conn.State = ConnectionState.Open Then conn.Close()
            MessageBox.Show(ex.Message & "-Error DG-")
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the category combo with the distinct categories found in Recetas1. It uses its own
    ''' local connection, so the state of the shared field is not touched. If the table is empty, or
    ''' the count query fails and leaves rowCount at 0, a message is shown and the combo keeps its
    ''' old items.
    ''' </summary>
    Public Sub LlenarCb_categoria()

        Dim conn As New SQLiteConnection("Data Source=" & dbPath & ";Version=3;UseUTF8Encoding=True;")
        Dim countQuery As String = "SELECT COUNT(*) FROM Recetas1"
        ' COUNT(categoria) skips NULLs, so the group for a NULL category is dropped. With rows
        ' POSTRE, POSTRE and NULL the list has one item, POSTRE.
        Dim selectQuery As String = "SELECT categoria FROM Recetas1 GROUP BY categoria HAVING COUNT(categoria) > 0"
        Dim da As New SQLiteDataAdapter(selectQuery, conn)
        Dim dt As New DataTable
        Dim command As New SQLiteCommand(countQuery, conn)
        Dim rowCount As Integer = 0

        Try
            conn.Open()
            rowCount = Convert.ToInt32(command.ExecuteScalar())
        Catch ex As Exception
            MsgBox(ex.Message & " -1-ERROR-1-")
        Finally
            conn.Close()
        End Try

        If rowCount > 0 Then
            Try
                conn.Open()
                da.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message & " -2-ERROR-2-")
            Finally
                conn.Close()
            End Try

            ' Binding the table replaces all items. DisplayMember and ValueMember both use the
            ' single selected column.
            cbCategoria.DataSource = dt
            cbCategoria.DisplayMember = "categoria"
            cbCategoria.ValueMember = "categoria"

        Else
            MsgBox("La tabla 'Recetas1' está vacía.")
        End If

    End Sub

    ''' <summary>
    ''' Unchecking clears only the name, category and author editors. SW_Ex1 and the M_ snapshot are
    ''' left as they were.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            CheckBox1.Text = CI("Search for an existing recipe", "Buscar Una Receta existente")
        ElseIf Not CheckBox1.Checked Then
            CheckBox1.Text = CI("New recipe", "Nueva Receta")
            Tnombre.Text = ""
            Tnombre.Focus()
            cbCategoria.Text = ""
            Tautor.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Changing the sort reloads the grid at once; with text in the search box, the name ordering
    ''' of the search still applies.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.CheckState = CheckState.Unchecked Then
            CheckBox2.Text = CI("Order By Name", "Ordenado por Nombre") : LlenarDGV()
        ElseIf CheckBox2.CheckState = CheckState.Checked Then
            CheckBox2.Text = CI("Order By Category", "Ordenado por Categoria") : LlenarDGV()
        End If : Label1.Text = CI("Name", "Nombre") : Label2.Text = CI("Category", "Categoria") : Label3.Text = CI("Author", "Autor")
    End Sub

    ''' <summary>
    ''' Sets every caption from an English and Spanish pair passed to CI.
    ''' </summary>
    Sub Rev_CI()
        Me.Text = CI("RECIPES MAINTENANCE", "MANTENIMIENTO DE RECETAS")
        BTDeleteRecipe.Text = CI("Delete Recipe", "Elimina Receta") : BTGuardarModify.Text = CI("Save Item", "Guarda Item")
        BTDeletoInModify.Text = CI("Delete This Item", "Elimina Este Item") : BTRecetaN.Text = CI("New Recipe", "Receta Nueva")
        Label1.Text = CI("Name", "Nombre") : Label2.Text = CI("Category", "Categoria") : Label3.Text = CI("Author", "Autor")
        Label4.Text = CI("Preparation", "Preparacion") : Label5.Text = CI("Cooking", "Coccion") : Label6.Text = CI("Temperature", "Temperatura")
        Label7.Text = CI("Type what you are looking for", "Tecle lo que busca ") : Label8.Text = CI("Quantity", "Cantidad") : Label9.Text = CI("Measure", "Medida")
        Label10.Text = CI("Ingredient", "Ingrediente") : Label11.Text = CI("Comment", "Comentario") : Label12.Text = CI("Estatus", "Estado")
        Label13.Text = "Id" : Label14.Text = CI("Recipe Notes", "Notas De La Receta") : Label15.Text = CI("Recipe Ingredients", "Ingredientes de la Receta")
        Label16.Text = CI("Recipe", "Receta") : Label17.Text = CI("Peoples", "Personas")

    End Sub

    ''' <summary>
    ''' Every keystroke reruns the full query and rebuilds the grid columns.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' KeyPress comes before the key reaches the text, so the search runs once the text has it.
        LlenarDGV()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
    End Sub

    Private Sub DGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellContentClick

    End Sub

    Private Sub DGV_MouseClick(sender As Object, e As MouseEventArgs) Handles DGV.MouseClick
        ClicEnEncabezadoDeFila(DGV, e, AddressOf DGV_RowHeaderMouseClick)
    End Sub

    ''' <summary>
    ''' Loads the clicked header into the editors. It also records the state that the save, rename
    ''' and delete handlers depend on.
    ''' </summary>
    Private Sub DGV_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.RowHeaderMouseClick
        Dim ultimoIndice As Integer = DGV.Rows.Count - 1
        ' The blank row for new entries is at the last index; clicking its header is ignored.
        If e.RowIndex = ultimoIndice AndAlso DGV.Rows(e.RowIndex).IsNewRow Then
            MessageBox.Show(CI("This is the last blank row. No action will be taken.", "Esta es la última fila en blanco. No se realizará ninguna acción."))
            Exit Sub
        End If
        ' RowCount includes the blank new row, so one data row gives RowCount 2, and 2 - 1 = 1 > 0
        ' proceeds. A grid holding only the blank row gives 0 and shows "Nothing to show". The
        ' cells are read from CurrentRow, not from e.RowIndex.
        If DGV.RowCount - 1 > 0 Then
            ' SW_Ex1 = 1 makes later saves update header M_id1 instead of inserting one. M_id1 is
            ' also the codigo used to list and delete the recipe's lines. M_codigo is set to the
            ' same id as text for new lines.
            SW_Ex1 = 1 : M_id1 = DGV.Item(0, DGV.CurrentRow.Index).Value  'Solo sirve para borrar toda la receta
            M_nombre = DGV.Item(1, DGV.CurrentRow.Index).Value
            M_categoria = DGV.Item(2, DGV.CurrentRow.Index).Value
            M_autor = DGV.Item(3, DGV.CurrentRow.Index).Value
            M_codigo = M_id1.ToString()
            M_labortime = DGV.Item(4, DGV.CurrentRow.Index).Value
            M_cooktime = DGV.Item(5, DGV.CurrentRow.Index).Value
            M_temperatura = DGV.Item(6, DGV.CurrentRow.Index).Value
            M_notas = DGV.Item(7, DGV.CurrentRow.Index).Value
            M_personas = DGV.Item(8, DGV.CurrentRow.Index).Value
            ' The M_ values are assigned before the editors, so each TextChanged or
            ' SelectedIndexChanged handler raised here finds the editor equal to its snapshot and
            ' keeps btnGuardar hidden.
            Tnombre.Text = M_nombre
            cbCategoria.Text = M_categoria
            Tautor.Text = M_autor
            CBLaborTme.Text = M_labortime
            Cooking.Text = M_cooktime
            CBTemperture.Text = M_temperatura
            CBPersonas.Text = M_personas
            TNotas.Text = M_notas
            ' Llenarreceta filters on the name, category and author editors and on M_id1, so it
            ' must run after all of them are set.
            Llenarreceta()
        Else
            MessageBox.Show(CI("Nothing to show", "Nada para mostrar"))
        End If
        ' The delete-recipe button appears only once a stored header has been loaded.
        If SW_Ex1 = 1 Then : BTDeleteRecipe.Visible = True : End If
    End Sub

    Private Sub DGVRecipes_MouseClick(sender As Object, e As MouseEventArgs) Handles DGVRecipes.MouseClick
        ClicEnEncabezadoDeFila(DGVRecipes, e, AddressOf DGVRecipes_RowHeaderMouseClick)
    End Sub

    ''' <summary>
    ''' Opens the clicked ingredient line in GBModify. It reads the cells by the column order
    ''' Llenarreceta creates: quantity, measure, ingredient, comment, status, id, codigo.
    ''' </summary>
    Private Sub DGVRecipes_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGVRecipes.RowHeaderMouseClick
        ' While btnGuardar is visible, header edits are pending, and lines cannot be opened until
        ' they are saved.
        If btnGuardar.Visible Then
            MessageBox.Show("Debe Guarda 1ra Parte (Clic en el Boton Verde)", "DEBE GUARDAR PRIMERO") : Exit Sub
        End If

        Dim ultimoIndice As Integer = DGVRecipes.Rows.Count - 1
        If e.RowIndex = ultimoIndice AndAlso DGVRecipes.Rows(e.RowIndex).IsNewRow Then
            MessageBox.Show(CI("This is the last blank row. No action will be taken.", "Esta es la última fila en blanco. No se realizará ninguna acción."))
            Exit Sub
        End If
        ' Same rule as the header grid: at least one real row besides the blank one.
        If DGVRecipes.RowCount - 1 > 0 Then
            SW_Ex2 = 1
            ' SW_Ex2 = 1 makes the next save update line M_id2 instead of inserting a new one.
            M_cantidad = DGVRecipes.Item(0, DGVRecipes.CurrentRow.Index).Value
            M_medida = DGVRecipes.Item(1, DGVRecipes.CurrentRow.Index).Value
            M_ingrediente = DGVRecipes.Item(2, DGVRecipes.CurrentRow.Index).Value
            M_comentario = DGVRecipes.Item(3, DGVRecipes.CurrentRow.Index).Value
            M_estado = DGVRecipes.Item(4, DGVRecipes.CurrentRow.Index).Value
            M_id2 = DGVRecipes.Item(5, DGVRecipes.CurrentRow.Index).Value
            ' M_codigo takes the line's own codigo, which is the header id, so a later insert in
            ' the same session links to the same recipe.
            M_codigo = DGVRecipes.Item(6, DGVRecipes.CurrentRow.Index).Value
            TM_cantidad.Text = M_cantidad
            TM_ingrediente.Text = M_ingrediente
            TM_comentario.Text = M_comentario
            CBM_Estado.Text = M_estado
            LBM_id.Text = M_id2
            GBModify.Visible = True
            ' The measure list is rebound before the row's measure is written into CBM_medida.
            ' Binding changes the selection, so the order keeps the row's value shown.
            LLenar_CBM_medida()
            CBM_medida.Text = M_medida
            ' Centres the panel. A client area of 1000 by 700 and a panel of 400 by 300 give (300,
            ' 200). The Double from "/" is rounded to Integer, so 299.5 becomes 300.
            Dim x As Integer = (Me.ClientSize.Width - GBModify.Width) / 2
            Dim y As Integer = (Me.ClientSize.Height - GBModify.Height) / 2
            GBModify.Location = New Point(x, y)
        End If : If SW_Ex2 = 1 Then BTDeletoInModify.Visible = True

    End Sub

    ''' <summary>
    ''' Same pattern as LlenarCb_categoria, for the distinct measures used in Recetas2. It also has
    ''' its own local connection.
    ''' </summary>
    Public Sub LLenar_CBM_medida()
        Dim conn As New SQLiteConnection("Data Source=" & dbPath & ";Version=3;UseUTF8Encoding=True;")
        Dim countQuery As String = "SELECT COUNT(*) FROM Recetas2"
        ' Measures that are NULL in every line drop out, because COUNT(medida) ignores NULLs.
        Dim selectQuery As String = "SELECT medida FROM Recetas2 GROUP BY medida HAVING COUNT(medida) > 0"
        Dim da As New SQLiteDataAdapter(selectQuery, conn)
        Dim dt As New DataTable
        Dim command As New SQLiteCommand(countQuery, conn)
        Dim rowCount As Integer = 0
        Try
            conn.Open()
            rowCount = Convert.ToInt32(command.ExecuteScalar())
        Catch ex As Exception
            MsgBox(ex.Message & " -1-ERROR-1-")
        Finally
            conn.Close()
        End Try
        If rowCount > 0 Then
            Try
                conn.Open()
                da.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message & " -2-ERROR-2-")
            Finally
                conn.Close()
            End Try
            CBM_medida.DataSource = dt
            CBM_medida.DisplayMember = "medida"
            CBM_medida.ValueMember = "medida"
        Else
            MsgBox("La tabla 'Recetas' está vacía.")
        End If
    End Sub

    Private Sub DGVRecipes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVRecipes.CellContentClick

    End Sub

    ''' <summary>
    ''' Lists the lines of the loaded recipe. All four of name, category, author and codigo must
    ''' match, so a line whose stored name differs from the header is not shown. btnGuardar_Click
    ''' rewrites those fields on the lines to keep them matching. ORDER BY id shows lines in id
    ''' order.
    ''' </summary>
    Sub Llenarreceta()
        Try
            DGVRecipes.DataSource = Nothing
            Dim sql As String = "Select * from Recetas2 where nombre = @nombre and categoria = @categoria and autor=@autor and codigo=@codigo  ORDER BY id"
            ' Opened without a state check, so callers close the connection first; BTGuardarModify
            ' closes it just before calling here.
            conn.Open()
            Dim da As New SQLiteDataAdapter(sql, conn)
            da.SelectCommand.Parameters.AddWithValue("@nombre", Tnombre.Text)
            da.SelectCommand.Parameters.AddWithValue("@categoria", cbCategoria.Text)
            da.SelectCommand.Parameters.AddWithValue("@autor", Tautor.Text)
            da.SelectCommand.Parameters.AddWithValue("@codigo", CStr(M_id1))
            Dim dt As New DataSet
            Dim dv As New DataView
            DGVRecipes.AutoGenerateColumns = False
            DGVRecipes.Columns.Clear()
            ' The order of these seven columns is the contract for DGVRecipes_RowHeaderMouseClick,
            ' and for LlenarRichTextBoxConFormato, which prints positions 0 to 3.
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

            ' An empty result still gives a table, so the grid shows just the headers.
            da.Fill(dt)
            dv.Table = dt.Tables(0)
            DGVRecipes.DataSource = dt.Tables(0)
            DGVRecipes.DataSource = dv
            '----------------------------------------------
            DGVRecipes.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            DGVRecipes.DefaultCellStyle.Font = New Font("Arial Narrow", 8)
            With DGVRecipes
                ' For a grid 700 pixels wide, quantity and measure get 49 each, ingredient 210 and
                ' status 35; comment fills the rest.
                .Columns(0).Width = DGVRecipes.Width * 0.07
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(0).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                .Columns(1).Width = DGVRecipes.Width * 0.07
                .Columns(1).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                .Columns(2).Width = DGVRecipes.Width * 0.3
                .Columns(2).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .Columns(3).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                .Columns(4).Width = DGVRecipes.Width * 0.05
                .Columns(4).DefaultCellStyle.Font = New Font("Arial Narrow", 8)
                ' id and codigo are hidden but remain readable by the row-header click.
                .Columns(5).Visible = False
                .Columns(6).Visible = False
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message & "-Error DG-")
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click

    End Sub

    ''' <summary>
    ''' Saves the panel's ingredient line, writing the recipe header first. The steps are: reject an
    ''' empty line, reject unset times or temperature, close the panel, insert or update the header,
    ''' insert or update the line, then reload both grids.
    ''' </summary>
    Private Sub BTGuardarModify_Click(sender As Object, e As EventArgs) Handles BTGuardarModify.Click

        ' The four texts are joined, so the length is 0 only when all are empty. An ingredient
        ' "SAL" alone gives 3 and is saved.
        If Len(TM_cantidad.Text + CBM_medida.Text + TM_ingrediente.Text + TM_comentario.Text) = 0 Then
            MessageBox.Show(CI("Nothing To SAVE", "NADA PARA GUARDAR")) : TM_cantidad.Focus()
            Exit Sub : End If   ' Sali de la guarda si no existe nada para guardar

        BTDeletoInModify.Visible = False
        ' Only the literal "0" that BTRecetaN and the recipe delete put in these boxes is
        ' rejected. The user must change all three before any line is saved.
        If CBLaborTme.Text = "0" Or Cooking.Text = "0" Or CBTemperture.Text = "0" Then
            MessageBox.Show(CI("Labor Time Or Cooking Time Or Temperature are empty", "Tiempo de trabajo o Hora de cocinar o Temperatura esta vacio"))
            CBLaborTme.Focus() : Exit Sub
        End If
        ' The panel is closed before any database work, so later error messages appear with it
        ' already hidden.
        GBModify.Visible = False 'Cierra El Elemento GBModify

        Try


            ' The connection may still be open or closed from earlier steps, so it is opened only
            ' when closed.
            If conn.State = ConnectionState.Closed Then conn.Open()
            ' SW_Ex1 = 1 means header M_id1 already exists and is updated. SW_Ex1 = 0 means a new
            ' header is inserted and its id read back.
            If SW_Ex1 = 1 Then
                ' This matches on id, so another recipe of the same name is left alone. The name
                ' itself is not set here; renames are written by btnGuardar_Click.
                Dim cmd As New SQLiteCommand("UPDATE Recetas1 Set labortime= @labortime ,categoria= @categoria, cooktime=@cooktime,autor= @autor, temperatura= @temperatura, personas=@personas, notas =@notas where id=@id ", conn)
                cmd.Parameters.AddWithValue("@labortime", CBLaborTme.Text)
                cmd.Parameters.AddWithValue("@categoria", cbCategoria.Text)
                cmd.Parameters.AddWithValue("@cooktime", Cooking.Text)
                cmd.Parameters.AddWithValue("@autor", Tautor.Text)
                cmd.Parameters.AddWithValue("@temperatura", CBTemperture.Text)
                cmd.Parameters.AddWithValue("@personas", CBPersonas.Text)
                cmd.Parameters.AddWithValue("@notas", TNotas.Text)
                cmd.Parameters.AddWithValue("@id", CStr(M_id1))
                cmd.ExecuteNonQuery()
                Threading.Thread.Sleep(400)
            ElseIf SW_Ex1 = 0 Then
                ' No id is passed; the database assigns it, and the query below reads it back.
                Dim cmd As New SQLiteCommand("INSERT INTO Recetas1 (nombre,categoria,autor,labortime,cooktime,temperatura,personas,notas) Values(@nombre,@categoria,@autor,@labortime,@cooktime,@temperatura,@personas,@notas)", conn)
                cmd.Parameters.AddWithValue("@nombre", Tnombre.Text)
                cmd.Parameters.AddWithValue("@categoria", cbCategoria.Text)
                cmd.Parameters.AddWithValue("@autor", Tautor.Text)
                cmd.Parameters.AddWithValue("@labortime", CBLaborTme.Text)
                cmd.Parameters.AddWithValue("@cooktime", Cooking.Text)
                cmd.Parameters.AddWithValue("@temperatura", CBTemperture.Text)
                cmd.Parameters.AddWithValue("@personas", CBPersonas.Text)
                cmd.Parameters.AddWithValue("@notas", TNotas.Text)
                cmd.ExecuteNonQuery() : Threading.Thread.Sleep(400)
                Try
                    Dim command As New SQLiteCommand()
                    command.Connection = conn
                    ' The highest id is taken as the new header's id. If ids 1 to 41 exist before
                    ' the insert, 42 is read and M_codigo becomes "42".
                    command.CommandText = "SELECT id FROM Recetas1 ORDER BY id DESC LIMIT 1"
                    Dim reader As SQLiteDataReader = command.ExecuteReader() : Threading.Thread.Sleep(400)
                    If reader.Read() Then
                        ' Stored as text because M_codigo is later bound as the line's codigo and
                        ' converted back with CInt.
                        Dim ultimoCodigo As Integer = reader.GetInt32(0) : M_codigo = ultimoCodigo.ToString()
                    End If
                    ' An open reader keeps a lock on the file, and the next save would find it locked.
                    reader.Close()
                Catch ex As Exception : MessageBox.Show(ex.Message & "- ERROR M_Codigo") : End Try
            End If

            ' Line step, in its own Try so a failure here is reported separately from the header
            ' step.
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
                ' SW_Ex2 = 1 means a line loaded from the grid is updated by its id. SW_Ex2 = 0
                ' means a new line is inserted under M_codigo.
                If SW_Ex2 = 1 Then
                    ' CInt followed by CStr turns the stored id text into a plain number string. A
                    ' non-numeric value throws here and is caught below.
                    Dim M_id22 As Integer = CInt(M_id2)
                    Dim cmd As New SQLiteCommand("Update  Recetas2 set cantidad=@cantidad,medida=@medida,ingrediente =@ingrediente,comentario=@comentario, estatus=@estatus  WHERE id=@id", conn)
                    cmd.Parameters.AddWithValue("@cantidad", TM_cantidad.Text)
                    cmd.Parameters.AddWithValue("@medida", CBM_medida.Text)
                    cmd.Parameters.AddWithValue("@ingrediente", TM_ingrediente.Text)
                    cmd.Parameters.AddWithValue("@comentario", TM_comentario.Text)
                    cmd.Parameters.AddWithValue("@estatus", CBM_Estado.Text)
                    cmd.Parameters.AddWithValue("@id", CStr(M_id22))
                    cmd.ExecuteNonQuery() : Threading.Thread.Sleep(400)
                ElseIf SW_Ex2 = 0 Then
                    ' The header now exists, so the next save for this recipe updates it instead
                    ' of inserting a second header with the same name.
                    SW_Ex1 = 1
                    Dim cmd As New SQLiteCommand("INSERT INTO Recetas2 (nombre,categoria,autor,cantidad,medida,ingrediente,comentario ,estatus,codigo) values(@nombre,@categoria,@autor,@cantidad, @medida, @ingrediente, @comentario,@estatus,@codigo)", conn)
                    cmd.Parameters.AddWithValue("@nombre", Tnombre.Text)
                    cmd.Parameters.AddWithValue("@categoria", cbCategoria.Text)
                    cmd.Parameters.AddWithValue("@autor", Tautor.Text)
                    cmd.Parameters.AddWithValue("@cantidad", TM_cantidad.Text)
                    cmd.Parameters.AddWithValue("@medida", CBM_medida.Text)
                    cmd.Parameters.AddWithValue("@ingrediente", TM_ingrediente.Text)
                    cmd.Parameters.AddWithValue("@comentario", TM_comentario.Text)
                    cmd.Parameters.AddWithValue("@estatus", CBM_Estado.Text)
                    cmd.Parameters.AddWithValue("@codigo", M_codigo)
                    ' The connection is closed first because Llenarreceta opens it
                    ' unconditionally. M_id1 takes the new header id so that Llenarreceta and
                    ' later deletes address this recipe; after the first line of a new recipe that
                    ' is 42 in the example above.
                    cmd.ExecuteNonQuery() : Threading.Thread.Sleep(400) : conn.Close() : M_id1 = CInt(M_codigo) : Llenarreceta()
                End If
            Catch ex As Exception
                If conn.State = ConnectionState.Open Then conn.Close()
                MessageBox.Show((ex.Message) & "-Error BTGuardarModify-")
            Finally
                If conn.State = ConnectionState.Open Then conn.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message & "- Error 2 M_Codigo -")
        Finally
            If conn.State = ConnectionState.Closed Then conn.Open()
        End Try
        ' Whatever path ran, the connection ends closed here, which the two reloads below require.
        If conn.State = ConnectionState.Open Then conn.Close()
        ' Both grids are refreshed so a new header and the changed line appear.
        LlenarDGV()
        Llenarreceta()
    End Sub

    ''' <summary>
    ''' Returns True when at least one header matches name, category and author exactly. The Finally
    ''' block closes the connection after the return value has been computed. On an exception the
    ''' function ends without Return, so it gives False.
    ''' </summary>
    Public Function BuscarReceta() As Boolean
        Dim aqui As Boolean
        Try
            conn.Open()
            Dim query As String = "SELECT * FROM Recetas1 WHERE nombre = @nombre AND categoria = @categoria AND autor = @autor"
            Dim command As SQLiteCommand = conn.CreateCommand()
            command.CommandText = query
            command.Parameters.AddWithValue("@nombre", Tnombre.Text)
            command.Parameters.AddWithValue("@categoria", cbCategoria.Text)
            command.Parameters.AddWithValue("@autor", Tautor.Text)
            Dim reader As SQLiteDataReader = command.ExecuteReader()
            ' HasRows only checks for a first row, so several identical headers still give True.
            If reader.HasRows Then
                aqui = True : Return aqui
            Else
                aqui = False : Return aqui
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & "--Error BR")
        Finally
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest header id. MAX(id) on an empty table is NULL, and CInt of DBNull throws,
    ''' so the error is shown and the function gives 0.
    ''' </summary>
    Public Function ObtenerUltimoID() As Integer
        Dim ultimoID As Integer
        Try
            conn.Open()
            Dim query As String = "SELECT MAX(id) FROM Recetas1"
            Dim command As SQLiteCommand = conn.CreateCommand()
            command.CommandText = query
            Dim reader As SQLiteDataReader = command.ExecuteReader()
            ' An aggregate query always returns one row, so Read is not checked.
            reader.Read()
            ultimoID = CInt(reader(0)) : Return ultimoID
        Catch ex As Exception : MessageBox.Show(ex.Message & "- ERROR ui")
        Finally : conn.Close() : End Try
    End Function

    ''' <summary>
    ''' Adding a line is blocked while header edits are pending, like opening a line.
    ''' </summary>
    Private Sub BTAgregarIngrediente_Click(sender As Object, e As EventArgs) Handles BTAgregarIngrediente.Click
        If btnGuardar.Visible Then MessageBox.Show("Debe Guarda 1ra Parte (Clic en el Boton Verde)", "DEBE GUARDAR PRIMERO") : Exit Sub
        Llenar_item()
    End Sub

    Private Sub DGVRecipes_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGVRecipes.CellMouseDown

    End Sub

    ''' <summary>
    ''' Opens an empty GBModify panel for a new line of the current recipe.
    ''' </summary>
    Sub Llenar_item()

        ' Name and author are joined, so the check fails only when both are empty. A recipe with
        ' only a category is still refused.
        If Len(Tnombre.Text + Tautor.Text) = 0 Then : MessageBox.Show(CI("YOU HAVE NOT SELECTED A RECIPE", "NO HA SELECCIONADO UN RECETA")) : DGV.Focus() : Exit Sub : End If

        ' SW_Ex2 = 0 makes the save insert. Status starts as "ACTIVO".
        SW_Ex2 = 0
        LBM_id.Text = "" : TM_cantidad.Text = "" : CBM_medida.Text = "" : TM_ingrediente.Text = "" : TM_comentario.Text = "" : CBM_Estado.Text = "ACTIVO"
        GBModify.Visible = True
        LLenar_CBM_medida()
        Dim x As Integer = (Me.ClientSize.Width - GBModify.Width) / 2 : Dim y As Integer = (Me.ClientSize.Height - GBModify.Height) / 2
        GBModify.Location = New Point(x, y)

    End Sub

    ''' <summary>
    ''' Discards the panel without saving. M_id2 is cleared, but SW_Ex2 keeps its value until
    ''' another line is opened or added.
    ''' </summary>
    Private Sub btnCerrargbmodificar_Click(sender As Object, e As EventArgs) Handles btnCerrargbmodificar.Click
        GBModify.Visible = False : M_id2 = "" : LBM_id.Text = "" : TM_cantidad.Text = "" : CBM_medida.Text = "" : TM_ingrediente.Text = "" : TM_comentario.Text = "" : CBM_Estado.Text = "ACTIVO"
        BTDeletoInModify.Visible = False
    End Sub

    ''' <summary>
    ''' Resets the form for a new recipe: SW_Ex1 = 0 makes the first save insert a header.
    ''' </summary>
    Private Sub BTRecetaN_Click(sender As Object, e As EventArgs) Handles BTRecetaN.Click
        If btnGuardar.Visible Then MessageBox.Show("Debe Guarda 1ra Parte (Clic en el Boton Verde)", "DEBE GUARDAR PRIMERO") : Exit Sub
        SW_Ex1 = 0 : SW_Ex2 = 0 : btnGuardar.Visible = False
        ' The three "0" values are exactly what the save check rejects, so they must be changed
        ' first. The category text is left; LlenarCb_categoria rebinds the list below.
        CBLaborTme.Text = "0" : Cooking.Text = "0" : CBTemperture.Text = "0" : TNotas.Text = "" : Tnombre.Text = "" : Tautor.Text = "" : Tnombre.Focus() : DGVRecipes.DataSource = Nothing
        BTDeleteRecipe.Visible = False
        ' SW_Ex1 is already 0 here, so any change event raised by rebinding the categories keeps
        ' btnGuardar hidden.
        LlenarCb_categoria()
    End Sub

    Private Sub CBM_medida_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBM_medida.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Only typed keys are converted to upper case; pasted text keeps its case.
    ''' </summary>
    Private Sub CBM_medida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CBM_medida.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub TM_cantidad_TextChanged(sender As Object, e As EventArgs) Handles TM_cantidad.TextChanged

    End Sub

    ''' <summary>
    ''' Keeps quantities to fraction and decimal forms. "1 1/2" and "1.5" can be typed, a second "."
    ''' is refused, and letters are refused. Char.IsNumber also accepts other Unicode numerals such
    ''' as "½", and Char.IsControl lets Backspace through.
    ''' </summary>
    Private Sub TM_cantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TM_cantidad.KeyPress
        If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then : e.Handled = False

        ElseIf (e.KeyChar = "." And TM_cantidad.Text.IndexOf(".") = -1) Or e.KeyChar = "/" Then : e.Handled = False

        ElseIf Char.IsSeparator(e.KeyChar) Then : e.Handled = False

        Else : e.Handled = True : End If
    End Sub

    Private Sub CBCategoria_SelectedIndexChanged(sender As Object, e As EventArgs)
        If cbCategoria.Text <> M_categoria And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

    Private Sub CBCategoria_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    Private Sub ToolTip2_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip2.Popup

    End Sub

    ''' <summary>
    ''' Paints the top-left header corner with PictureBox1's image. Setting Handled stops the grid
    ''' from painting its default corner over it.
    ''' </summary>
    Private Sub DGV_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DGV.CellPainting
        If e.ColumnIndex = -1 AndAlso e.RowIndex = -1 Then
            ' Obtener el área de la imagen en la celda de la esquina de los encabezados
            Dim imageRect As Rectangle = e.CellBounds
            Dim targetWidth As Integer = PictureBox1.Width
            Dim targetHeight As Integer = PictureBox1.Height
            ' The image is drawn at PictureBox1's size from the corner's top-left point, not
            ' fitted to the corner cell.
            Dim targetRect As New Rectangle(imageRect.X, imageRect.Y, targetWidth, targetHeight)
            ' Fijar el color de fondo blanco antes de dibujar la imagen
            Using background As New SolidBrush(Color.White)
                e.Graphics.FillRectangle(background, targetRect)
            End Using
            ' Ajustar el tamaño de la imagen al área del encabezado y dibujarla
            e.Graphics.DrawImage(PictureBox1.Image, targetRect)
            ' Indicar que ya hemos manejado el evento de pintura y que el DataGridView no tiene que hacerlo
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same as the header grid's corner, with PictureBox2's image and no white fill first, so
    ''' transparent parts show what is already there.
    ''' </summary>
    Private Sub DGVRecipes_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DGVRecipes.CellPainting
        If e.ColumnIndex = -1 AndAlso e.RowIndex = -1 Then
            ' Obtener el área de la imagen en la celda de la esquina de los encabezados
            Dim imageRect As Rectangle = e.CellBounds
            Dim targetWidth As Integer = PictureBox2.Width
            Dim targetHeight As Integer = PictureBox2.Height
            Dim targetRect As New Rectangle(imageRect.X, imageRect.Y, targetWidth, targetHeight)
            e.Graphics.DrawImage(PictureBox2.Image, targetRect)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The box is made visible only while the text is built and the print dialog is open;
    ''' ImprimirReceta hides it again.
    ''' </summary>
    Private Sub BTPdf_Click(sender As Object, e As EventArgs) Handles BTPdf.Click
        RichTextBox1.Visible = True
        ImprimirReceta()
    End Sub

    ''' <summary>
    ''' Builds the printable recipe in RichTextBox1: name, category and author, the times line, an
    ''' ingredients heading, the ingredient rows, then the notes. It then prints it.
    ''' </summary>
    Private Sub ImprimirReceta()
        '-------------------------
        Dim nuevoAncho As Integer = 518
        Dim nuevoAlto As Integer = 672
        ' The box gets a fixed 518 by 672 size before it is centred on the form.
        RichTextBox1.Size = New Size(nuevoAncho, nuevoAlto)
        '----------------------------------
        CentrarRichTextBoxEnPantalla()

        ' Recopilar información de los controles del formulario
        Dim nombre As String = Tnombre.Text
        Dim categoria As String = cbCategoria.Text
        Dim autor As String = Tautor.Text
        Dim notas As String = TNotas.Text

        ' Llenar el RichTextBox con formato
        RichTextBox1.Clear()
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
        ' Each SelectionFont set just before AppendText styles the text appended next, because the
        ' caret stays at the end.
        RichTextBox1.SelectionFont = New Font("Arial", 12, FontStyle.Bold)
        RichTextBox1.AppendText(nombre + vbCrLf)
        RichTextBox1.SelectionFont = New Font("Arial", 10, FontStyle.Regular)
        RichTextBox1.AppendText(categoria + vbCrLf)
        RichTextBox1.AppendText(autor)
        RichTextBox1.SelectionFont = New Font("Arial", 10, FontStyle.Regular)
        RichTextBox1.AppendText(vbCrLf)
        ' With values 30, 45, 180 and 4, and English captions, this gives "Preparation:(30)
        ' Cooking:(45)  Temperature:(180)  Peoples:(4)".
        RichTextBox1.AppendText(CI("Preparation:(", "Preparacion:(") + Trim(CBLaborTme.Text) + CI(")  Cooking:(", ")  Coccion:(") + Trim(Cooking.Text) + CI(")  Temperature:(", ")  Temperatura:(") + Trim(CBTemperture.Text) + CI(")  Peoples:(", ")  Personas:(") + Trim(CBPersonas.Text) + ")" + vbCrLf)
        RichTextBox1.AppendText(vbCrLf)
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
        RichTextBox1.SelectionFont = New Font("Arial", 9, FontStyle.Bold)
        RichTextBox1.AppendText("INGREDIENTES" + vbCrLf + vbCrLf)

        ' Crear un borde alrededor del RichTextBox
        Dim margen As Integer = 10
        Dim rectanguloBorde As Rectangle = New Rectangle(margen, margen, RichTextBox1.Width - 2 * margen, RichTextBox1.Height - 2 * margen)
        Dim lapiz As Pen = New Pen(Color.Black, 2)
        Dim formatoTexto As StringFormat = New StringFormat()
        formatoTexto.Alignment = StringAlignment.Center
        formatoTexto.LineAlignment = StringAlignment.Center
        ' The border drawn with CreateGraphics shows only on screen until the control repaints. It
        ' is not part of what ImprimirContenido prints.
        Using g As Graphics = RichTextBox1.CreateGraphics() : g.DrawRectangle(lapiz, rectanguloBorde) : End Using

        ' Insertar el contenido del DataGridView en el RichTextBox con formato
        RichTextBox1.SelectionStart = RichTextBox1.TextLength
        RichTextBox1.SelectionFont = New Font("Arial", 10)
        LlenarRichTextBoxConFormato()

        ' Llenar el RichTextBox con las notas
        RichTextBox1.SelectionStart = RichTextBox1.TextLength
        RichTextBox1.AppendText(vbCrLf + vbCrLf + "NOTA: ") : RichTextBox1.AppendText(vbCrLf) : RichTextBox1.AppendText(vbCrLf)
        RichTextBox1.SelectionStart = RichTextBox1.TextLength
        RichTextBox1.SelectionFont = New Font("Arial", 9)
        RichTextBox1.AppendText(notas)

        ' Printing uses only the box's plain Text, so the fonts set above do not reach the page.
        ImprimirRichTextBox()
        ' ShowDialog is modal, so the box stays visible until the print dialog closes.
        RichTextBox1.Visible = False

    End Sub

    ''' <summary>
    ''' A new PrintDocument is created on each call, so the handler is attached once per print.
    ''' Nothing prints unless the dialog returns OK.
    ''' </summary>
    Private Sub ImprimirRichTextBox()
        Dim pd As New Printing.PrintDocument()
        AddHandler pd.PrintPage, AddressOf ImprimirContenido
        Dim ventanaImpresion As New PrintDialog With {.Document = pd}
        If ventanaImpresion.ShowDialog() = DialogResult.OK Then
            pd.Print()
        End If
    End Sub


    ''' <summary>
    ''' Prints a single page: HasMorePages is never set. The text wraps inside the margin rectangle,
    ''' and whatever does not fit is cut off.
    ''' </summary>
    Private Sub ImprimirContenido(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        Dim pageBounds As RectangleF = e.MarginBounds
        Dim textToPrint As String = RichTextBox1.Text
        e.Graphics.DrawString(textToPrint, RichTextBox1.Font, Brushes.Black, pageBounds)
    End Sub

    ''' <summary>
    ''' Writes one line per ingredient row from the first four columns. Quantity is followed by a
    ''' tab, and measure, ingredient and comment by a space. The row "2 | TAZA | HARINA | TAMIZADA"
    ''' becomes "2", a tab, then "TAZA HARINA TAMIZADA ".
    ''' </summary>
    Private Sub LlenarRichTextBoxConFormato()
        ' Agregar las filas del DataGridView al RichTextBox con formato
        For Each row As DataGridViewRow In DGVRecipes.Rows
            If Not row.IsNewRow Then

                For Each cell As DataGridViewCell In row.Cells
                    ' Positions 0 to 3 follow the column order Llenarreceta creates, so status, id
                    ' and codigo are never printed.
                    If cell.ColumnIndex >= 0 AndAlso cell.ColumnIndex <= 3 Then

                        ' These per-cell alignments are overwritten by the select-all step below,
                        ' which sets the whole text to left alignment.
                        If cell.ColumnIndex = 1 OrElse cell.ColumnIndex = 2 OrElse cell.ColumnIndex = 3 Then
                            RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
                        Else
                            RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
                        End If

                        RichTextBox1.SelectionFont = New Font("Arial", 8, FontStyle.Regular)
                        RichTextBox1.SelectionColor = Color.Black
                        RichTextBox1.SelectionBackColor = Color.White
                        ' Null and DBNull cells add nothing, not even their separator.
                        If cell.Value IsNot Nothing AndAlso Not IsDBNull(cell.Value) Then
                            If cell.ColumnIndex >= 1 AndAlso cell.ColumnIndex <= 3 Then
                                RichTextBox1.AppendText(cell.Value.ToString() + " ")
                            Else
                                RichTextBox1.AppendText(cell.Value.ToString() + vbTab)
                            End If
                        End If
                    End If
                Next
                RichTextBox1.AppendText(vbCrLf)
            End If
        Next

        ' The select-all covers everything written so far, including the recipe heading, so it all
        ' gets the 10-pixel side indents.
        RichTextBox1.SelectAll()
        RichTextBox1.SelectionBullet = False
        RichTextBox1.SelectionIndent = 10
        RichTextBox1.SelectionRightIndent = 10
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left

        ' Agregar un borde al RichTextBox
        Dim borderPen As Pen = New Pen(Color.Black, 1)
        Dim rectangle As Rectangle = New Rectangle(0, 0, RichTextBox1.Width, RichTextBox1.Height)
        Using g As Graphics = RichTextBox1.CreateGraphics()
            g.DrawRectangle(borderPen, rectangle)
        End Using
        ' Devolver la selección al inicio
        RichTextBox1.SelectionLength = 0
        RichTextBox1.SelectionStart = 0
    End Sub

    ''' <summary>
    ''' Returns an RTF string with the first four columns of every grid row, including the blank new
    ''' row, with each row ended by \line. In RTF, \fs counts half-points, so \fs12 is 6 points and
    ''' \fs20 is 10 points. Cell values are inserted as they are, without escaping.
    ''' </summary>
    Private Function ObtenerContenidoDataGridViewEnRtf(grilla As DataGridView) As String
        Dim rtf As String = "{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}{\colortbl ;\red0\green0\blue0;}\viewkind4\uc1\pard\cf1\fs12"
        For Each row As DataGridViewRow In grilla.Rows
            For Each cell As DataGridViewCell In row.Cells
                If cell.ColumnIndex >= 0 AndAlso cell.ColumnIndex <= 3 Then
                    If cell.Value IsNot Nothing AndAlso Not IsDBNull(cell.Value) Then
                        ' Each value is underlined and followed by a tab.
                        rtf += "\f0\fs20\highlight2\cf0\cb1\ul " + cell.Value.ToString() + "\ulnone\cf0\highlight0\b0\f1\fs17\tab"
                    End If
                End If
            Next
            rtf += "\line"
        Next
        rtf += "}"
        Return rtf
    End Function

    ''' <summary>
    ''' Like the function above, but values are bold. It also draws a box on the grid's own surface
    ''' for each row.
    ''' </summary>
    Private Function ObtenerContenidoDataGridViewEnRtf__(grilla As DataGridView) As String
        Dim rtf As String = "{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}{\colortbl ;\red0\green0\blue0;}\viewkind4\uc1\pard\cf1\fs12"

        For Each row As DataGridViewRow In grilla.Rows
            Dim margen As Integer = 10
            ' The rectangle does not depend on the row, so every pass draws the same box. With no
            ' rows the loop does not run, so Rows(0) is never read.
            Dim targetRect As New RectangleF(margen, margen, grilla.Columns(0).Width + grilla.Columns(1).Width + grilla.Columns(2).Width + grilla.Columns(3).Width, grilla.Rows(0).Height)

            ' Dibujar el cuadrado
            Using g As Graphics = grilla.CreateGraphics()
                Dim pen As New Pen(Color.Black, 2)
                g.DrawRectangle(pen, targetRect.Left - 10, targetRect.Top - 10, targetRect.Width + 20, targetRect.Height + 20)
            End Using

            For Each cell As DataGridViewCell In row.Cells
                If cell.ColumnIndex >= 0 AndAlso cell.ColumnIndex <= 3 Then
                    If cell.Value IsNot Nothing AndAlso Not IsDBNull(cell.Value) Then
                        rtf += "\b " + cell.Value.ToString() + "\b0\tab"
                    End If
                End If
            Next
            rtf += "\line"
        Next

        rtf += "}"
        Return rtf
    End Function

    ''' <summary>
    ''' Takes every column, not just the first four. \fs7 sets a 3.5-point base size.
    ''' </summary>
    Private Function ObtenerContenidoDataGridViewEnRtf_(grilla As DataGridView) As String
        Dim rtf As String = "{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}{\colortbl ;\red0\green0\blue0;}\viewkind4\uc1\pard\cf1\fs7"

        For Each row As DataGridViewRow In grilla.Rows
            For Each cell As DataGridViewCell In row.Cells
                If cell.Value IsNot Nothing AndAlso Not IsDBNull(cell.Value) Then
                    rtf += "\b " + cell.Value.ToString() + "\b0\tab"
                End If
            Next
            rtf += "\line"
        Next

        rtf += "}"
        Return rtf
    End Function

    ''' <summary>
    ''' Uses the same centring arithmetic as the GBModify panel, with the box's current size.
    ''' </summary>
    Private Sub CentrarRichTextBoxEnPantalla()
        Dim centroX As Integer = (Me.ClientSize.Width - RichTextBox1.Size.Width) / 2
        Dim centroY As Integer = (Me.ClientSize.Height - RichTextBox1.Size.Height) / 2
        RichTextBox1.Location = New Point(centroX, centroY)
    End Sub

    ''' <summary>
    ''' Deletes the open line by M_id2 once Mensaje returns True. The Finally block closes the panel
    ''' and reloads the lines whether or not the delete succeeded.
    ''' </summary>
    Private Sub BTDeletoInModify_Click(sender As Object, e As EventArgs) Handles BTDeletoInModify.Click
        If Mensaje(CI("Are you sure to Delete this Item?", "Esta seguro de Borrar este Item")) Then
            Dim deleteQuery As String = "DELETE FROM Recetas2 WHERE id=@id"
            Using command As New SQLiteCommand(deleteQuery, conn)
                command.Parameters.AddWithValue("@id", M_id2)
                Try
                    conn.Open() : command.ExecuteNonQuery() : conn.Close()
                Catch ex As Exception : MsgBox(CI("Error al ejecutar la consulta DELETE:" + ex.Message, "Error al ejecutar la consulta DELETE: " & ex.Message))
                Finally : GBModify.Visible = False : Llenarreceta() : End Try
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Deletes the whole loaded recipe: first its lines by codigo, then its header by id. Each
    ''' delete has its own Try, so a failed line delete still lets the header delete run.
    ''' </summary>
    Private Sub BTDeleteRecipe_Click(sender As Object, e As EventArgs) Handles BTDeleteRecipe.Click
        If Mensaje(CI("Are you sure you Delete the Recipe " & Tnombre.Text, " Esta seguro de Borrar la Receta " & Tnombre.Text)) Then
            ' Lines are matched only by codigo, so every line under this id goes, whatever name it
            ' carries.
            Dim deleteQuery As String = "DELETE FROM Recetas2 WHERE codigo=@codigo"
            Using command As New SQLiteCommand(deleteQuery, conn)
                command.Parameters.AddWithValue("@codigo", CStr(M_id1))
                Try
                    conn.Open() : command.ExecuteNonQuery() : conn.Close()
                Catch ex As Exception : MsgBox(CI("Error al ejecutar la consulta DELETE:" + ex.Message, "Error al ejecutar la consulta DELETE: " & ex.Message))

                End Try
            End Using
            Dim deleteQuery2 As String = "DELETE FROM Recetas1 WHERE id=@id"
            Using command As New SQLiteCommand(deleteQuery2, conn)
                command.Parameters.AddWithValue("@id", CStr(M_id1))
                Try : conn.Open() : command.ExecuteNonQuery() : conn.Close()
                Catch ex As Exception
                    MsgBox(CI("Error al ejecutar la consulta DELETE:" + ex.Message, "Error al ejecutar la consulta DELETE: " & ex.Message))
                Finally
                    ' The grids reload after the header delete, and then the form is reset the
                    ' same way BTRecetaN resets it.
                    LlenarDGV()
                    Llenarreceta()
                    Try
                        ' Errors during the reset are caught and ignored.
                        SW_Ex1 = 0 : SW_Ex2 = 0 : btnGuardar.Visible = False
                        CBLaborTme.Text = "0" : Cooking.Text = "0" : CBTemperture.Text = "0" : TNotas.Text = "" : Tnombre.Text = "" : Tautor.Text = "" : Tnombre.Focus() : DGVRecipes.DataSource = Nothing
                        BTDeleteRecipe.Visible = False
                        LlenarCb_categoria()
                    Catch ex As Exception
                    End Try
                End Try
            End Using
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
    Private Sub Recipes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Saves pending header edits, including a rename, then copies name, category and author to all
    ''' the recipe's lines. This keeps Llenarreceta's four-field match working. Renaming header 7
    ''' from "PAN" to "PAN DULCE" also rewrites every line whose codigo is "7".
    ''' </summary>
    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Try
            If conn.State = ConnectionState.Closed Then conn.Open()

            ' Runs only for a stored header. With SW_Ex1 = 0 the button is only hidden and the
            ' grids reloaded.
            If SW_Ex1 = 1 Then
                Dim cmd As New SQLiteCommand("UPDATE Recetas1 Set nombre =@nombre,labortime= @labortime ,categoria= @categoria, cooktime=@cooktime,autor= @autor, temperatura= @temperatura, personas=@personas, notas =@notas where id=@id ", conn)
                cmd.Parameters.AddWithValue("@nombre", Tnombre.Text)
                cmd.Parameters.AddWithValue("@labortime", CBLaborTme.Text)
                cmd.Parameters.AddWithValue("@categoria", cbCategoria.Text)
                cmd.Parameters.AddWithValue("@cooktime", Cooking.Text)
                cmd.Parameters.AddWithValue("@autor", Tautor.Text)
                cmd.Parameters.AddWithValue("@temperatura", CBTemperture.Text)
                cmd.Parameters.AddWithValue("@personas", CBPersonas.Text)
                cmd.Parameters.AddWithValue("@notas", TNotas.Text)
                cmd.Parameters.AddWithValue("@id", CStr(M_id1))
                cmd.ExecuteNonQuery()
                Threading.Thread.Sleep(400)
                ' Lines are found by codigo alone, so they are renamed even though their old name
                ' no longer matches the header.
                Dim command As New SQLiteCommand("Update  Recetas2 set nombre=@nombre,categoria=@categoria,autor =@autor WHERE codigo=@codigo", conn)
                command.Parameters.AddWithValue("@nombre", Tnombre.Text)
                command.Parameters.AddWithValue("@categoria", cbCategoria.Text)
                command.Parameters.AddWithValue("@autor", Tautor.Text)
                command.Parameters.AddWithValue("@codigo", M_id1.ToString())
                command.ExecuteNonQuery()
                Threading.Thread.Sleep(400)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & " -ERROR-")
        Finally
            ' The connection is closed before the reloads, because both open it unconditionally.
            If conn.State = ConnectionState.Open Then conn.Close()
            btnGuardar.Visible = False
            LlenarDGV()
            Llenarreceta()
        End Try
    End Sub

    ''' <summary>
    ''' This and the handlers below show btnGuardar when their own field differs from the snapshot
    ''' taken at the header click, and only while a stored header is loaded. Each one looks only at
    ''' its own field, so the field changed last decides visibility.
    ''' </summary>
    Private Sub Tnombre_TextChanged(sender As Object, e As EventArgs) Handles Tnombre.TextChanged
        If Tnombre.Text <> M_nombre And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

    Private Sub Tautor_TextChanged(sender As Object, e As EventArgs) Handles Tautor.TextChanged
        If Tautor.Text <> M_autor And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged fires on list selection, so typing a new value into this combo does not
    ''' update btnGuardar.
    ''' </summary>
    Private Sub CBLaborTme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBLaborTme.SelectedIndexChanged
        If CBLaborTme.Text <> M_labortime And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

    Private Sub Cooking_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cooking.SelectedIndexChanged
        If Cooking.Text <> M_cooktime And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

    Private Sub CBTemperture_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBTemperture.SelectedIndexChanged
        If CBTemperture.Text <> M_temperatura And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

    Private Sub CBPersonas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBPersonas.SelectedIndexChanged
        If CBPersonas.Text <> M_personas And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

    Private Sub TNotas_TextChanged(sender As Object, e As EventArgs) Handles TNotas.TextChanged
        If TNotas.Text <> M_notas And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

    ''' <summary>
    ''' Category is checked both on selection and on typed text, using the same rule.
    ''' </summary>
    Private Sub cbCategoria_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cbCategoria.SelectedIndexChanged
        If cbCategoria.Text <> M_categoria And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

    ''' <summary>
    ''' Also raised when LlenarCb_categoria rebinds the list; callers set SW_Ex1 = 0 before that, so
    ''' the button stays hidden.
    ''' </summary>
    Private Sub cbCategoria_TextChanged(sender As Object, e As EventArgs) Handles cbCategoria.TextChanged
        If cbCategoria.Text <> M_categoria And SW_Ex1 = 1 Then : btnGuardar.Visible = True : Else : btnGuardar.Visible = False : End If
    End Sub

End Class
