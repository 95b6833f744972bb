''' <summary>
''' Form with two buttons: each hides Main and this form, then shows Pedir_Correo or TieneClave.
''' </summary>
Public Class Donacion

    ''' <summary>
    ''' Each label's text comes from CI, given an English and a Spanish wording.
    ''' </summary>
    Private Sub Donacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = CI("REGISTER PROGRAM", "REGISTRAR PROGRAMA")
        Label2.Text = CI("ENTER CODE KEY", "INTRODUCIR CLAVE DE CODIGO")

    End Sub

    Private Sub BRPrograma_Click(sender As Object, e As EventArgs) Handles BRPrograma.Click
        Main.Hide()
        Pedir_Correo.Show()
        Me.Hide()
    End Sub

    Private Sub BClave_Click(sender As Object, e As EventArgs) Handles BClave.Click
        Main.Hide()
        TieneClave.Show()
        Me.Hide()
    End Sub
End Class
