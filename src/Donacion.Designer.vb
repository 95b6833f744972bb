<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Donacion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Donacion))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BRPrograma = New System.Windows.Forms.Button()
        Me.BClave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(110, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(221, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "REGISTRAR PROGRAMA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(319, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "INTRODUCIR CLAVE DE CODIGO"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BRPrograma
        '
        Me.BRPrograma.BackColor = System.Drawing.Color.DarkBlue
        Me.BRPrograma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRPrograma.ForeColor = System.Drawing.Color.White
        Me.BRPrograma.Location = New System.Drawing.Point(358, 24)
        Me.BRPrograma.Name = "BRPrograma"
        Me.BRPrograma.Size = New System.Drawing.Size(49, 42)
        Me.BRPrograma.TabIndex = 2
        Me.BRPrograma.Text = "GO"
        Me.BRPrograma.UseVisualStyleBackColor = False
        '
        'BClave
        '
        Me.BClave.BackColor = System.Drawing.Color.DarkBlue
        Me.BClave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BClave.ForeColor = System.Drawing.Color.White
        Me.BClave.Location = New System.Drawing.Point(358, 81)
        Me.BClave.Name = "BClave"
        Me.BClave.Size = New System.Drawing.Size(49, 42)
        Me.BClave.TabIndex = 2
        Me.BClave.Text = "GO"
        Me.BClave.UseVisualStyleBackColor = False
        '
        'Donacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 141)
        Me.Controls.Add(Me.BClave)
        Me.Controls.Add(Me.BRPrograma)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Donacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "REGISTRAR"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BRPrograma As System.Windows.Forms.Button
    Friend WithEvents BClave As System.Windows.Forms.Button
End Class
