Public Class MensajeConFondo
    ''' <summary>
    ''' The form reads MColor and MMensaje when it loads, so callers must set both before calling
    ''' ShowDialog.
    ''' </summary>
    Private Sub MensajeConFondoAmarillo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = CI("My Recipes (Message)", "Mis Recetas (Mensaje)")

        ' Color de fondo
        Me.BackColor = MColor

        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False

        ' Creamos el Label
        Dim lblMensaje As New Label()
        lblMensaje.Text = MMensaje
        ' The label has a fixed 300x200 size, so text longer than that area is cut off.
        lblMensaje.AutoSize = False
        lblMensaje.Size = New Size(300, 200)
        lblMensaje.Font = New Font("Arial", 10, FontStyle.Bold)

        ' Centramos el Label en el centro del form
        lblMensaje.Location = New Point((Me.Width - lblMensaje.Width) \ 2, (Me.Height - lblMensaje.Height) \ 2)

        ' Agregamos el Label al form
        Me.Controls.Add(lblMensaje)

    End Sub
End Class
