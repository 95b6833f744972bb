Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Data
Imports System.Data.SQLite
Imports System.IO.File

''' <summary>
''' Holds "US" or "SP"; CI returns its fallback text for any other value, so every caller that
''' changes this must use exactly one of those two codes.
''' </summary>
Module Module1
    Public idioma As String = "US"
    Public dbPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "MisRecetas.sqlite"

    Public MColor As System.Drawing.Color
    Public Clave1 As String
    Public Clave2 As String
    Public Fecha As String
    Public Usuario As String
    Public Mail As String
    Public M_id1 As Integer, M_id2 As String

    Public MMensaje As String
    Public IndiceIdioma, SW_Ex1, SW_Ex2, DiferenciaDeDias, Digitar123 As Integer

    Public M_nombre As String
    Public M_categoria As String
    Public M_autor As String
    Public M_cantidad As String
    Public M_medida As String
    Public M_ingrediente As String
    Public M_comentario As String
    Public M_estado As String

    Public M_codigo As String

    Public M_labortime As String
    Public M_cooktime As String
    Public M_temperatura As String
    Public M_personas As String
    Public M_notas As String

    Public conn As SQLiteConnection
    Public connStr, connectionString, configDb As String
    Public M_directorio, BaseDatos As String


    ''' <summary>
    ''' Opens and closes one connection only to surface an opening error at startup. With no
    ''' FailIfMissing setting, SQLite creates the file at dbPath when it is absent.
    ''' </summary>
    Public Sub Iniciamos()
        ' Instantiate a new connection object with a connection string.
        Dim cnn As New SQLiteConnection("Data Source=" & dbPath & ";Version=3;UseUTF8Encoding=True;")
        Try
            ' Open the connection.
            cnn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message + "-ERROR-Iniciamos")
        Finally

            cnn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The table step runs on every start, not only after the existence check. That is harmless
    ''' because each CREATE uses IF NOT EXISTS and the Setup row is inserted only when missing.
    ''' </summary>
    Public Sub TMain()

        Dim connectionString As String = "Data Source=" & dbPath & ";Version=3;"

        ' Verifica la existencia de la base de datos y la tabla 'Recetas1' antes de cualquier operación
        If Not VerificarExistenciaBaseDatos(connectionString) Then
            ' La base de datos o la tabla no existe, entonces crea la base de datos y la tabla
            CrearBaseDeDatos(connectionString)
        End If

        ' Llama al método para verificar y crear la tabla 'Recetas' si no existe
        VerificarYCrearTablaRecetas(connectionString)

    End Sub

    ''' <summary>
    ''' Returns True only when a table named exactly "Recetas1" is listed. Any error is shown in a
    ''' message box and the result stays False.
    ''' </summary>
    Public Function VerificarExistenciaBaseDatos(connectionString As String) As Boolean
        Dim yaExiste As Boolean = False

        Try
            ' Intenta crear la conexión a la base de datos
            Using conn As New SQLiteConnection(connectionString)
                conn.Open()

                ' Obtiene la lista de tablas en la base de datos
                Dim tablas As DataTable = conn.GetSchema("Tables")

                ' Verifica si la tabla "Recetas1" existe
                For Each fila As DataRow In tablas.Rows
                    If fila("TABLE_NAME").ToString() = "Recetas1" Then
                        yaExiste = True
                        Exit For
                    End If
                Next

                conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message + "-Error-")
        End Try

        Return yaExiste
    End Function

    Public Sub CrearBaseDeDatos(connectionString As String)
        ' Opening creates the file at the connection string's path when it is absent, and never
        ' empties one that is there.
        Using cnn As New SQLiteConnection(connectionString) : cnn.Open() : End Using

    End Sub
    Public Sub VerificarYCrearTablaRecetas(connectionString As String)
        ' Crear una nueva conexión a partir de la nueva cadena de conexión
        Using conn As New SQLiteConnection(connectionString)
            Dim cnn As New SQLiteConnection(connectionString)

            Try
                ' Abre la conexión
                cnn.Open()
                Dim cmd As SQLiteCommand = cnn.CreateCommand()
                ' Crear tabla Recetas2 si no existe
                cmd.CommandText = "CREATE TABLE IF Not EXISTS Recetas2 (id INTEGER PRIMARY KEY,nombre TEXT Not NULL,categoria TEXT Not NULL,autor TEXT Not NULL,cantidad TEXT Not NULL,medida TEXT,ingrediente TEXT,comentario TEXT,estatus TEXT Not NULL DEFAULT 'ACTIVO',codigo TEXT )"
                cmd.ExecuteNonQuery()
                ' Crear tabla Recetas1 si no existe               
                cmd.CommandText = "CREATE TABLE IF NOT EXISTS Recetas1 (id INTEGER PRIMARY KEY,nombre TEXT NOT NULL,categoria TEXT NOT NULL,autor TEXT NOT NULL,labortime TEXT NOT NULL,cooktime TEXT NOT NULL,temperatura TEXT NOT NULL,personas TEXT NOT NULL,notas TEXT NOT NULL,foto1 BLOB DEFAULT 0xFFFFFF,foto2 BLOB DEFAULT 0xFFFFFF)"
                cmd.ExecuteNonQuery()
                ' Crear tabla Setup si no existe
                cmd.CommandText = "CREATE TABLE IF NOT EXISTS Setup (id INTEGER PRIMARY KEY,clave1 TEXT NOT NULL,clave2 TEXT NOT NULL,fecha TEXT NOT NULL,owner TEXT NOT NULL,mail TEXT NOT NULL)"
                cmd.ExecuteNonQuery()

                ' Verificar si ya existe un registro con id = 1 en Setup
                Dim queryCheck As String = "SELECT COUNT(*) FROM Setup WHERE id = 1"
                Using cmd2 As New SQLiteCommand(queryCheck, cnn)
                    Dim count As Integer = Convert.ToInt32(cmd2.ExecuteScalar())
                    If count = 0 Then
                        ' Insertar un registro inicial en Setup si no existe
                        Dim queryInsert As String = "INSERT INTO Setup (id, clave1, clave2, fecha, owner, mail) VALUES (1, @clave1, @clave2, @fecha, @owner, @mail)"
                        Using cmd3 As New SQLiteCommand(queryInsert, cnn)
                            ' Every Setup column is NOT NULL, so the seed row uses empty strings
                            ' instead of Nothing.
                            cmd3.Parameters.AddWithValue("@clave1", "")
                            cmd3.Parameters.AddWithValue("@clave2", "")
                            cmd3.Parameters.AddWithValue("@fecha", "")
                            cmd3.Parameters.AddWithValue("@owner", "")
                            cmd3.Parameters.AddWithValue("@mail", "")
                            cmd3.ExecuteNonQuery()
                        End Using
                    End If
                End Using

            Catch ex As Exception
                MessageBox.Show("Error al crear la tabla: " & ex.Message)
            Finally
                If cnn.State = ConnectionState.Open Then
                    cnn.Close()
                End If

            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Returns the English text for "US" and the Spanish text for "SP". Any other idioma gives the
    ''' fixed message instead of either text.
    ''' </summary>
    Public Function CI(textoIngles As String, textoEspañol As String) As String
        Dim resultado As String

        ' Evaluar el idioma y devolver el texto apropiado
        Select Case idioma
            Case "US"
                resultado = textoIngles
            Case "SP"
                resultado = textoEspañol
            Case Else
                resultado = "Idioma no compatible"
        End Select

        Return resultado
    End Function
    ''' <summary>
    ''' Returns False for Nothing. The State access is late bound, and any error it raises is
    ''' swallowed, leaving the result at its default of False.
    ''' </summary>
    Public Function ConexionEstaAbierta(ByVal conn As Object) As Boolean
        Dim resultado As Boolean


        ' Asegurarse de que la conexión no sea Nothing
        If conn IsNot Nothing Then
            ' Intentar acceder a una propiedad o método que solo está disponible en una conexión abierta
            On Error Resume Next

            resultado = (conn.State = 2)
            '   2 estado abierto, 0 = Cerrado 4= conectando 8 ejecutando 16 recuperando

            On Error GoTo 0
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Mono's DataGridView raises no RowHeaderMouseClick, and a click on a row header leaves the
    ''' current row where it was. On Mono, a click there makes that row current and calls the
    ''' form's own handler; on .NET the grid raises the event itself. The blank entry row is not
    ''' made current, because Mono then adds empty rows in front of it; the handler refuses it.
    ''' </summary>
    Public Sub ClicEnEncabezadoDeFila(grilla As DataGridView, e As MouseEventArgs, manejador As Action(Of Object, DataGridViewCellMouseEventArgs))
        Dim info As DataGridView.HitTestInfo = grilla.HitTest(e.X, e.Y)
        If Type.GetType("Mono.Runtime") Is Nothing OrElse info.Type <> DataGridViewHitTestType.RowHeader Then Exit Sub
        If Not grilla.Rows(info.RowIndex).IsNewRow Then grilla.CurrentCell = grilla.Rows(info.RowIndex).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
        manejador(grilla, New DataGridViewCellMouseEventArgs(-1, info.RowIndex, e.X, e.Y, e))
    End Sub

    ''' <summary>
    ''' Mono 6.8 fails every Process.Start of an address, so on Mono the address goes to xdg-open,
    ''' the desktop's opener; on .NET the shell hands it to the browser.
    ''' </summary>
    Public Sub AbrirDireccion(direccion As String)
        If Type.GetType("Mono.Runtime") Is Nothing Then Process.Start(direccion) Else Process.Start("xdg-open", direccion)
    End Sub

    Public Function Mensaje(ByVal tx As String) As Boolean
        ' Only Yes returns True. Any other result falls out of the Select and the function returns
        ' the Boolean default, False.
        Select Case MessageBox.Show(tx, CI("Cofirmation", "Confirmación"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                Return True
            Case Windows.Forms.DialogResult.No
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Reports only whether a network connection is available, not whether a given server can be
    ''' reached. Any exception counts as offline.
    ''' </summary>
    Public Function IsInternetAvailable() As Boolean
        Dim net As New Microsoft.VisualBasic.Devices.Network

        Try
            If net.IsAvailable Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
