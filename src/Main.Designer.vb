<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FILESToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecipesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.REPORTSMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BACKUPMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RESTOREToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EXITMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HELPToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABOUTMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DONACIONMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GRBTest = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRBTest.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Thistle
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILESToolStrip, Me.HELPToolStrip})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 29)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILESToolStrip
        '
        Me.FILESToolStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecipesMenuItem, Me.REPORTSMenuItem, Me.BACKUPMenuItem, Me.RESTOREToolStripMenuItem, Me.ToolStripSeparator1, Me.EXITMenuItem})
        Me.FILESToolStrip.ForeColor = System.Drawing.Color.Navy
        Me.FILESToolStrip.Name = "FILESToolStrip"
        Me.FILESToolStrip.Size = New System.Drawing.Size(61, 25)
        Me.FILESToolStrip.Text = "FILES"
        '
        'RecipesMenuItem
        '
        Me.RecipesMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.RecipesMenuItem.Name = "RecipesMenuItem"
        Me.RecipesMenuItem.Size = New System.Drawing.Size(264, 26)
        Me.RecipesMenuItem.Text = "RECIPES MAINTENANCE"
        '
        'REPORTSMenuItem
        '
        Me.REPORTSMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.REPORTSMenuItem.Name = "REPORTSMenuItem"
        Me.REPORTSMenuItem.Size = New System.Drawing.Size(264, 26)
        Me.REPORTSMenuItem.Text = "REPORTS"
        '
        'BACKUPMenuItem
        '
        Me.BACKUPMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.BACKUPMenuItem.Name = "BACKUPMenuItem"
        Me.BACKUPMenuItem.Size = New System.Drawing.Size(264, 26)
        Me.BACKUPMenuItem.Text = "BACKUP"
        '
        'RESTOREToolStripMenuItem
        '
        Me.RESTOREToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.RESTOREToolStripMenuItem.Name = "RESTOREToolStripMenuItem"
        Me.RESTOREToolStripMenuItem.Size = New System.Drawing.Size(264, 26)
        Me.RESTOREToolStripMenuItem.Text = "RESTORE"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(261, 6)
        '
        'EXITMenuItem
        '
        Me.EXITMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.EXITMenuItem.Name = "EXITMenuItem"
        Me.EXITMenuItem.Size = New System.Drawing.Size(264, 26)
        Me.EXITMenuItem.Text = "EXIT"
        '
        'HELPToolStrip
        '
        Me.HELPToolStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ABOUTMenuItem, Me.DONACIONMenuItem})
        Me.HELPToolStrip.ForeColor = System.Drawing.Color.Navy
        Me.HELPToolStrip.Name = "HELPToolStrip"
        Me.HELPToolStrip.Size = New System.Drawing.Size(61, 25)
        Me.HELPToolStrip.Text = "HELP"
        '
        'ABOUTMenuItem
        '
        Me.ABOUTMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.ABOUTMenuItem.Name = "ABOUTMenuItem"
        Me.ABOUTMenuItem.Size = New System.Drawing.Size(137, 26)
        Me.ABOUTMenuItem.Text = "ABOUT"
        '
        'DONACIONMenuItem
        '
        Me.DONACIONMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.DONACIONMenuItem.Name = "DONACIONMenuItem"
        Me.DONACIONMenuItem.Size = New System.Drawing.Size(137, 26)
        Me.DONACIONMenuItem.Text = "Licence"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Thistle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(740, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 19)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "US"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Thistle
        Me.PictureBox1.Image = Global.RecetasCulinarias_Mellavik.My.Resources.Resources.usbanner
        Me.PictureBox1.Location = New System.Drawing.Point(696, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = Global.RecetasCulinarias_Mellavik.My.Resources.Resources.begonia_large
        Me.PictureBox2.Location = New System.Drawing.Point(188, 152)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(424, 268)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 9
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(795, 77)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Welcome to My Recipes"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.PaleGreen
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(57, 91)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(165, 24)
        Me.LinkLabel1.TabIndex = 11
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Pay Here PayPal"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(278, 70)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Registered in the Name of "" Usuario " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "With the Email: Mail " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Type: Clave2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Days Remaining: dife" &
    "renciaDeDias"
        '
        'GRBTest
        '
        Me.GRBTest.BackColor = System.Drawing.Color.Maroon
        Me.GRBTest.Controls.Add(Me.Label3)
        Me.GRBTest.Controls.Add(Me.LinkLabel1)
        Me.GRBTest.ForeColor = System.Drawing.Color.Orange
        Me.GRBTest.Location = New System.Drawing.Point(12, 41)
        Me.GRBTest.Name = "GRBTest"
        Me.GRBTest.Size = New System.Drawing.Size(290, 129)
        Me.GRBTest.TabIndex = 14
        Me.GRBTest.TabStop = False
        Me.GRBTest.Text = "Trial Period"
        Me.GRBTest.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGreen
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.GRBTest)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My recipes"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRBTest.ResumeLayout(False)
        Me.GRBTest.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FILESToolStrip As ToolStripMenuItem
    Friend WithEvents RecipesMenuItem As ToolStripMenuItem
    Friend WithEvents HELPToolStrip As ToolStripMenuItem
    Friend WithEvents ABOUTMenuItem As ToolStripMenuItem
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents REPORTSMenuItem As ToolStripMenuItem
    Friend WithEvents BACKUPMenuItem As ToolStripMenuItem
    Friend WithEvents EXITMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents RESTOREToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DONACIONMenuItem As ToolStripMenuItem
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label3 As Label
    Friend WithEvents GRBTest As GroupBox
End Class
