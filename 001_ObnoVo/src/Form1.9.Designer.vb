Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Nodo")
        Me.Button38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button38.Location = New System.Drawing.Point(863, 38)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(50, 23)
        Me.Button38.TabIndex = 51
        Me.Button38.Text = "Añadir"
        Me.Button38.UseVisualStyleBackColor = True
        Me.Button36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button36.Location = New System.Drawing.Point(274, 40)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(50, 23)
        Me.Button36.TabIndex = 49
        Me.Button36.Text = "Añadir"
        Me.Button36.UseVisualStyleBackColor = True
        Me.Button31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button31.Location = New System.Drawing.Point(801, 0)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(131, 22)
        Me.Button31.TabIndex = 22
        Me.Button31.Text = "Recargar estructura"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'TreeView6
        '
        Me.TreeView6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TreeView6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TreeView6.FullRowSelect = True
        Me.TreeView6.HideSelection = False
        Me.TreeView6.Location = New System.Drawing.Point(331, 214)
        Me.TreeView6.Name = "TreeView6"
        Me.TreeView6.Size = New System.Drawing.Size(276, 95)
        Me.TreeView6.TabIndex = 30
        '
        'TreeView4
        '
        Me.TreeView4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TreeView4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TreeView4.HideSelection = False
        Me.TreeView4.Location = New System.Drawing.Point(331, 63)
        Me.TreeView4.Name = "TreeView4"
        Me.TreeView4.Size = New System.Drawing.Size(276, 136)
        Me.TreeView4.TabIndex = 23
        '
        'Button37
        '
        Me.Button37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button37.Location = New System.Drawing.Point(558, 38)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(50, 23)
        Me.Button37.TabIndex = 50
        Me.Button37.Text = "Añadir"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.TextBox52)
        Me.GroupBox21.Controls.Add(Me.Button77)
        Me.GroupBox21.Controls.Add(Me.TextBox17)
        Me.GroupBox21.Controls.Add(Me.Label41)
        Me.GroupBox21.Controls.Add(Me.Button32)
        Me.GroupBox21.Controls.Add(Me.Button33)
        Me.GroupBox21.Controls.Add(Me.TextBox18)
        Me.GroupBox21.Controls.Add(Me.Button35)
        Me.GroupBox21.Controls.Add(Me.TreeView8)
        Me.GroupBox21.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox21.Location = New System.Drawing.Point(20, 393)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(938, 170)
        Me.GroupBox21.TabIndex = 54
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Valores predefinidos de la característica"
        '
        'TextBox52
        '
        Me.TextBox52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox52.Location = New System.Drawing.Point(335, 121)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(159, 20)
        Me.TextBox52.TabIndex = 47
        '
        'Button77
        '
        Me.Button77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button77.Location = New System.Drawing.Point(500, 119)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(154, 23)
        Me.Button77.TabIndex = 48
        Me.Button77.Text = "Borrar valor predeterminado"
        Me.Button77.UseVisualStyleBackColor = True
        '
        'TextBox17
        '
        Me.TextBox17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox17.Location = New System.Drawing.Point(335, 40)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(400, 20)
        Me.TextBox17.TabIndex = 41
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(332, 22)
        Me.Label41.MaximumSize = New System.Drawing.Size(400, 0)
        Me.Label41.MinimumSize = New System.Drawing.Size(400, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(400, 13)
        Me.Label41.TabIndex = 43
        Me.Label41.Text = "Imagen asociada al valor"
        '
        'Button32
        '
        Me.Button32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button32.Location = New System.Drawing.Point(741, 38)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(31, 24)
        Me.Button32.TabIndex = 40
        Me.Button32.Text = "..."
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Enabled = False
        Me.Button33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button33.Location = New System.Drawing.Point(778, 38)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(104, 24)
        Me.Button33.TabIndex = 42
        Me.Button33.Text = "Asignar"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'TextBox18
        '
        Me.TextBox18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox18.Location = New System.Drawing.Point(335, 80)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(159, 20)
        Me.TextBox18.TabIndex = 45
        '
        'Button35
        '
        Me.Button35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button35.Location = New System.Drawing.Point(500, 78)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(154, 23)
        Me.Button35.TabIndex = 46
        Me.Button35.Text = "Añadir valor predeterminado"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'TreeView8
        '
        Me.TreeView8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TreeView8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TreeView8.FullRowSelect = True
        Me.TreeView8.HideSelection = False
        Me.TreeView8.Location = New System.Drawing.Point(24, 21)
        Me.TreeView8.Name = "TreeView8"
        TreeNode1.Name = "1"
        TreeNode1.Text = "Nodo"
        Me.TreeView8.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.TreeView8.Size = New System.Drawing.Size(300, 136)
        Me.TreeView8.TabIndex = 37
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button68)
        Me.GroupBox7.Controls.Add(Me.Button30)
        Me.GroupBox7.Controls.Add(Me.TextBox7)
        Me.GroupBox7.Controls.Add(Me.TextBox8)
        Me.GroupBox7.Controls.Add(Me.Button29)
        Me.GroupBox7.Controls.Add(Me.RadioButton3)
        Me.GroupBox7.Controls.Add(Me.RadioButton4)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox7.Location = New System.Drawing.Point(20, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(938, 57)
        Me.GroupBox7.TabIndex = 44
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Datos de acceso a Icecat"
        '
        'Button68
        '
        Me.Button68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button68.Location = New System.Drawing.Point(620, 17)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(75, 23)
        Me.Button68.TabIndex = 55
        Me.Button68.Text = "Guardar"
        Me.Button68.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button30.Location = New System.Drawing.Point(620, 35)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(80, 23)
        Me.Button30.TabIndex = 19
        Me.Button30.Text = "Importar"
        Me.Button30.UseVisualStyleBackColor = True
        Me.Button30.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox7.Location = New System.Drawing.Point(100, 20)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(100, 20)
        Me.TextBox7.TabIndex = 4
        '
        'TextBox8
        '
        Me.TextBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox8.Location = New System.Drawing.Point(294, 20)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox8.Size = New System.Drawing.Size(100, 20)
        Me.TextBox8.TabIndex = 5
        '
        'Button29
        '
        Me.Button29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button29.Location = New System.Drawing.Point(706, 17)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(226, 23)
        Me.Button29.TabIndex = 12
        Me.Button29.Text = "Descargar e importar tipos de características"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.RadioButton3.Location = New System.Drawing.Point(429, 22)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(84, 17)
        Me.RadioButton3.TabIndex = 13
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Open Icecat"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.RadioButton4.Location = New System.Drawing.Point(540, 22)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(74, 17)
        Me.RadioButton4.TabIndex = 14
        Me.RadioButton4.Text = "Full Icecat"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(15, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(76, 13)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "Usuario Icecat"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(225, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(61, 13)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "Contraseña"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.CheckBox65)
        Me.TabPage7.Controls.Add(Me.CheckBox52)
        Me.TabPage7.Controls.Add(Me.Button83)
        Me.TabPage7.Controls.Add(Me.CheckBox46)
        Me.TabPage7.Controls.Add(Me.Label86)
        Me.TabPage7.Controls.Add(Me.Button79)
        Me.TabPage7.Controls.Add(Me.Label85)
        Me.TabPage7.Controls.Add(Me.ComboBox29)
        Me.TabPage7.Controls.Add(Me.CheckBox38)
        Me.TabPage7.Controls.Add(Me.RichTextBox2)
        Me.TabPage7.Controls.Add(Me.Button26)
        Me.TabPage7.Controls.Add(Me.TextBox6)
        Me.TabPage7.Controls.Add(Me.Label30)
        Me.TabPage7.Controls.Add(Me.RichTextBox1)
        Me.TabPage7.Controls.Add(Me.Button27)
        Me.TabPage7.Controls.Add(Me.Button28)
        Me.TabPage7.Controls.Add(Me.Label31)
        Me.TabPage7.Controls.Add(Me.TextBox9)
        Me.TabPage7.Controls.Add(Me.PictureBox7)
        Me.TabPage7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1080, 567)
        Me.TabPage7.TabIndex = 9
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'CheckBox65
        '
        Me.CheckBox65.AutoSize = True
        Me.CheckBox65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.CheckBox65.Location = New System.Drawing.Point(99, 447)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Size = New System.Drawing.Size(342, 17)
        Me.CheckBox65.TabIndex = 20
        Me.CheckBox65.Text = "Quitar de baja el producto cuando si se importan las observaciones"
        Me.CheckBox65.UseVisualStyleBackColor = True
        '
        'CheckBox52
        '
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.CheckBox52.Location = New System.Drawing.Point(99, 386)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(147, 17)
        Me.CheckBox52.TabIndex = 19
        Me.CheckBox52.Text = "Descargar solo con stock"
        Me.CheckBox52.UseVisualStyleBackColor = True
        '
        'Button83
        '
        Me.Button83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button83.Location = New System.Drawing.Point(374, 411)
        Me.Button83.Name = "Button83"
        Me.Button83.Size = New System.Drawing.Size(179, 20)
        Me.Button83.TabIndex = 18
        Me.Button83.Text = "Reemplazar con lo descargado ya"
        Me.Button83.UseVisualStyleBackColor = True
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.CheckBox46.Location = New System.Drawing.Point(99, 417)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(182, 17)
        Me.CheckBox46.TabIndex = 17
        Me.CheckBox46.Text = "Reemplazar nombre del producto"
        Me.CheckBox46.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label86.Location = New System.Drawing.Point(86, 294)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(138, 13)
        Me.Label86.TabIndex = 16
        Me.Label86.Text = "Importar empezande desde:"
        '
        'Button79
        '
        Me.Button79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button79.Location = New System.Drawing.Point(96, 479)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(179, 22)
        Me.Button79.TabIndex = 15
        Me.Button79.Text = "Guardar"
        Me.Button79.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(86, 215)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(95, 13)
        Me.Label85.TabIndex = 14
        Me.Label85.Text = "Idioma importación"
        '
        'ComboBox29
        '
        Me.ComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Items.AddRange(New Object() {"es-Español", "ca-Catalán", "en-Inglés", "fr-Frances", "de-Alemán", "it-Italiano"})
        Me.ComboBox29.Location = New System.Drawing.Point(195, 209)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(173, 21)
        Me.ComboBox29.TabIndex = 13
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.CheckBox38.Location = New System.Drawing.Point(99, 355)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(316, 17)
        Me.CheckBox38.TabIndex = 12
        Me.CheckBox38.Text = "Descargar si la observación del producto si no contiene '###'"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'RichTextBox2
        '
        Me.RichTextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.RichTextBox2.Location = New System.Drawing.Point(514, 56)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(442, 84)
        Me.RichTextBox2.TabIndex = 7
        Me.RichTextBox2.Text = ""
        '
        'Button26
        '
        Me.Button26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button26.Location = New System.Drawing.Point(374, 248)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(179, 22)
        Me.Button26.TabIndex = 0
        Me.Button26.Text = "Importar"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        Me.TextBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox6.Location = New System.Drawing.Point(195, 248)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(173, 20)
        Me.TextBox6.TabIndex = 1
        Me.TextBox6.Text = "4242003560150 "
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(86, 254)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 13)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Codigo de barras"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.RichTextBox1.Location = New System.Drawing.Point(108, 56)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(400, 84)
        Me.RichTextBox1.TabIndex = 3
        Me.RichTextBox1.Text = ""
        '
        'Button27
        '
        Me.Button27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button27.Location = New System.Drawing.Point(757, 29)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(165, 22)
        Me.Button27.TabIndex = 6
        Me.Button27.Text = "Prueba Extraer"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button28.Location = New System.Drawing.Point(374, 288)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(179, 20)
        Me.Button28.TabIndex = 8
        Me.Button28.Text = "Importar todo EuroWin"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(300, 294)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(16, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "..."
        '
        'TextBox9
        '
        Me.TextBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox9.Location = New System.Drawing.Point(227, 288)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(64, 20)
        Me.TextBox9.TabIndex = 10
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox7.Location = New System.Drawing.Point(18, 56)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(84, 84)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 11
        Me.PictureBox7.TabStop = False
        '
        'Imagenes_44_31
        '
        Me.Imagenes_44_31.ImageStream = CType(resources.GetObject("Imagenes_44_31.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Imagenes_44_31.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Imagenes_44_31.Images.SetKeyName(0, "btn_sync_focus.png")
        Me.Imagenes_44_31.Images.SetKeyName(1, "btn_sync_hover.png")
        Me.Imagenes_44_31.Images.SetKeyName(2, "btn_sync_normal.png")
        Me.Imagenes_44_31.Images.SetKeyName(3, "btn_settings_focus.png")
        Me.Imagenes_44_31.Images.SetKeyName(4, "btn_settings_hover.png")
        Me.Imagenes_44_31.Images.SetKeyName(5, "btn_settings_normal.png")
        Me.Imagenes_44_31.Images.SetKeyName(6, "btn_cat_focus.png")
        Me.Imagenes_44_31.Images.SetKeyName(7, "btn_cat_hover.png")
        Me.Imagenes_44_31.Images.SetKeyName(8, "btn_cat_normal.png")
        Me.Imagenes_44_31.Images.SetKeyName(9, "btn_productos_focus.png")
        Me.Imagenes_44_31.Images.SetKeyName(10, "btn_productos_hover.png")
        Me.Imagenes_44_31.Images.SetKeyName(11, "btn_productos_normal.png")
        Me.Imagenes_44_31.Images.SetKeyName(12, "btn_clientes_focus.png")
        Me.Imagenes_44_31.Images.SetKeyName(13, "btn_clientes_hover.png")
        Me.Imagenes_44_31.Images.SetKeyName(14, "btn_clientes_normal.png")
        Me.Imagenes_44_31.Images.SetKeyName(15, "btn_icecat_focus.png")
        Me.Imagenes_44_31.Images.SetKeyName(16, "btn_icecat_hover.png")
        Me.Imagenes_44_31.Images.SetKeyName(17, "btn_icecat_normal.png")
        Me.Imagenes_44_31.Images.SetKeyName(18, "btn_backup_focus.png")
        Me.Imagenes_44_31.Images.SetKeyName(19, "btn_backup_hover.png")
        Me.Imagenes_44_31.Images.SetKeyName(20, "btn_backup_normal.png")
        Me.Imagenes_44_31.Images.SetKeyName(21, "btn_home_focus.png")
        Me.Imagenes_44_31.Images.SetKeyName(22, "btn_home_hover.png")
        Me.Imagenes_44_31.Images.SetKeyName(23, "btn_home_normal.png")
        Me.Imagenes_44_31.Images.SetKeyName(24, "btn_home_normal_v2.png")
        Me.Imagenes_44_31.Images.SetKeyName(25, "btn_backup_normal_v2.png")
        Me.Imagenes_44_31.Images.SetKeyName(26, "btn_clients_normal_v2.png")
        Me.Imagenes_44_31.Images.SetKeyName(27, "btn_product_normal_v2.png")
        Me.Imagenes_44_31.Images.SetKeyName(28, "btn_settings_normal_v2.png")
        Me.Imagenes_44_31.Images.SetKeyName(29, "btn_sync_normal_v2.png")
        Me.Imagenes_44_31.Images.SetKeyName(30, "btn_cat_normal_v2.png")
        Me.Imagenes_44_31.Images.SetKeyName(31, "ficherosinfondo.png")
        Me.Imagenes_44_31.Images.SetKeyName(32, "NuevoLogoAmazon.png")
        Me.Imagenes_44_31.Images.SetKeyName(33, "CategoryPageItemTemplate_16x.png")
        Me.Imagenes_44_31.Images.SetKeyName(34, "CategorizedView_16x.png")
        Me.Imagenes_44_31.Images.SetKeyName(35, "DeploymentFileStatusBar8_16x.png")
        Me.Imagenes_44_31.Images.SetKeyName(36, "DeploymentFileStatusBar9_16x.png")
        Me.Imagenes_44_31.Images.SetKeyName(37, "DeploymentSlots_16x.png")
        Me.Imagenes_44_31.Images.SetKeyName(38, "DependencyMatrix_16x.png")
        Me.Imagenes_44_31.Images.SetKeyName(39, "categories.png")
        Me.Imagenes_44_31.Images.SetKeyName(40, "category.png")
        Me.Imagenes_44_31.Images.SetKeyName(41, "toolbox.png")
        Me.Imagenes_44_31.Images.SetKeyName(42, "clipboard-block.png")
        Me.Imagenes_44_31.Images.SetKeyName(43, "block.png")
        Me.Imagenes_44_31.Images.SetKeyName(44, "icecat.ico")
        Me.Imagenes_44_31.Images.SetKeyName(45, "icono-icecat.png")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(364, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(16, 13)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "..."
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "Imagenes JPG|*.jpg"
        '
        'ComboBox10
        '
        Me.ComboBox10.BackColor = System.Drawing.Color.LightGray
        Me.ComboBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Enabled = False
        Me.ComboBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.ItemHeight = 16
        Me.ComboBox10.Items.AddRange(New Object() {"Tienda prestashop 0"})
        Me.ComboBox10.Location = New System.Drawing.Point(29, 3)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(445, 24)
        Me.ComboBox10.TabIndex = 42
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.Filter = "Imagenes JPG y PNG|*.jpg;*.png"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Archivos CSV|*.csv"
        '
        'OpenFileDialog4
        '
        Me.OpenFileDialog4.Filter = "Documentos Excel|*.xls;*.xlsx"
        '
        'ButtonMultigrupo
        '
        Me.ButtonMultigrupo.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ButtonMultigrupo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonMultigrupo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMultigrupo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMultigrupo.ForeColor = System.Drawing.Color.Black
        Me.ButtonMultigrupo.Location = New System.Drawing.Point(480, 3)
        Me.ButtonMultigrupo.Name = "ButtonMultigrupo"
        Me.ButtonMultigrupo.Size = New System.Drawing.Size(92, 24)
        Me.ButtonMultigrupo.TabIndex = 66
        Me.ButtonMultigrupo.Text = "Cambiar"
        Me.ButtonMultigrupo.UseVisualStyleBackColor = False
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = "Archivos SQL|*.sql"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 24)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1100, 636)
        Me.Panel3.TabIndex = 67
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogsToolStripMenuItem, Me.BackupToolStripMenuItem, Me.CategoriasToolStripMenuItem, Me.HerramientasToolStripMenuItem, Me.ConfiguraciónToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1100, 24)
        Me.MenuStrip1.TabIndex = 68
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'LogsToolStripMenuItem
        '
        Me.LogsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerLogToolStripMenuItem})
        Me.LogsToolStripMenuItem.Name = "LogsToolStripMenuItem"
        Me.LogsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.LogsToolStripMenuItem.Text = "Logs"
        '
        'VerLogToolStripMenuItem
        '
        Me.VerLogToolStripMenuItem.Name = "VerLogToolStripMenuItem"
        Me.VerLogToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.VerLogToolStripMenuItem.Text = "Ver Log"
        '
        'BackupToolStripMenuItem
        '
        Me.BackupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupServidorMysqlToolStripMenuItem, Me.BackupArchivosServidorFTPToolStripMenuItem, Me.BackupERPToolStripMenuItem, Me.BackupConfiguracionYCategoriasToolStripMenuItem, Me.RecuperarConfiguracionTiendaToolStripMenuItem, Me.BackupConfiguracionObnovoToolStripMenuItem, Me.RecuperarConfiguracionObnovoToolStripMenuItem, Me.DescargarStockEnCsvToolStripMenuItem, Me.DescargarPedidosEnCsvToolStripMenuItem, Me.ImportarTiendaAERPToolStripMenuItem, Me.ImportarTiendaAERPCategoriasYWebToolStripMenuItem})
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        Me.BackupToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.BackupToolStripMenuItem.Text = "Backup"
        '
        'BackupServidorMysqlToolStripMenuItem
        '
        Me.BackupServidorMysqlToolStripMenuItem.Name = "BackupServidorMysqlToolStripMenuItem"
        Me.BackupServidorMysqlToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.BackupServidorMysqlToolStripMenuItem.Text = "Backup servidor Mysql"
        '
        'BackupArchivosServidorFTPToolStripMenuItem
        '
        Me.BackupArchivosServidorFTPToolStripMenuItem.Name = "BackupArchivosServidorFTPToolStripMenuItem"
        Me.BackupArchivosServidorFTPToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.BackupArchivosServidorFTPToolStripMenuItem.Text = "Backup archivos servidor FTP"
        '
        'BackupERPToolStripMenuItem
        '
        Me.BackupERPToolStripMenuItem.Name = "BackupERPToolStripMenuItem"
        Me.BackupERPToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.BackupERPToolStripMenuItem.Text = "Backup ERP"
        '
        'BackupConfiguracionYCategoriasToolStripMenuItem
        '
        Me.BackupConfiguracionYCategoriasToolStripMenuItem.Name = "BackupConfiguracionYCategoriasToolStripMenuItem"
        Me.BackupConfiguracionYCategoriasToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.BackupConfiguracionYCategoriasToolStripMenuItem.Text = "Backup  categorias Tienda"
        '
        'RecuperarConfiguracionTiendaToolStripMenuItem
        '
        Me.RecuperarConfiguracionTiendaToolStripMenuItem.Name = "RecuperarConfiguracionTiendaToolStripMenuItem"
        Me.RecuperarConfiguracionTiendaToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.RecuperarConfiguracionTiendaToolStripMenuItem.Text = "Recuperar categorias Tienda"
        '
        'BackupConfiguracionObnovoToolStripMenuItem
        '
        Me.BackupConfiguracionObnovoToolStripMenuItem.Name = "BackupConfiguracionObnovoToolStripMenuItem"
        Me.BackupConfiguracionObnovoToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.BackupConfiguracionObnovoToolStripMenuItem.Text = "Backup configuracion Obnovo"
        '
        'RecuperarConfiguracionObnovoToolStripMenuItem
        '
        Me.RecuperarConfiguracionObnovoToolStripMenuItem.Name = "RecuperarConfiguracionObnovoToolStripMenuItem"
        Me.RecuperarConfiguracionObnovoToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.RecuperarConfiguracionObnovoToolStripMenuItem.Text = "Recuperar Configuracion Obnovo"
        '
        'DescargarStockEnCsvToolStripMenuItem
        '
        Me.DescargarStockEnCsvToolStripMenuItem.Name = "DescargarStockEnCsvToolStripMenuItem"
        Me.DescargarStockEnCsvToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.DescargarStockEnCsvToolStripMenuItem.Text = "Descargar Stock en csv"
        '
        'DescargarPedidosEnCsvToolStripMenuItem
        '
        Me.DescargarPedidosEnCsvToolStripMenuItem.Name = "DescargarPedidosEnCsvToolStripMenuItem"
        Me.DescargarPedidosEnCsvToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.DescargarPedidosEnCsvToolStripMenuItem.Text = "Descargar Pedidos PrestaShop en csv"
        '
        'ImportarTiendaAERPToolStripMenuItem
        '
        Me.ImportarTiendaAERPToolStripMenuItem.Name = "ImportarTiendaAERPToolStripMenuItem"
        Me.ImportarTiendaAERPToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ImportarTiendaAERPToolStripMenuItem.Text = "Importar Tienda a ERP"
        '
        'ImportarTiendaAERPCategoriasYWebToolStripMenuItem
        '
        Me.ImportarTiendaAERPCategoriasYWebToolStripMenuItem.Name = "ImportarTiendaAERPCategoriasYWebToolStripMenuItem"
        Me.ImportarTiendaAERPCategoriasYWebToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ImportarTiendaAERPCategoriasYWebToolStripMenuItem.Text = "Importar Tienda a ERP + Categorias y Web"
        '
        'CategoriasToolStripMenuItem
        '
        Me.CategoriasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprobarFamiliasERPToolStripMenuItem, Me.ImportarFamiliasERPToolStripMenuItem, Me.FamiliasDesasignadasToolStripMenuItem, Me.RecuperarBackupCategoriasToolStripMenuItem, Me.HacerBackupCategoriasToolStripMenuItem, Me.MoverNodosToolStripMenuItem, Me.EditarNodosToolStripMenuItem})
        Me.CategoriasToolStripMenuItem.Name = "CategoriasToolStripMenuItem"
        Me.CategoriasToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.CategoriasToolStripMenuItem.Text = "Categorias"
        Me.CategoriasToolStripMenuItem.Visible = False
        '
        'ComprobarFamiliasERPToolStripMenuItem
        '
        Me.ComprobarFamiliasERPToolStripMenuItem.Name = "ComprobarFamiliasERPToolStripMenuItem"
        Me.ComprobarFamiliasERPToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ComprobarFamiliasERPToolStripMenuItem.Text = "Comprobar Familias ERP"
        '
        'ImportarFamiliasERPToolStripMenuItem
        '
        Me.ImportarFamiliasERPToolStripMenuItem.Name = "ImportarFamiliasERPToolStripMenuItem"
        Me.ImportarFamiliasERPToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ImportarFamiliasERPToolStripMenuItem.Text = "Importar Familias ERP"
        '
        'FamiliasDesasignadasToolStripMenuItem
        '
        Me.FamiliasDesasignadasToolStripMenuItem.Name = "FamiliasDesasignadasToolStripMenuItem"
        Me.FamiliasDesasignadasToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.FamiliasDesasignadasToolStripMenuItem.Text = "Familias desasignadas"
        '
        'RecuperarBackupCategoriasToolStripMenuItem
        '
        Me.RecuperarBackupCategoriasToolStripMenuItem.Name = "RecuperarBackupCategoriasToolStripMenuItem"
        Me.RecuperarBackupCategoriasToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.RecuperarBackupCategoriasToolStripMenuItem.Text = "Recuperar Backup Categorias"
        '
        'HacerBackupCategoriasToolStripMenuItem
        '
        Me.HacerBackupCategoriasToolStripMenuItem.Name = "HacerBackupCategoriasToolStripMenuItem"
        Me.HacerBackupCategoriasToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.HacerBackupCategoriasToolStripMenuItem.Text = "Hacer Backup Categorias"
        '
        'MoverNodosToolStripMenuItem
        '
        Me.MoverNodosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArribaToolStripMenuItem, Me.AbajoToolStripMenuItem, Me.IntendarToolStripMenuItem, Me.DesintendarToolStripMenuItem})
        Me.MoverNodosToolStripMenuItem.Enabled = False
        Me.MoverNodosToolStripMenuItem.Name = "MoverNodosToolStripMenuItem"
        Me.MoverNodosToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.MoverNodosToolStripMenuItem.Text = "Mover Nodos"
        '
        'ArribaToolStripMenuItem
        '
        Me.ArribaToolStripMenuItem.Name = "ArribaToolStripMenuItem"
        Me.ArribaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.ArribaToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ArribaToolStripMenuItem.Text = "Arriba"
        '
        'AbajoToolStripMenuItem
        '
        Me.AbajoToolStripMenuItem.Name = "AbajoToolStripMenuItem"
        Me.AbajoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.AbajoToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.AbajoToolStripMenuItem.Text = "Abajo "
        '
        'IntendarToolStripMenuItem
        '
        Me.IntendarToolStripMenuItem.Name = "IntendarToolStripMenuItem"
        Me.IntendarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.IntendarToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.IntendarToolStripMenuItem.Text = "Intendar >"
        '
        'DesintendarToolStripMenuItem
        '
        Me.DesintendarToolStripMenuItem.Name = "DesintendarToolStripMenuItem"
        Me.DesintendarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.DesintendarToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.DesintendarToolStripMenuItem.Text = "< Desintendar"
        '
        'EditarNodosToolStripMenuItem
        '
        Me.EditarNodosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AñadirToolStripMenuItem, Me.BorrarToolStripMenuItem, Me.ActivarToolStripMenuItem, Me.ActivarDesactivarMenuToolStripMenuItem})
        Me.EditarNodosToolStripMenuItem.Enabled = False
        Me.EditarNodosToolStripMenuItem.Name = "EditarNodosToolStripMenuItem"
        Me.EditarNodosToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.EditarNodosToolStripMenuItem.Text = "Editar Nodos"
        '
        'AñadirToolStripMenuItem
        '
        Me.AñadirToolStripMenuItem.Name = "AñadirToolStripMenuItem"
        Me.AñadirToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.AñadirToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.AñadirToolStripMenuItem.Text = "Añadir"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.BorrarToolStripMenuItem.Text = "Borrar"
        '
        'ActivarToolStripMenuItem
        '
        Me.ActivarToolStripMenuItem.Name = "ActivarToolStripMenuItem"
        Me.ActivarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ActivarToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ActivarToolStripMenuItem.Text = "Activar/Desactivar Nodo"
        '
        'ActivarDesactivarMenuToolStripMenuItem
        '
        Me.ActivarDesactivarMenuToolStripMenuItem.Name = "ActivarDesactivarMenuToolStripMenuItem"
        Me.ActivarDesactivarMenuToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.ActivarDesactivarMenuToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ActivarDesactivarMenuToolStripMenuItem.Text = "Activar/Desactivar Menu"
        '
        'HerramientasToolStripMenuItem
        '
        Me.HerramientasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneracionDePacksToolStripMenuItem, Me.MultiIdiomaToolStripMenuItem, Me.AdaptarTablasPrestashopToolStripMenuItem, Me.AdaptarDatosPrestashopToolStripMenuItem})
        Me.HerramientasToolStripMenuItem.Name = "HerramientasToolStripMenuItem"
        Me.HerramientasToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.HerramientasToolStripMenuItem.Text = "Herramientas"
        '
        'GeneracionDePacksToolStripMenuItem
        '
        Me.GeneracionDePacksToolStripMenuItem.Name = "GeneracionDePacksToolStripMenuItem"
        Me.GeneracionDePacksToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.GeneracionDePacksToolStripMenuItem.Text = "Generacion de Packs"
        '
        'MultiIdiomaToolStripMenuItem
        '
        Me.MultiIdiomaToolStripMenuItem.Name = "MultiIdiomaToolStripMenuItem"
        Me.MultiIdiomaToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.MultiIdiomaToolStripMenuItem.Text = "Multi Idioma"
        '
        'AdaptarTablasPrestashopToolStripMenuItem
        '
        Me.AdaptarTablasPrestashopToolStripMenuItem.Name = "AdaptarTablasPrestashopToolStripMenuItem"
        Me.AdaptarTablasPrestashopToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.AdaptarTablasPrestashopToolStripMenuItem.Text = "Adaptar Tablas Prestashop"
        '
        'AdaptarDatosPrestashopToolStripMenuItem
        '
        Me.AdaptarDatosPrestashopToolStripMenuItem.Name = "AdaptarDatosPrestashopToolStripMenuItem"
        Me.AdaptarDatosPrestashopToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.AdaptarDatosPrestashopToolStripMenuItem.Text = "Adaptar Datos Prestashop"
        '
        'ConfiguraciónToolStripMenuItem
        '
        Me.ConfiguraciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarcaDeAguaToolStripMenuItem, Me.ParametrosAvanzadosToolStripMenuItem})
        Me.ConfiguraciónToolStripMenuItem.Name = "ConfiguraciónToolStripMenuItem"
        Me.ConfiguraciónToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.ConfiguraciónToolStripMenuItem.Text = "Configuración"
        '
        'MarcaDeAguaToolStripMenuItem
        '
        Me.MarcaDeAguaToolStripMenuItem.Name = "MarcaDeAguaToolStripMenuItem"
        Me.MarcaDeAguaToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.MarcaDeAguaToolStripMenuItem.Text = "Marca de agua"
        '
        'ParametrosAvanzadosToolStripMenuItem
        '
        Me.ParametrosAvanzadosToolStripMenuItem.Name = "ParametrosAvanzadosToolStripMenuItem"
        Me.ParametrosAvanzadosToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ParametrosAvanzadosToolStripMenuItem.Text = "Parametros Avanzados"
        '
        'Timer_Programacion
        '
        Me.Timer_Programacion.Interval = 1000
        '
        'Timer_StatusProgressBar
        '
        Me.Timer_StatusProgressBar.Enabled = True
        Me.Timer_StatusProgressBar.Interval = 5000
        '
        'miniToolStrip
        '
        Me.miniToolStrip.AccessibleName = "Selección de nuevo elemento"
        Me.miniToolStrip.AccessibleRole = System.Windows.Forms.AccessibleRole.ButtonDropDown
        Me.miniToolStrip.AutoSize = False
        Me.miniToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.miniToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.miniToolStrip.Location = New System.Drawing.Point(135, 1)
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.Size = New System.Drawing.Size(1088, 22)
        Me.miniToolStrip.TabIndex = 2
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel22.Controls.Add(Me.ButtonMultigrupo)
        Me.Panel22.Controls.Add(Me.ComboBox10)
        Me.Panel22.Location = New System.Drawing.Point(516, 27)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(578, 29)
        Me.Panel22.TabIndex = 67
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1100, 660)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.Panel22)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ObnoVo"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPageCategorias.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl10.ResumeLayout(False)
        Me.TabPage31.ResumeLayout(False)
        Me.TabPage31.PerformLayout()
        Me.TabPage32.ResumeLayout(False)
        Me.TabPage32.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage35.ResumeLayout(False)
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.TabPageExcluirCategorias.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.DataGridView21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.TabPageConfigurar.ResumeLayout(False)
        Me.TabPageConfigurar.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPageServidores.ResumeLayout(False)
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPageGenerales.ResumeLayout(False)
        Me.TabPageGenerales.PerformLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MetroPanel4.ResumeLayout(False)
        Me.MetroPanel4.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.MetroPanel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel_Dropship.ResumeLayout(False)
        Me.Panel_Dropship.PerformLayout()
        Me.MetroPanel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.MetroPanel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPageTarifas.ResumeLayout(False)
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MetroPanel6.ResumeLayout(False)
        Me.MetroPanel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TabPageEmail.ResumeLayout(False)
        Me.TabControl11.ResumeLayout(False)
        Me.TabPage33.ResumeLayout(False)
        Me.TabPage33.PerformLayout()
        Me.TabPage34.ResumeLayout(False)
        Me.TabPage34.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPageAdicionales.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.DataGridView15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageIdiomas.ResumeLayout(False)
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        Me.GroupBox46.ResumeLayout(False)
        CType(Me.DataGridView14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageCron.ResumeLayout(False)
        Me.TabPageCron.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        CType(Me.DataGridView16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageExportacion.ResumeLayout(False)
        Me.TabPageExportacion.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.DataGridView22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageProgramacion.ResumeLayout(False)
        Me.TabPageProgramacion.PerformLayout()
        Me.TabPageImagenes.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOpciones.ResumeLayout(False)
        Me.TabPageOpciones.PerformLayout()
        Me.TabPageTextos.ResumeLayout(False)
        Me.TabPageTextos.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.DataGridView12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSincronizar.ResumeLayout(False)
        Me.TabPageSincronizar.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageInicio.ResumeLayout(False)
        Me.Panel_free.ResumeLayout(False)
        Me.Panel_free.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageArticulos.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabControl8.ResumeLayout(False)
        Me.FichaProducto.ResumeLayout(False)
        Me.FichaProducto.PerformLayout()
        CType(Me.DataGridView17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl7.ResumeLayout(False)
        Me.TabPage23.ResumeLayout(False)
        Me.TabPage23.PerformLayout()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage25.ResumeLayout(False)
        Me.TabPage25.PerformLayout()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage24.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView_multicam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ofertas.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage38.ResumeLayout(False)
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox52.PerformLayout()
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox53.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MantenimientoConceptos.ResumeLayout(False)
        Me.TabControl9.ResumeLayout(False)
        Me.TabPage27.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage28.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage29.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.TabControl13.ResumeLayout(False)
        Me.TabPage41.ResumeLayout(False)
        Me.TabPage41.PerformLayout()
        CType(Me.DataGridView19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Exportación.ResumeLayout(False)
        Me.TabControl12.ResumeLayout(False)
        Me.TabPage39.ResumeLayout(False)
        Me.TabPage39.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.TabPage40.ResumeLayout(False)
        Me.GroupBox57.ResumeLayout(False)
        CType(Me.DataGridView18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox56.ResumeLayout(False)
        Me.GroupBox56.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox55.PerformLayout()
        Me.ProcesosEspeciales.ResumeLayout(False)
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.TabPageClientes.ResumeLayout(False)
        Me.TabPageClientes.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.TabControl6.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.StatusStrip_clients.ResumeLayout(False)
        Me.StatusStrip_clients.PerformLayout()
        Me.TabPagePedidos.ResumeLayout(False)
        Me.TabPagePedidos.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        CType(Me.DataGridView25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.TabPageIce.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
