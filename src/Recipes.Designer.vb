<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Recipes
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
        components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Recipes))
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tnombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tautor = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.DGVRecipes = New System.Windows.Forms.DataGridView()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CBLaborTme = New System.Windows.Forms.ComboBox()
        Me.CBTemperture = New System.Windows.Forms.ComboBox()
        Me.Cooking = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BTDeleteRecipe = New System.Windows.Forms.Button()
        Me.TNotas = New System.Windows.Forms.TextBox()
        Me.GBModify = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BTDeletoInModify = New System.Windows.Forms.Button()
        Me.btnCerrargbmodificar = New System.Windows.Forms.Button()
        Me.BTGuardarModify = New System.Windows.Forms.Button()
        Me.CBM_medida = New System.Windows.Forms.ComboBox()
        Me.CBM_Estado = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TM_comentario = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TM_ingrediente = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TM_cantidad = New System.Windows.Forms.TextBox()
        Me.LBM_id = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BTAgregarIngrediente = New System.Windows.Forms.Button()
        Me.BTRecetaN = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CBPersonas = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BTPdf = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.cbCategoria = New System.Windows.Forms.ComboBox()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecipes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBModify.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.Moccasin
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(4, 62)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(558, 126)
        Me.DGV.TabIndex = 0
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(4, 41)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(160, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Search for an existing recipe"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(4, 36)
        Me.Label1.MaximumSize = New System.Drawing.Size(70, 13)
        Me.Label1.MinimumSize = New System.Drawing.Size(70, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tnombre
        '
        Me.Tnombre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tnombre.BackColor = System.Drawing.Color.Yellow
        Me.Tnombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Tnombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tnombre.Location = New System.Drawing.Point(77, 32)
        Me.Tnombre.Name = "Tnombre"
        Me.Tnombre.Size = New System.Drawing.Size(206, 23)
        Me.Tnombre.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(4, 62)
        Me.Label2.MaximumSize = New System.Drawing.Size(70, 13)
        Me.Label2.MinimumSize = New System.Drawing.Size(70, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Category"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label3.Location = New System.Drawing.Point(4, 87)
        Me.Label3.MaximumSize = New System.Drawing.Size(70, 13)
        Me.Label3.MinimumSize = New System.Drawing.Size(70, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Author"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tautor
        '
        Me.Tautor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tautor.BackColor = System.Drawing.Color.Yellow
        Me.Tautor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Tautor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tautor.Location = New System.Drawing.Point(77, 83)
        Me.Tautor.Name = "Tautor"
        Me.Tautor.Size = New System.Drawing.Size(206, 23)
        Me.Tautor.TabIndex = 2
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(179, 42)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = "Order By Name"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'DGVRecipes
        '
        Me.DGVRecipes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecipes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecipes.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecipes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVRecipes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecipes.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGVRecipes.Location = New System.Drawing.Point(572, 30)
        Me.DGVRecipes.Name = "DGVRecipes"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecipes.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGVRecipes.Size = New System.Drawing.Size(712, 522)
        Me.DGVRecipes.TabIndex = 11
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Yellow
        Me.TextBox1.Location = New System.Drawing.Point(7, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(276, 20)
        Me.TextBox1.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4.Location = New System.Drawing.Point(85, 112)
        Me.Label4.MaximumSize = New System.Drawing.Size(90, 13)
        Me.Label4.MinimumSize = New System.Drawing.Size(90, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Preparation"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label5.Location = New System.Drawing.Point(85, 135)
        Me.Label5.MaximumSize = New System.Drawing.Size(90, 13)
        Me.Label5.MinimumSize = New System.Drawing.Size(90, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Cooking"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label6.Location = New System.Drawing.Point(85, 158)
        Me.Label6.MaximumSize = New System.Drawing.Size(90, 13)
        Me.Label6.MinimumSize = New System.Drawing.Size(90, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Temperature"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBLaborTme
        '
        Me.CBLaborTme.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBLaborTme.BackColor = System.Drawing.Color.Yellow
        Me.CBLaborTme.FormattingEnabled = True
        Me.CBLaborTme.Items.AddRange(New Object() {"    10 M", "    15 M", "    20 M", "    25 M", "    30 M", "    40 M", "    45 M", "    50 M", " 1.00 H", " 1.15 H", " 1,20 H", " 1,30 H", " 1.45 H", " 2.00 H"})
        Me.CBLaborTme.Location = New System.Drawing.Point(183, 109)
        Me.CBLaborTme.Name = "CBLaborTme"
        Me.CBLaborTme.Size = New System.Drawing.Size(100, 21)
        Me.CBLaborTme.TabIndex = 3
        Me.CBLaborTme.Text = "0 "
        '
        'CBTemperture
        '
        Me.CBTemperture.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBTemperture.BackColor = System.Drawing.Color.Yellow
        Me.CBTemperture.FormattingEnabled = True
        Me.CBTemperture.Items.AddRange(New Object() {"100°C 212°F", "110°C 230°F", "120°C 248°F", "130°C 266°F", "140°C 284°F", "150°C 302°F", "160°C 320°F", "170°C 338°F", "180°C 356°F", "200°C 392°F", "210°C 410°F", "220°C 428°F", "230°C 446°F"})
        Me.CBTemperture.Location = New System.Drawing.Point(183, 155)
        Me.CBTemperture.Name = "CBTemperture"
        Me.CBTemperture.Size = New System.Drawing.Size(100, 21)
        Me.CBTemperture.TabIndex = 5
        Me.CBTemperture.Text = "0"
        '
        'Cooking
        '
        Me.Cooking.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cooking.BackColor = System.Drawing.Color.Yellow
        Me.Cooking.FormattingEnabled = True
        Me.Cooking.Items.AddRange(New Object() {"    10 M", "    15 M", "    20 M", "    25 M", "    30 M", "    40 M", "    45 M", "    50 M", " 1.00 H", " 1.15 H", " 1,20 H", " 1,30 H", " 1.45 H", " 2.00 H"})
        Me.Cooking.Location = New System.Drawing.Point(183, 132)
        Me.Cooking.Name = "Cooking"
        Me.Cooking.Size = New System.Drawing.Size(100, 21)
        Me.Cooking.TabIndex = 4
        Me.Cooking.Text = "0 "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(4, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Type what you are looking for"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BTDeleteRecipe
        '
        Me.BTDeleteRecipe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTDeleteRecipe.BackColor = System.Drawing.Color.Red
        Me.BTDeleteRecipe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTDeleteRecipe.ForeColor = System.Drawing.Color.White
        Me.BTDeleteRecipe.Location = New System.Drawing.Point(439, 360)
        Me.BTDeleteRecipe.Name = "BTDeleteRecipe"
        Me.BTDeleteRecipe.Size = New System.Drawing.Size(74, 40)
        Me.BTDeleteRecipe.TabIndex = 22
        Me.BTDeleteRecipe.Text = "Delete Recipe"
        Me.BTDeleteRecipe.UseVisualStyleBackColor = False
        Me.BTDeleteRecipe.Visible = False
        '
        'TNotas
        '
        Me.TNotas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TNotas.BackColor = System.Drawing.Color.Yellow
        Me.TNotas.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNotas.Location = New System.Drawing.Point(289, 32)
        Me.TNotas.Margin = New System.Windows.Forms.Padding(10)
        Me.TNotas.Multiline = True
        Me.TNotas.Name = "TNotas"
        Me.TNotas.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TNotas.Size = New System.Drawing.Size(273, 328)
        Me.TNotas.TabIndex = 6
        '
        'GBModify
        '
        Me.GBModify.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GBModify.Controls.Add(Me.Label13)
        Me.GBModify.Controls.Add(Me.BTDeletoInModify)
        Me.GBModify.Controls.Add(Me.btnCerrargbmodificar)
        Me.GBModify.Controls.Add(Me.BTGuardarModify)
        Me.GBModify.Controls.Add(Me.CBM_medida)
        Me.GBModify.Controls.Add(Me.CBM_Estado)
        Me.GBModify.Controls.Add(Me.Label12)
        Me.GBModify.Controls.Add(Me.TM_comentario)
        Me.GBModify.Controls.Add(Me.Label11)
        Me.GBModify.Controls.Add(Me.TM_ingrediente)
        Me.GBModify.Controls.Add(Me.Label10)
        Me.GBModify.Controls.Add(Me.Label9)
        Me.GBModify.Controls.Add(Me.TM_cantidad)
        Me.GBModify.Controls.Add(Me.LBM_id)
        Me.GBModify.Controls.Add(Me.Label8)
        Me.GBModify.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBModify.Location = New System.Drawing.Point(664, 62)
        Me.GBModify.Name = "GBModify"
        Me.GBModify.Size = New System.Drawing.Size(500, 300)
        Me.GBModify.TabIndex = 24
        Me.GBModify.TabStop = False
        Me.GBModify.Text = "MODFY A ITEM"
        Me.GBModify.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 18)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Id"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BTDeletoInModify
        '
        Me.BTDeletoInModify.BackColor = System.Drawing.Color.Red
        Me.BTDeletoInModify.ForeColor = System.Drawing.Color.White
        Me.BTDeletoInModify.Location = New System.Drawing.Point(291, 252)
        Me.BTDeletoInModify.Name = "BTDeletoInModify"
        Me.BTDeletoInModify.Size = New System.Drawing.Size(160, 35)
        Me.BTDeletoInModify.TabIndex = 7
        Me.BTDeletoInModify.Text = "Delete this Item"
        Me.BTDeletoInModify.UseVisualStyleBackColor = False
        Me.BTDeletoInModify.Visible = False
        '
        'btnCerrargbmodificar
        '
        Me.btnCerrargbmodificar.BackColor = System.Drawing.Color.Red
        Me.btnCerrargbmodificar.ForeColor = System.Drawing.Color.White
        Me.btnCerrargbmodificar.Location = New System.Drawing.Point(421, 10)
        Me.btnCerrargbmodificar.Name = "btnCerrargbmodificar"
        Me.btnCerrargbmodificar.Size = New System.Drawing.Size(20, 20)
        Me.btnCerrargbmodificar.TabIndex = 6
        Me.btnCerrargbmodificar.Text = "X"
        Me.btnCerrargbmodificar.UseVisualStyleBackColor = False
        '
        'BTGuardarModify
        '
        Me.BTGuardarModify.BackColor = System.Drawing.Color.DarkGreen
        Me.BTGuardarModify.ForeColor = System.Drawing.Color.White
        Me.BTGuardarModify.Location = New System.Drawing.Point(291, 211)
        Me.BTGuardarModify.Name = "BTGuardarModify"
        Me.BTGuardarModify.Size = New System.Drawing.Size(160, 40)
        Me.BTGuardarModify.TabIndex = 5
        Me.BTGuardarModify.Text = "Guardar"
        Me.BTGuardarModify.UseVisualStyleBackColor = False
        '
        'CBM_medida
        '
        Me.CBM_medida.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBM_medida.FormattingEnabled = True
        Me.CBM_medida.Location = New System.Drawing.Point(116, 82)
        Me.CBM_medida.Name = "CBM_medida"
        Me.CBM_medida.Size = New System.Drawing.Size(112, 24)
        Me.CBM_medida.TabIndex = 1
        '
        'CBM_Estado
        '
        Me.CBM_Estado.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBM_Estado.FormattingEnabled = True
        Me.CBM_Estado.Items.AddRange(New Object() {"ACTIVO", "INACTIVO"})
        Me.CBM_Estado.Location = New System.Drawing.Point(116, 206)
        Me.CBM_Estado.Name = "CBM_Estado"
        Me.CBM_Estado.Size = New System.Drawing.Size(121, 24)
        Me.CBM_Estado.TabIndex = 4
        Me.CBM_Estado.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 211)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 18)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Estatus"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Visible = False
        '
        'TM_comentario
        '
        Me.TM_comentario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TM_comentario.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TM_comentario.Location = New System.Drawing.Point(116, 142)
        Me.TM_comentario.MaxLength = 300
        Me.TM_comentario.Multiline = True
        Me.TM_comentario.Name = "TM_comentario"
        Me.TM_comentario.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TM_comentario.Size = New System.Drawing.Size(335, 58)
        Me.TM_comentario.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 18)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Comment"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TM_ingrediente
        '
        Me.TM_ingrediente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TM_ingrediente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.HistoryList
        Me.TM_ingrediente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TM_ingrediente.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TM_ingrediente.Location = New System.Drawing.Point(116, 112)
        Me.TM_ingrediente.MaxLength = 120
        Me.TM_ingrediente.Name = "TM_ingrediente"
        Me.TM_ingrediente.Size = New System.Drawing.Size(335, 22)
        Me.TM_ingrediente.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 18)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Ingredient"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 18)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Measure"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TM_cantidad
        '
        Me.TM_cantidad.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TM_cantidad.Location = New System.Drawing.Point(116, 52)
        Me.TM_cantidad.Name = "TM_cantidad"
        Me.TM_cantidad.Size = New System.Drawing.Size(112, 22)
        Me.TM_cantidad.TabIndex = 0
        Me.TM_cantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBM_id
        '
        Me.LBM_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBM_id.Location = New System.Drawing.Point(116, 27)
        Me.LBM_id.Name = "LBM_id"
        Me.LBM_id.Size = New System.Drawing.Size(38, 18)
        Me.LBM_id.TabIndex = 0
        Me.LBM_id.Text = "Id"
        Me.LBM_id.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 18)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Quantiry"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BTAgregarIngrediente
        '
        Me.BTAgregarIngrediente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTAgregarIngrediente.BackColor = System.Drawing.Color.Navy
        Me.BTAgregarIngrediente.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTAgregarIngrediente.ForeColor = System.Drawing.Color.White
        Me.BTAgregarIngrediente.Location = New System.Drawing.Point(567, 558)
        Me.BTAgregarIngrediente.Name = "BTAgregarIngrediente"
        Me.BTAgregarIngrediente.Size = New System.Drawing.Size(254, 35)
        Me.BTAgregarIngrediente.TabIndex = 25
        Me.BTAgregarIngrediente.Text = "Add Ingredent"
        Me.BTAgregarIngrediente.UseVisualStyleBackColor = False
        '
        'BTRecetaN
        '
        Me.BTRecetaN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTRecetaN.BackColor = System.Drawing.Color.Navy
        Me.BTRecetaN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTRecetaN.ForeColor = System.Drawing.Color.White
        Me.BTRecetaN.Location = New System.Drawing.Point(289, 360)
        Me.BTRecetaN.Name = "BTRecetaN"
        Me.BTRecetaN.Size = New System.Drawing.Size(74, 40)
        Me.BTRecetaN.TabIndex = 26
        Me.BTRecetaN.Text = "Receta Nueva"
        Me.BTRecetaN.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label14.Location = New System.Drawing.Point(296, 12)
        Me.Label14.MaximumSize = New System.Drawing.Size(150, 13)
        Me.Label14.MinimumSize = New System.Drawing.Size(150, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Notas De La Receta"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(571, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(222, 20)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Ingedrientes  de la Receta"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label16.Location = New System.Drawing.Point(9, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 24)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Receta"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.LightGreen
        '
        'ToolTip2
        '
        Me.ToolTip2.BackColor = System.Drawing.Color.LightGreen
        Me.ToolTip2.ToolTipTitle = "NN"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label17.Location = New System.Drawing.Point(90, 178)
        Me.Label17.MaximumSize = New System.Drawing.Size(90, 13)
        Me.Label17.MinimumSize = New System.Drawing.Size(90, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 13)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "People"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBPersonas
        '
        Me.CBPersonas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBPersonas.BackColor = System.Drawing.Color.Yellow
        Me.CBPersonas.FormattingEnabled = True
        Me.CBPersonas.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.CBPersonas.Location = New System.Drawing.Point(183, 179)
        Me.CBPersonas.Name = "CBPersonas"
        Me.CBPersonas.Size = New System.Drawing.Size(100, 21)
        Me.CBPersonas.TabIndex = 31
        Me.CBPersonas.Text = "0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Khaki
        Me.GroupBox1.Controls.Add(Me.cbCategoria)
        Me.GroupBox1.Controls.Add(Me.CBPersonas)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.btnGuardar)
        Me.GroupBox1.Controls.Add(Me.BTRecetaN)
        Me.GroupBox1.Controls.Add(Me.TNotas)
        Me.GroupBox1.Controls.Add(Me.BTDeleteRecipe)
        Me.GroupBox1.Controls.Add(Me.Cooking)
        Me.GroupBox1.Controls.Add(Me.CBTemperture)
        Me.GroupBox1.Controls.Add(Me.CBLaborTme)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Tautor)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Tnombre)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 196)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(565, 403)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        '
        'btnGuardar
        '
        Me.btnGuardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGuardar.BackColor = System.Drawing.Color.DarkGreen
        Me.btnGuardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.White
        Me.btnGuardar.Location = New System.Drawing.Point(364, 359)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(74, 40)
        Me.btnGuardar.TabIndex = 26
        Me.btnGuardar.Text = "Guardar 1ra Parte"
        Me.btnGuardar.UseVisualStyleBackColor = False
        Me.btnGuardar.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.PeachPuff
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.Regresar_GT
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Image = My.Resources.Resources.Regresar_GT
        Me.PictureBox1.Location = New System.Drawing.Point(410, 87)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 33
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.Regresar_GT
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Image = My.Resources.Resources.Regresar_GT
        Me.PictureBox2.Location = New System.Drawing.Point(504, 72)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(36, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 34
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'BTPdf
        '
        Me.BTPdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTPdf.BackColor = System.Drawing.Color.Orange
        Me.BTPdf.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTPdf.ForeColor = System.Drawing.Color.DarkGreen
        Me.BTPdf.Location = New System.Drawing.Point(1196, 556)
        Me.BTPdf.Name = "BTPdf"
        Me.BTPdf.Size = New System.Drawing.Size(75, 35)
        Me.BTPdf.TabIndex = 35
        Me.BTPdf.Text = "PDF"
        Me.BTPdf.UseVisualStyleBackColor = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(923, 558)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(100, 33)
        Me.RichTextBox1.TabIndex = 36
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'cbCategoria
        '
        Me.cbCategoria.FormattingEnabled = True
        Me.cbCategoria.Location = New System.Drawing.Point(77, 59)
        Me.cbCategoria.Name = "cbCategoria"
        Me.cbCategoria.Size = New System.Drawing.Size(206, 21)
        Me.cbCategoria.TabIndex = 32
        '
        'Recipes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGreen
        Me.ClientSize = New System.Drawing.Size(1291, 604)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.BTPdf)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GBModify)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.BTAgregarIngrediente)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.DGVRecipes)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Recipes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RECIPES MAINTENANCE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecipes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBModify.ResumeLayout(False)
        Me.GBModify.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Tnombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Tautor As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents DGVRecipes As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CBLaborTme As System.Windows.Forms.ComboBox
    Friend WithEvents CBTemperture As System.Windows.Forms.ComboBox
    Friend WithEvents Cooking As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BTDeleteRecipe As System.Windows.Forms.Button
    Friend WithEvents TNotas As System.Windows.Forms.TextBox
    Friend WithEvents GBModify As System.Windows.Forms.GroupBox
    Friend WithEvents BTGuardarModify As System.Windows.Forms.Button
    Friend WithEvents CBM_medida As System.Windows.Forms.ComboBox
    Friend WithEvents CBM_Estado As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TM_comentario As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TM_ingrediente As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TM_cantidad As System.Windows.Forms.TextBox
    Friend WithEvents LBM_id As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BTAgregarIngrediente As System.Windows.Forms.Button
    Friend WithEvents btnCerrargbmodificar As System.Windows.Forms.Button
    Friend WithEvents BTRecetaN As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BTDeletoInModify As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CBPersonas As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents BTPdf As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents cbCategoria As System.Windows.Forms.ComboBox
End Class
