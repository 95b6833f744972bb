' Checks a typed license key against Clave1 and, on a match, saves it to the Setup table, hides
' this form and shows Main with its donation menu item and GRBTest hidden. Wrong keys are counted
' in Digitar123, and the third miss ends the thread. On load, each label text is chosen by CI from
' an English and a Spanish version, and the registration label includes Usuario and Mail.
Imports System.Data.SQLite
Public Class TieneClave
    ''' <summary>
    ''' Built from dbPath when the form is created; guardar opens and closes it around each update
    ''' rather than keeping it open.
    ''' </summary>
    Dim conn As New SQLiteConnection("Data Source=" & dbPath & ";Version=3;UseUTF8Encoding=True;")

    Public Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        AbrirDireccion("https://www.paypal.com/donate/?hosted_button_id=YOUR_BUTTON_ID")
    End Sub


    Private Sub BTOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTOk.Click
        ' Exact string comparison of the typed text against the stored key, with no trimming, so
        ' stray spaces count as a miss.
        If Clave1 = TXclave.Text Then
            MessageBox.Show(CI("The key is correct", "La clave es correcta"))
            ' Saving happens before the form hides, so Clave2 is already stored when Main appears.
            guardar()
            Me.Hide()
            Main.DONACIONMenuItem.Visible = False
            Main.GRBTest.Visible = False
            Main.Show()
            Exit Sub
        Else
            ' This form never resets the counter; starting from 0, the first and second misses (1,
            ' 2) ask for a retry and the third (3) falls through to exit.
            Digitar123 = Digitar123 + 1
            If Digitar123 < 3 Then
                MessageBox.Show(CI("The key is NOT correct, Try Again", "La clave NO es correcta, Intente Nuevamente"))
                Exit Sub
            Else
                MessageBox.Show(CI("You have entered the License Code incorrectly three (3) times. I suggest you try again. Check the email you received and copy the License Code Selecting it, copy it with Ctrl+c and then paste it into the blank space with Ctrl+v.", "Usted a digitado mal tres (3) veces la Licencia Codigo. Le sugiero que trate Nuevamente. Revise el correo que recibio y copie la Licencia Codigo Seleccionandola copiela con Ctrl+c y luego peguela en el espacio en blanco con Ctrl+v."))
                ' ExitThread stops the message loop of the current thread, closing the forms it
                ' runs.
                Application.ExitThread()
            End If
        End If
    End Sub

    Private Sub TieneClave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label4.Text = CI("Registered in the Name of " + Usuario + vbCrLf _
                   + "With the Email: " + Mail, _
                   "Registrado a Nombre de " + Usuario + vbCrLf _
                   + "Con el Correo Electronico: " + Mail)

        Label3.Text = CI("The Program was Registered. If you have already paid your donation you should have received an email with the Licence Key. You can enter it now. Otherwise, I suggest that you Click on Pay Here PayPal and wait for the email with your Licence Key to arrive in 24 hours.", _
                         "El Programa fue Registrado.  Si usted  Ya Pago su Donacion debe haber recibido un correo con la Licencia Codigo La Puede Digitar ahora . De lo contrario Sugiero que que de Clic en Pague Aqui PayPal y espere que le llegue el correo con su Licencia Codigo en 24 Horas.")

        ver()
    End Sub

    Sub ver()
        Label1.Text = CI("WRITE THE LICENCE KEY YOU RECEIVED", "ESCRIBA LA LICENCIA CODIGO QUE RECIBIO")
        Label2.Text = CI("If you have a problem with the Licence Key, please contact me by sending an email to soporte@recetas.example", _
                         "Si tiene problema con la Licencia Codigo, por favor contacteme enviando un correo a soporte@recetas.example")
    End Sub

    Sub guardar()
        ' Only the row with id 1 is changed; if that row is missing, zero rows are updated, yet
        ' Clave2 is still set in memory below.
        Dim Consulta As String = "UPDATE Setup SET   Clave2= @Clave2 WHERE id = 1"
        Using cmd As New SQLiteCommand(Consulta, conn)
            cmd.Parameters.AddWithValue("@Clave2", TXclave.Text)
            ' Closing a connection left open first keeps Open from failing on an already open
            ' connection.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
            conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()
            ' Reached only if ExecuteNonQuery did not throw, so the in-memory key follows a
            ' completed write.
            Clave2 = TXclave.Text
        End Using
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub
End Class
