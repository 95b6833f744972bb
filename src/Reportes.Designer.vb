<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reportes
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Reportes))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CBPregunta = New System.Windows.Forms.ComboBox()
        Me.CBPersonas = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TNotas = New System.Windows.Forms.TextBox()
        Me.Cooking = New System.Windows.Forms.ComboBox()
        Me.CBTemperture = New System.Windows.Forms.ComboBox()
        Me.CBLaborTme = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CBCategoria = New System.Windows.Forms.ComboBox()
        Me.Tautor = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tnombre = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGVRecipes = New System.Windows.Forms.DataGridView()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BTPrint = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGVRecipes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(67, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "IMPRIMIR"
        '
        'CBPregunta
        '
        Me.CBPregunta.FormattingEnabled = True
        Me.CBPregunta.Location = New System.Drawing.Point(139, 63)
        Me.CBPregunta.Name = "CBPregunta"
        Me.CBPregunta.Size = New System.Drawing.Size(108, 21)
        Me.CBPregunta.TabIndex = 1
        '
        'CBPersonas
        '
        Me.CBPersonas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBPersonas.BackColor = System.Drawing.Color.Yellow
        Me.CBPersonas.FormattingEnabled = True
        Me.CBPersonas.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.CBPersonas.Location = New System.Drawing.Point(226, 153)
        Me.CBPersonas.Name = "CBPersonas"
        Me.CBPersonas.Size = New System.Drawing.Size(100, 21)
        Me.CBPersonas.TabIndex = 46
        Me.CBPersonas.Text = "0"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label17.Location = New System.Drawing.Point(133, 152)
        Me.Label17.MaximumSize = New System.Drawing.Size(90, 13)
        Me.Label17.MinimumSize = New System.Drawing.Size(90, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 13)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "People"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TNotas
        '
        Me.TNotas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TNotas.BackColor = System.Drawing.Color.Yellow
        Me.TNotas.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNotas.Location = New System.Drawing.Point(339, 10)
        Me.TNotas.Margin = New System.Windows.Forms.Padding(10)
        Me.TNotas.Multiline = True
        Me.TNotas.Name = "TNotas"
        Me.TNotas.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TNotas.Size = New System.Drawing.Size(273, 73)
        Me.TNotas.TabIndex = 41
        '
        'Cooking
        '
        Me.Cooking.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cooking.BackColor = System.Drawing.Color.Yellow
        Me.Cooking.FormattingEnabled = True
        Me.Cooking.Items.AddRange(New Object() {"    10 M", "    15 M", "    20 M", "    25 M", "    30 M", "    40 M", "    45 M", "    50 M", " 1.00 H", " 1.15 H", " 1,20 H", " 1,30 H", " 1.45 H", " 2.00 H"})
        Me.Cooking.Location = New System.Drawing.Point(226, 106)
        Me.Cooking.Name = "Cooking"
        Me.Cooking.Size = New System.Drawing.Size(100, 21)
        Me.Cooking.TabIndex = 37
        Me.Cooking.Text = "0 "
        '
        'CBTemperture
        '
        Me.CBTemperture.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBTemperture.BackColor = System.Drawing.Color.Yellow
        Me.CBTemperture.FormattingEnabled = True
        Me.CBTemperture.Items.AddRange(New Object() {"100°C 212°F", "110°C 230°F", "120°C 248°F", "130°C 266°F", "140°C 284°F", "150°C 302°F", "160°C 320°F", "170°C 338°F", "180°C 356°F", "200°C 392°F", "210°C 410°F", "220°C 428°F", "230°C 446°F"})
        Me.CBTemperture.Location = New System.Drawing.Point(226, 129)
        Me.CBTemperture.Name = "CBTemperture"
        Me.CBTemperture.Size = New System.Drawing.Size(100, 21)
        Me.CBTemperture.TabIndex = 39
        Me.CBTemperture.Text = "0"
        '
        'CBLaborTme
        '
        Me.CBLaborTme.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBLaborTme.BackColor = System.Drawing.Color.Yellow
        Me.CBLaborTme.FormattingEnabled = True
        Me.CBLaborTme.Items.AddRange(New Object() {"    10 M", "    15 M", "    20 M", "    25 M", "    30 M", "    40 M", "    45 M", "    50 M", " 1.00 H", " 1.15 H", " 1,20 H", " 1,30 H", " 1.45 H", " 2.00 H"})
        Me.CBLaborTme.Location = New System.Drawing.Point(226, 83)
        Me.CBLaborTme.Name = "CBLaborTme"
        Me.CBLaborTme.Size = New System.Drawing.Size(100, 21)
        Me.CBLaborTme.TabIndex = 36
        Me.CBLaborTme.Text = "0 "
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label6.Location = New System.Drawing.Point(128, 132)
        Me.Label6.MaximumSize = New System.Drawing.Size(90, 13)
        Me.Label6.MinimumSize = New System.Drawing.Size(90, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Temperature"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label5.Location = New System.Drawing.Point(128, 109)
        Me.Label5.MaximumSize = New System.Drawing.Size(90, 13)
        Me.Label5.MinimumSize = New System.Drawing.Size(90, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Cooking"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4.Location = New System.Drawing.Point(128, 86)
        Me.Label4.MaximumSize = New System.Drawing.Size(90, 13)
        Me.Label4.MinimumSize = New System.Drawing.Size(90, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Preparation"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBCategoria
        '
        Me.CBCategoria.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBCategoria.BackColor = System.Drawing.Color.Yellow
        Me.CBCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.CBCategoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBCategoria.FormattingEnabled = True
        Me.CBCategoria.Location = New System.Drawing.Point(120, 31)
        Me.CBCategoria.Name = "CBCategoria"
        Me.CBCategoria.Size = New System.Drawing.Size(206, 24)
        Me.CBCategoria.TabIndex = 33
        '
        'Tautor
        '
        Me.Tautor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tautor.BackColor = System.Drawing.Color.Yellow
        Me.Tautor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Tautor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tautor.Location = New System.Drawing.Point(120, 57)
        Me.Tautor.Name = "Tautor"
        Me.Tautor.Size = New System.Drawing.Size(206, 23)
        Me.Tautor.TabIndex = 34
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label3.Location = New System.Drawing.Point(44, 57)
        Me.Label3.MaximumSize = New System.Drawing.Size(70, 13)
        Me.Label3.MinimumSize = New System.Drawing.Size(70, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Author"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(44, 32)
        Me.Label2.MaximumSize = New System.Drawing.Size(70, 13)
        Me.Label2.MinimumSize = New System.Drawing.Size(70, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Category"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tnombre
        '
        Me.Tnombre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tnombre.BackColor = System.Drawing.Color.Yellow
        Me.Tnombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Tnombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tnombre.Location = New System.Drawing.Point(120, 6)
        Me.Tnombre.Name = "Tnombre"
        Me.Tnombre.Size = New System.Drawing.Size(206, 23)
        Me.Tnombre.TabIndex = 32
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label7.Location = New System.Drawing.Point(44, 6)
        Me.Label7.MaximumSize = New System.Drawing.Size(70, 13)
        Me.Label7.MinimumSize = New System.Drawing.Size(70, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.GroupBox1.Controls.Add(Me.DGVRecipes)
        Me.GroupBox1.Controls.Add(Me.CBPersonas)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TNotas)
        Me.GroupBox1.Controls.Add(Me.Cooking)
        Me.GroupBox1.Controls.Add(Me.CBTemperture)
        Me.GroupBox1.Controls.Add(Me.CBLaborTme)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.CBCategoria)
        Me.GroupBox1.Controls.Add(Me.Tautor)
        Me.GroupBox1.Controls.Add(Me.Tnombre)
        Me.GroupBox1.Location = New System.Drawing.Point(604, 261)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(622, 188)
        Me.GroupBox1.TabIndex = 47
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "g1"
        Me.GroupBox1.Visible = False
        '
        'DGVRecipes
        '
        Me.DGVRecipes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecipes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecipes.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecipes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVRecipes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecipes.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVRecipes.Location = New System.Drawing.Point(339, 110)
        Me.DGVRecipes.Name = "DGVRecipes"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecipes.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVRecipes.Size = New System.Drawing.Size(277, 68)
        Me.DGVRecipes.TabIndex = 53
        '
        'DGV
        '
        Me.DGV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(253, 66)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(314, 383)
        Me.DGV.TabIndex = 48
        Me.DGV.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.Regresar_GT
        Me.PictureBox1.Location = New System.Drawing.Point(481, 82)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'BTPrint
        '
        Me.BTPrint.BackColor = System.Drawing.Color.Navy
        Me.BTPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTPrint.ForeColor = System.Drawing.Color.White
        Me.BTPrint.Location = New System.Drawing.Point(582, 63)
        Me.BTPrint.Name = "BTPrint"
        Me.BTPrint.Size = New System.Drawing.Size(97, 39)
        Me.BTPrint.TabIndex = 52
        Me.BTPrint.Text = "Imprimir"
        Me.BTPrint.UseVisualStyleBackColor = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(604, 183)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(100, 45)
        Me.RichTextBox1.TabIndex = 53
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'Reportes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGreen
        Me.ClientSize = New System.Drawing.Size(799, 461)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.BTPrint)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CBPregunta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(815, 500)
        Me.MinimumSize = New System.Drawing.Size(815, 500)
        Me.Name = "Reportes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "REPORTES"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGVRecipes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CBPregunta As System.Windows.Forms.ComboBox
    Friend WithEvents CBPersonas As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TNotas As System.Windows.Forms.TextBox
    Friend WithEvents Cooking As System.Windows.Forms.ComboBox
    Friend WithEvents CBTemperture As System.Windows.Forms.ComboBox
    Friend WithEvents CBLaborTme As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CBCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents Tautor As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tnombre As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BTPrint As System.Windows.Forms.Button
    Friend WithEvents DGVRecipes As System.Windows.Forms.DataGridView
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
End Class
