' Main window of a recipe program: it restores the saved language, loads licence and owner details
' from the SQLite Setup table, and decides which trial or registration form to show. It also
' relabels the UI in English or Spanish and copies the database file for backup and restore. Its
' methods share program-wide variables such as idioma, IndiceIdioma, Clave1, Clave2, Fecha,
' Usuario, Mail and DiferenciaDeDias. Load runs revisamos last, and revisamos calls Rev_CI before
' its final branch because Rev_CI is what sets DiferenciaDeDias.
Imports System.Data.SQLite
Imports System.IO


Public Class Main

    ''' <summary>
    ''' Single connection built from dbPath when the form is created; revisamos opens it and runs
    ''' its read, its count and its update on it.
    ''' </summary>
    Dim conn As New SQLiteConnection("Data Source=" & dbPath & ";Version=3;UseUTF8Encoding=True;")
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting value 0 selects US and 1 selects SP; any other value leaves idioma unchanged.
        IndiceIdioma = My.Settings.idioma_

        If IndiceIdioma = 0 Then
            idioma = "US"
        ElseIf IndiceIdioma = 1 Then
            idioma = "SP"
        End If
        ' Label2 holds the current language code; the banner choice here and the click toggle both
        ' read it.
        Label2.Text = idioma
        If Label2.Text = "SP" Then
            PictureBox1.Image = My.Resources.Resources.spbanner
        ElseIf Label2.Text = "US" Then
            PictureBox1.Image = My.Resources.Resources.usbanner
        End If

        ' Dividing by 1 puts Label1 at the bottom edge, centred horizontally: an 800-wide client
        ' area with a 200-wide label gives x = 300. PictureBox2 is centred on both axes.
        Label1.Location = New Point((ClientSize.Width - Label1.Width) \ 2, (ClientSize.Height - Label1.Height) \ 1)
        PictureBox2.Location = New Point((ClientSize.Width - PictureBox2.Width) \ 2, (ClientSize.Height - PictureBox2.Height) \ 2)

        Call Iniciamos()
        Call TMain()
        revisamos()
    End Sub

    Public Sub revisamos()
        Try


            Using New SQLiteConnection(connectionString)
                conn.Open()

                ' Only the row with id 1 is read. A NULL column becomes "", and if the row is
                ' missing the shared variables keep whatever values they already had.
                Dim query = "SELECT clave1, clave2, fecha, owner, mail FROM Setup WHERE id = 1"
                Using cmd As New SQLiteCommand(query, conn)
                    Using reader As SQLiteDataReader = cmd.ExecuteReader()
                        If reader.Read Then
                            Clave1 = If(Not reader.IsDBNull(0), reader.GetString(0), "")
                            Clave2 = If(Not reader.IsDBNull(1), reader.GetString(1), "")
                            Fecha = If(Not reader.IsDBNull(2), reader.GetString(2), "")
                            Usuario = If(Not reader.IsDBNull(3), reader.GetString(3), "")
                            Mail = If(Not reader.IsDBNull(4), reader.GetString(4), "")
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(CI("Error " & ex.Message, "Error " & ex.Message))
        End Try



        If Usuario = "" Or Mail = "" Then
            Do While (Not Usuario = "") And (Not Mail = "")
                Pedir_Correo.Show()
            Loop
        End If

        If Clave1 = "" Then
            ' Fills 25 random bytes, since the array bound is 24. Each byte becomes a char from 0
            ' to 255, and the string is then UTF-8 encoded. Chars of 128 or more take two bytes,
            ' so the encoded input runs from 25 to 50 bytes, and the Base64 key is 36 to 68
            ' characters long.
            Dim sb As New System.Text.StringBuilder() 'Generate first key
            Dim bytes(24) As Byte
            Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
                rng.GetBytes(bytes)
            End Using

            For i As Integer = 0 To 24 '(0 to 24)
                Dim ch As Char = Convert.ToChar(bytes(i))
                sb.Append(ch)
            Next
            Dim C1 As String = sb.ToString()
            Clave1 = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(C1))

        End If
        If Fecha = "" Then
            ' Start of the trial period. Rev_CI parses this text back with DateTime.Parse to count
            ' the days elapsed.
            Fecha = Now.ToString("MM/dd/yyyy")
        End If
        If Clave2 = "" Then
            ' The update runs only when the id 1 row exists. It stores clave2 as "TEST", but the
            ' in-memory Clave2 stays empty for the comparisons below.
            Dim Bck As String
            Bck = ("SELECT COUNT(*) FROM Setup WHERE id = 1")
            Using command As New SQLiteCommand(Bck, conn)
                Dim count As Integer = Convert.ToInt32(command.ExecuteScalar()) ' record count
                If count = 1 Then 'if regs = 1 do update regs
                    Dim sqlupdate As String = "UPDATE Setup SET clave1 = @clave1,clave2 = @clave2, fecha = @fecha, owner = @owner, mail = @mail WHERE id = 1"

                    Using cmdupdate As New SQLiteCommand(sqlupdate, conn)
                        cmdupdate.Parameters.AddWithValue("@clave1", Clave1)
                        cmdupdate.Parameters.AddWithValue("@clave2", "TEST")
                        cmdupdate.Parameters.AddWithValue("@fecha", Fecha)
                        cmdupdate.Parameters.AddWithValue("@owner", Usuario)
                        cmdupdate.Parameters.AddWithValue("@mail", Mail)
                        cmdupdate.ExecuteNonQuery()
                    End Using
                End If
            End Using

        End If
        ' Matching keys hide the licence menu item.
        If Clave1 = Clave2 Then
            DONACIONMenuItem.Visible = False
        End If

        ' Must run before the branch below, because it computes DiferenciaDeDias from Fecha.
        Rev_CI()

        ' Missing owner details take priority over the trial checks. When more than 30 days have
        ' passed and the keys match, no branch applies and GRBTest keeps its current visibility.
        ' This runs inside Load, which Show would follow by showing Main, so the Hide waits for it.
        If Trim(Usuario) = "" Or Trim(Mail) = "" Then
            BeginInvoke(New MethodInvoker(AddressOf Hide))
            Pedir_Correo.Show()
        ElseIf DiferenciaDeDias > 30 And Not Clave1 = Clave2 Then
            BeginInvoke(New MethodInvoker(AddressOf Hide))
            GRBTest.Visible = False
            TieneClave.Show()
        ElseIf DiferenciaDeDias <= 30 And Not Clave1 = Clave2 Then
            GRBTest.Visible = True
        ElseIf DiferenciaDeDias <= 30 And Clave1 = Clave2 Then
            GRBTest.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Disposes the form and then exits the whole application, not only this window.
    ''' </summary>
    Private Sub Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        Close()
        Application.Exit()
    End Sub

    Private Sub RecipesMenuItem_Click(sender As Object, e As EventArgs) Handles RecipesMenuItem.Click
        Recipes.Show()
    End Sub

    ''' <summary>
    ''' Toggles between US and SP. Rev_CI then saves the choice and relabels every control.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        If Label2.Text = "US" Then
            PictureBox1.Image = My.Resources.Resources.spbanner
            Label2.Text = "SP"
            idioma = Label2.Text
        ElseIf Label2.Text = "SP" Then
            PictureBox1.Image = My.Resources.Resources.usbanner
            Label2.Text = "US"
            idioma = Label2.Text

        End If
        Call Rev_CI()

    End Sub


    ''' <summary>
    ''' Maps idioma back to its index and saves it in My.Settings, so the next Load restores the
    ''' same language. It then relabels the controls and computes the trial days.
    ''' </summary>
    Public Sub Rev_CI()

        If idioma = "US" Then
            IndiceIdioma = 0
        ElseIf idioma = "SP" Then
            IndiceIdioma = 1
        End If

        My.Settings.idioma_ = IndiceIdioma
        My.Settings.Save()


        Me.Text = CI("My recipes", "Mis Recetas")
        FILESToolStrip.Text = CI("FILES", "ARCHIVOS")
        RecipesMenuItem.Text = CI("RECIPE MAINTENANCE", "MANTENIMIENTO DE RECETAS")
        REPORTSMenuItem.Text = CI("REPORTS", "REPORTES")
        BACKUPMenuItem.Text = CI("BACKUP", "COPIA DE SEGURIDAD")
        EXITMenuItem.Text = CI("EXIT", "SALIR")
        Label1.Text = CI("Welcome to My Recipes", "Bienvenido a Mis Recetas")
        HELPToolStrip.Text = CI("HELP", "AYUDA")
        ABOUTMenuItem.Text = CI("ABOUT US", "NOSOTROS")
        DONACIONMenuItem.Text = CI("Licence", "Licencia")
        LinkLabel1.Text = CI("Pay Here PayPal", "Pague Aqui PayPal")
        GRBTest.Text = CI("Trial Period", "Periodo Prueba")

        Try
            Dim fechaActual As Date = DateTime.Now
            Dim FECHADB As Date = DateTime.Parse(Fecha)
            ' Days counts whole days and drops the remainder: 10 days and 5 hours since Fecha
            ' gives 10, so the label shows 20 days remaining. If Fecha fails to parse, the empty
            ' Catch leaves DiferenciaDeDias and Label3 unchanged.
            DiferenciaDeDias = fechaActual.Subtract(FECHADB).Days
            If DiferenciaDeDias <= 30 Then
                Label3.Text = CI("Registered To: " & Usuario & vbCrLf & "Email: " & Mail & vbCrLf & "Licence:" & Clave2 & vbCrLf & "Days Remaining:" & 30 - DiferenciaDeDias, "Registrado A: " & Usuario & vbCrLf & "Correo Electronico: " & Mail & vbCrLf & "Licencia:" & Clave2 & vbCrLf & "Dias Restantes:" & 30 - DiferenciaDeDias)
            Else
                ' Past 30 days the trial group box is hidden, whatever the keys are.
                GRBTest.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label2_TextChanged(sender As Object, e As EventArgs) Handles Label2.TextChanged

    End Sub

    Private Sub REPORTSMenuItem_Click(sender As Object, e As EventArgs) Handles REPORTSMenuItem.Click
        Reportes.Show()
    End Sub

    Private Sub BACKUPMenuItem_Click(sender As Object, e As EventArgs) Handles BACKUPMenuItem.Click
        RealizarCopiaSeguridad()
    End Sub

    ''' <summary>
    ''' Copies the database file into a Backup folder beside it, naming the copy by year, month,
    ''' day, hour and minute. File.Copy here does not overwrite, so a second backup within the same
    ''' minute ends in the error message.
    ''' </summary>
    Private Sub RealizarCopiaSeguridad()
        Dim origen As String = dbPath

        Dim destinoDirectory As String = Path.Combine(Path.GetDirectoryName(origen), "Backup")
        Dim destinoFileName As String = "BACKUP_" & DateTime.Now.ToString("yyyyMMdd_HHmm")

        If Not Directory.Exists(destinoDirectory) Then
            Directory.CreateDirectory(destinoDirectory)
        End If

        Dim destino As String = Path.Combine(destinoDirectory, destinoFileName & ".sqlite")

        Try
            File.Copy(origen, destino)
            MessageBox.Show(CI("Backup successfully created at: " & destino, "Copia de seguridad creada exitosamente en: " & destino))
        Catch ex As Exception
            MessageBox.Show(CI("Error creating backup: ", "Error al crear la copia de seguridad: ") & ex.Message)
        End Try
    End Sub

    Private Sub EXITMenuItem_Click(sender As Object, e As EventArgs) Handles EXITMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub RESTOREToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RESTOREToolStripMenuItem.Click
        RestaurarCopiaSeguridad()
    End Sub

    ''' <summary>
    ''' Overwrites the database file at dbPath with the chosen backup. Cancelling the dialog does
    ''' nothing, and copy errors are shown in a message box.
    ''' </summary>
    Private Sub RestaurarCopiaSeguridad()
        Dim origen As String = dbPath
        Dim destinoDirectory As String = Path.Combine(Path.GetDirectoryName(origen), "Backup")

        Dim openFileDialog As New OpenFileDialog()
        openFileDialog.InitialDirectory = destinoDirectory
        openFileDialog.Filter = "Archivos SQLite (*.sqlite)|*.sqlite|Todos los archivos (*.*)|*.*"
        openFileDialog.FilterIndex = 1
        openFileDialog.RestoreDirectory = True

        If openFileDialog.ShowDialog() = DialogResult.OK Then
            Try
                Dim backupFilePath As String = openFileDialog.FileName
                File.Copy(backupFilePath, origen, True)
                MessageBox.Show(CI("Backup successfully restored from: " & backupFilePath, "Copia de seguridad restaurada exitosamente desde: " & backupFilePath))
            Catch ex As Exception
                MessageBox.Show(CI("Error restoring backup: ", "Error al restaurar la copia de seguridad: ") & ex.Message)
            End Try
        End If
    End Sub

    Private Sub ABOUTMenuItem_Click(sender As Object, e As EventArgs) Handles ABOUTMenuItem.Click
        About.Show()
        ' Besides showing the About form, this asks explorer.exe to open a web address.
        Process.Start("explorer.exe", "https://developer.example")
    End Sub

    Private Sub DONACIONToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DONACIONMenuItem.Click
        Donacion.Show()
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Public Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' AbrirDireccion is handed the donation page address.
        AbrirDireccion("https://www.paypal.com/donate/?hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub Main_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Ends this thread's message loop when the form starts closing, before FormClosing's
        ' Application.Exit.
        Application.ExitThread()
    End Sub
End Class
