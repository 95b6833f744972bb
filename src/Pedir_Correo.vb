' Collects a name and email to register the program, with every label and message in the language
' CI picks. On load, a failed network check shows MensajeConFondo through the shared MColor and
' MMensaje values, then the form prefills from the shared Usuario and Mail. Button1 validates the
' input, stores the trimmed values in those shared fields and calls guardar. guardar writes them
' to Setup row 1 and then calls EnviarCorreo. EnviarCorreo sends two messages over SMTP, may open
' TieneClave, shows Main and hides this form.
Imports System.Data.OleDb
Imports System.Net
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Imports System.Data.SQLite

Public Class Pedir_Correo
    ''' <summary>
    ''' Connection to the same file as dbPath, opened and closed only inside guardar.
    ''' </summary>
    Dim conn As New SQLiteConnection("Data Source=" & dbPath & ";Version=3;UseUTF8Encoding=True;")
    Private Sub Pedir_Correo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Form As New MensajeConFondo
        ' IsInternetAvailable also returns False when its check throws, so any error leads to the
        ' message branch.
        If IsInternetAvailable() = True Then
        Else
            ' MensajeConFondo reads MColor and MMensaje in its Load handler, so both must be set
            ' before ShowDialog.
            MColor = Color.GreenYellow
            MMensaje = CI("To register the use of the application, an internet connection is required. Try again." & vbCrLf &
                          "Thanks," & vbCrLf & vbCrLf &
                          "Mellavik System Solution",
                          "Para registrar el uso de la aplicacion se requiere de una coneccion a internet. Intente nuevamente." & vbCrLf &
                          "Gracias," & vbCrLf & vbCrLf &
                          "Mellavik System Solution")
            Form.ShowDialog()
            Application.ExitThread()
        End If

        Me.Text = CI("REGISTER PROGRAM", "REGISTRAR PROGRAMA")

        Label1.Text = CI("Name & Last Name", "Nombre & Apellido")
        Label2.Text = CI("Email", "Correo Electronico")
        Label3.Text = CI("RE Email", "Repita Correo Electronico")

        ' Prefills only when both shared values have non-blank text; Trim and Len treat Nothing as
        ' empty, so a first run leaves the boxes empty.
        If Len(Trim(Usuario)) > 0 And Len(Trim(Mail)) > 0 Then
            Tname.Text = Trim(Usuario)
            TEmail.Text = Trim(Mail)
        Else
            Tname.Text = ""
            TEmail.Text = ""
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Checks for empty boxes, then a mismatch, then the format; each failure shows a message,
        ' focuses a box and returns before anything is stored.
        If Tname.Text = "" Or TEmail.Text = "" Or TRemail.Text = "" Then
            MessageBox.Show(CI("Check first and last name or email or rewrite email is empty", "Verifique el nombre y apellido o el correo electrónico o re-escribir el correo electrónico estan vacíos"))
            Tname.Focus()
            Return
        End If

        If TEmail.Text <> TRemail.Text Then
            MessageBox.Show(CI("Check your email, they are not the same", "Revise su correo, no son iguales"))
            TRemail.Focus()
            Return
        End If

        ' Validar el formato del correo electrónico
        If Not IsValidEmail(TEmail.Text) Then
            MessageBox.Show(CI("The email address that you have written has an error, please rectify it.", "La direccion de correo que usted a escrito tiene un error rectifique"))
            TEmail.Focus()
            Return
        End If

        ' guardar and the user's mail read these shared values, so they must be set before guardar
        ' is called.
        Mail = Trim(TEmail.Text)
        Usuario = Trim(Tname.Text)

        guardar()

    End Sub

    Public Sub guardar()

        ' Updates only row id 1, which VerificarYCrearTablaRecetas inserts with empty fields;
        ' without that row the update changes nothing.
        Dim query As String = "UPDATE Setup SET  owner = @owner, mail = @mail WHERE id = 1"

        Using cmd As New SQLiteCommand(query, conn)
            cmd.Parameters.AddWithValue("@owner", Trim(Usuario))
            cmd.Parameters.AddWithValue("@mail", Trim(Mail))

            ' Closes first because calling Open on an already open connection throws.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
            conn.Open()

            cmd.ExecuteNonQuery()
            conn.Close()
        End Using

        ' An exception from the update leaves guardar here, so EnviarCorreo is not reached.
        EnviarCorreo()

    End Sub
    Private Sub EnviarCorreo()
        Try
            ' Enviar el correo
            Dim mensaje As New MailMessage()
            mensaje.From = New MailAddress("registro@misrecetas.example")
            mensaje.To.Add("registro@misrecetas.example")
            mensaje.Subject = "REGISTRO Mis Recetas"
            ' The registration message carries Clave1 along with the raw text of both boxes.
            mensaje.Body = "Usuario Nombre: " & Tname.Text & vbCrLf & " Correo: " & TEmail.Text & vbCrLf & "Esta es la clave para el sistema: " & Clave1

            ' The server name comes from application settings; port 587 is used with SSL enabled.
            Dim smtp As New SmtpClient(My.Settings.ServidorSmtp)
            smtp.Port = 587
            smtp.Credentials = New NetworkCredential("registro@misrecetas.example", "YOUR_SMTP_PASSWORD")
            smtp.EnableSsl = True
            smtp.Send(mensaje)

            MessageBox.Show(CI("Email sent correctly" & vbCrLf &
                               "Enter this page to make your Donation payment: https://www.paypal.com/donate/?hosted_button_id=YOUR_BUTTON_ID" & vbCrLf &
                               "Check your email. You receive a Licence Code that you must enter in the field when prompted." & vbCrLf &
                               "Thank you registro@misrecetas.example",
                               "Correo enviado correctamente" & vbCrLf &
                               "Entre a esta pagina para hacer su Pago de donacion: https://www.paypal.com/donate/?hosted_button_id=YOUR_BUTTON_ID" & vbCrLf &
                               "Verifique su correo. Le Llega un Licencia Codigo que debe  Introducir en el campo cuando se le solicite." & vbCrLf &
                               " Gracias registro@misrecetas.example"))
        Catch ex As Exception
            MessageBox.Show(CI("Error sending mail: " & ex.Message, "Error al enviar el correo: " & ex.Message))

        End Try

        ' DateDiff turns the Fecha string into a date: if Fecha is 31 days ago and Clave2 is
        ' "TEST", 31 > 30 and TieneClave opens. "And" evaluates both sides, so Fecha is always
        ' converted.
        If DateDiff("d", Fecha, Date.Now) > 30 And Clave2 = "TEST" Then
            TieneClave.Show()
        End If

        ' Errors from the user's copy are caught and ignored, so a failed send still reaches Main.
        Try
            ' Enviar correo a las personas que descargaron el programa
            ' Enviamos el correo a quien nos dio el mail

            Dim MMmensaje As String = CI("Sir/Madam: " & Tname.Text & vbCrLf & vbCrLf &
                                         "Thank you for registering and then I invite you to support us by making a small donation Enter here: https://www.paypal.com/donate/?hosted_button_id=YOUR_BUTTON_ID " & vbCrLf &
                                         "YOU WILL RECEIVE THE KEY CODE in your registered email " & Mail & vbCrLf & vbCrLf &
                                         "I am Working to Implement Productive and Practical Ideas." & vbCrLf &
                                         "Thank you, " & vbCrLf &
                                         "Mellavik System Solution",
                                         "Señor/Señora: " & Tname.Text & vbCrLf & vbCrLf &
                                         "Gracias por Registrarse y a continuacion le invito a usted Apoyarnos haciendo una pequeña donación  Entra Aqui: https://www.paypal.com/donate/?hosted_button_id=YOUR_BUTTON_ID " & vbCrLf &
                                         " Y RECIBIRA LA CLAVE CODIGO en su correo registrado " & Mail & vbCrLf & vbCrLf &
                                         "Estoy Trabajando Para Implementar Ideas Productivas y Practicas." & vbCrLf &
                                         "Gracias, " & vbCrLf &
                                         "Mellavik System Solution")

            Dim mensajeUsuario As New MailMessage
            mensajeUsuario.From = New MailAddress("registro@misrecetas.example")
            ' The recipient is the raw box text, while the body quotes the trimmed Mail.
            mensajeUsuario.To.Add(TEmail.Text)
            mensajeUsuario.Subject = "RE-REGISTRO Mis Recetas"
            mensajeUsuario.Body = MMmensaje
            Dim smtpUsuario As New SmtpClient(My.Settings.ServidorSmtp)
            smtpUsuario.Port = 587
            smtpUsuario.Credentials = New NetworkCredential("registro@misrecetas.example", "YOUR_SMTP_PASSWORD")
            smtpUsuario.EnableSsl = True
            smtpUsuario.Send(mensajeUsuario)

        Catch ex As Exception

        End Try

        If DateDiff("d", Fecha, Date.Now) > 30 And Clave2 = "TEST" Then
            TieneClave.Show()
        End If

        ' si son 30 dias o menos, mostramos GRBTest en Main

        If DiferenciaDeDias <= 30 Then
            Main.GRBTest.Visible = True
        End If

        Main.Show()

        ' Hiding instead of closing keeps FormClosing from running, because that handler would end
        ' the message loop while Main is showing.
        Me.Hide()

    End Sub

    ' Validamos un correo
    Private Function IsValidEmail(ByVal correo As String) As Boolean
        ' Definir una expresión regular para validar el formato del correo electrónico
        Dim regex As String = "^[a-zA-Z0-9._%+-]+@[a-zA-Z0-9.-]+\.[a-zA-Z]{2,}$"
        Dim re As New Regex(regex)

        Return re.Match(correo).Success
    End Function


    Private Sub Pedir_Correo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing this form ends the thread's message loop, which closes every form the loop runs.
        Application.ExitThread()
    End Sub

End Class
