Public Class About

    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The program's own assembly, not the one that started the process, names the product.
        Dim info As New ApplicationServices.AssemblyInfo(GetType(About).Assembly)
        Me.Text = CI("ABOUT US", "NOSOTROS")
        Label1.Text = CI("My recipes", "Mis Recetas") & " (" & info.ProductName & ")"
        Label2.Text = CI("Version: ", "Versión: ") & info.Version.ToString()
        Label3.Text = CI("Developed by: ", "Desarrollado por: ") & info.CompanyName
        BTOk.Text = CI("Close", "Cerrar")
    End Sub

    Private Sub BTOk_Click(sender As Object, e As EventArgs) Handles BTOk.Click
        Me.Close()
    End Sub
End Class
