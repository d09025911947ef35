Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "", "", ""}, -1)
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CheckBox8.Size = New System.Drawing.Size(360, 30)
        Me.CheckBox8.TabIndex = 31
        Me.CheckBox8.Tag = "MinimoUnidades"
        Me.CheckBox8.Text = "Usar unidades por caja del producto en EuroWin como unidad mínima " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de compra d" &
    "e Prestashop"
        Me.ToolTip1.SetToolTip(Me.CheckBox8, "MinimoUnidades")
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox4.Location = New System.Drawing.Point(11, 38)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(204, 17)
        Me.CheckBox4.TabIndex = 9
        Me.CheckBox4.Tag = "NoSumarPedico"
        Me.CheckBox4.Text = "No sumar pedidos de compra al stock"
        Me.ToolTip1.SetToolTip(Me.CheckBox4, "NoSumarPedico")
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox12.Location = New System.Drawing.Point(6, 159)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(196, 17)
        Me.CheckBox12.TabIndex = 43
        Me.CheckBox12.Tag = "NoActObserv"
        Me.CheckBox12.Text = "No actualizar Observacion ampliada"
        Me.ToolTip1.SetToolTip(Me.CheckBox12, "NoActObserv")
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox33.Location = New System.Drawing.Point(6, 586)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(215, 17)
        Me.CheckBox33.TabIndex = 63
        Me.CheckBox33.Tag = "NoMostrarBarras"
        Me.CheckBox33.Text = "No mostrar código de barras del artículo"
        Me.ToolTip1.SetToolTip(Me.CheckBox33, "NoMostrarBarras")
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox24.Location = New System.Drawing.Point(6, 451)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(147, 17)
        Me.CheckBox24.TabIndex = 51
        Me.CheckBox24.Tag = "SubirQR"
        Me.CheckBox24.Text = "Subir codigo QR a la web"
        Me.ToolTip1.SetToolTip(Me.CheckBox24, "SubirQR")
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox10.Location = New System.Drawing.Point(11, 67)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(255, 17)
        Me.CheckBox10.TabIndex = 42
        Me.CheckBox10.Text = "Restar stock minimo del articulo del stock a subir"
        Me.ToolTip1.SetToolTip(Me.CheckBox10, "RestarStockMin")
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox18.Location = New System.Drawing.Point(3, 231)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(289, 30)
        Me.CheckBox18.TabIndex = 47
        Me.CheckBox18.Tag = "SubirIframe"
        Me.CheckBox18.Text = "Subir <iframe> de multiples imagenes que comienzan " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "por http:// al inicio " &
    "de la observación en lugar de al final"
        Me.ToolTip1.SetToolTip(Me.CheckBox18, "SubirIframe")
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox31.Location = New System.Drawing.Point(6, 542)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(204, 17)
        Me.CheckBox31.TabIndex = 57
        Me.CheckBox31.Tag = "NoDesactivarCat"
        Me.CheckBox31.Text = "No desactivar categorias sin artículos"
        Me.ToolTip1.SetToolTip(Me.CheckBox31, "NoDesactivarCat")
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox17.Location = New System.Drawing.Point(6, 208)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(351, 17)
        Me.CheckBox17.TabIndex = 46
        Me.CheckBox17.Tag = "Minuscula"
        Me.CheckBox17.Text = "Pasar a minuscula las descripciones ni el nombre,caracteristicas, etc."
        Me.ToolTip1.SetToolTip(Me.CheckBox17, "Minuscula")
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Enabled = False
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox6.Location = New System.Drawing.Point(11, 96)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(251, 17)
        Me.CheckBox6.TabIndex = 29
        Me.CheckBox6.Tag = "FechaEurowin"
        Me.CheckBox6.Text = "Utilizar la fecha de alta del producto de Eurowin"
        Me.ToolTip1.SetToolTip(Me.CheckBox6, "FechaEurowin")
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox25.Location = New System.Drawing.Point(6, 421)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox25.TabIndex = 54
        Me.CheckBox25.Tag = "GenerarQR"
        Me.CheckBox25.Text = "Generar codigo QR en Eurowin"
        Me.ToolTip1.SetToolTip(Me.CheckBox25, "GenerarQR")
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox29.Location = New System.Drawing.Point(3, 476)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(380, 17)
        Me.CheckBox29.TabIndex = 56
        Me.CheckBox29.Tag = "TallasColores"
        Me.CheckBox29.Text = "Trabajar con tallas y colores ( imagen=codigo articulo+'#'+nombre color.jpg)"
        Me.ToolTip1.SetToolTip(Me.CheckBox29, "TallasColores")
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox16.Location = New System.Drawing.Point(6, 184)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(291, 17)
        Me.CheckBox16.TabIndex = 45
        Me.CheckBox16.Tag = "NoAnadirReferencia"
        Me.CheckBox16.Text = "No añadir referencia del producto a la descripcion corta."
        Me.ToolTip1.SetToolTip(Me.CheckBox16, "NoAnadirReferencia")
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.ImageKey = "btn_cruz_hov.png"
        Me.Button5.ImageList = Me.Imagenes5
        Me.Button5.Location = New System.Drawing.Point(981, 371)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(62, 52)
        Me.Button5.TabIndex = 28
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button5, "Cancelar cambios")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'GUARDAR
        '
        Me.GUARDAR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GUARDAR.Enabled = False
        Me.GUARDAR.ImageKey = "btn_ok_hov.png"
        Me.GUARDAR.ImageList = Me.Imagenes5
        Me.GUARDAR.Location = New System.Drawing.Point(981, 446)
        Me.GUARDAR.Name = "GUARDAR"
        Me.GUARDAR.Size = New System.Drawing.Size(62, 52)
        Me.GUARDAR.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.GUARDAR, "Guardar cambios")
        Me.GUARDAR.UseVisualStyleBackColor = True
        '
        'TabPageTextos
        '
        Me.TabPageTextos.Controls.Add(Me.Label135)
        Me.TabPageTextos.Controls.Add(Me.GroupBox19)
        Me.TabPageTextos.Controls.Add(Me.TextBox76)
        Me.TabPageTextos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TabPageTextos.Location = New System.Drawing.Point(4, 25)
        Me.TabPageTextos.Name = "TabPageTextos"
        Me.TabPageTextos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTextos.Size = New System.Drawing.Size(914, 546)
        Me.TabPageTextos.TabIndex = 5
        Me.TabPageTextos.Text = "Textos, palabras"
        Me.TabPageTextos.UseVisualStyleBackColor = True
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(52, 17)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(79, 13)
        Me.Label135.TabIndex = 66
        Me.Label135.Text = "Cron busqueda"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Button123)
        Me.GroupBox19.Controls.Add(Me.GroupBox29)
        Me.GroupBox19.Controls.Add(Me.GroupBox16)
        Me.GroupBox19.Controls.Add(Me.ComboBox28)
        Me.GroupBox19.Controls.Add(Me.Button78)
        Me.GroupBox19.Controls.Add(Me.Label75)
        Me.GroupBox19.Controls.Add(Me.Button62)
        Me.GroupBox19.Controls.Add(Me.Label74)
        Me.GroupBox19.Controls.Add(Me.DataGridView12)
        Me.GroupBox19.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox19.Location = New System.Drawing.Point(55, 40)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(703, 476)
        Me.GroupBox19.TabIndex = 2
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Sustitución de frases o palabras"
        '
        'Button123
        '
        Me.Button123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button123.Location = New System.Drawing.Point(591, 192)
        Me.Button123.Name = "Button123"
        Me.Button123.Size = New System.Drawing.Size(75, 23)
        Me.Button123.TabIndex = 65
        Me.Button123.Text = "Insertar linea"
        Me.Button123.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Label189)
        Me.GroupBox29.Controls.Add(Me.TextBox58)
        Me.GroupBox29.Controls.Add(Me.Label93)
        Me.GroupBox29.Controls.Add(Me.TextBox59)
        Me.GroupBox29.Controls.Add(Me.Label94)
        Me.GroupBox29.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox29.Location = New System.Drawing.Point(44, 228)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(499, 98)
        Me.GroupBox29.TabIndex = 64
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Textos predeterminados de disponibilidad de producto"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(70, 78)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(425, 13)
        Me.Label189.TabIndex = 62
        Me.Label189.Text = "Borrar si se quiere que se monte automáticamente con los días de entrega del prov" &
    "eedor"
        '
        'TextBox58
        '
        Me.TextBox58.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox58.Location = New System.Drawing.Point(89, 24)
        Me.TextBox58.MaxLength = 250
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(386, 20)
        Me.TextBox58.TabIndex = 58
        Me.TextBox58.Text = "Disponible"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label93.Location = New System.Drawing.Point(18, 27)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(66, 13)
        Me.Label93.TabIndex = 61
        Me.Label93.Text = "Si disponible"
        '
        'TextBox59
        '
        Me.TextBox59.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox59.Location = New System.Drawing.Point(89, 57)
        Me.TextBox59.MaxLength = 250
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(386, 20)
        Me.TextBox59.TabIndex = 60
        Me.TextBox59.Text = "No disponible"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label94.Location = New System.Drawing.Point(18, 60)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(71, 13)
        Me.Label94.TabIndex = 59
        Me.Label94.Text = "No disponible"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label67)
        Me.GroupBox16.Controls.Add(Me.TextBox37)
        Me.GroupBox16.Controls.Add(Me.TextBox35)
        Me.GroupBox16.Controls.Add(Me.Label66)
        Me.GroupBox16.Controls.Add(Me.TextBox36)
        Me.GroupBox16.Controls.Add(Me.Label65)
        Me.GroupBox16.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox16.Location = New System.Drawing.Point(44, 332)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(622, 129)
        Me.GroupBox16.TabIndex = 63
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Mascara por defecto de Metas (título, keywords, descripción)"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label67.Location = New System.Drawing.Point(21, 94)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(63, 13)
        Me.Label67.TabIndex = 63
        Me.Label67.Text = "Descripción"
        '
        'TextBox37
        '
        Me.TextBox37.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox37.Location = New System.Drawing.Point(89, 91)
        Me.TextBox37.MaxLength = 250
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(514, 20)
        Me.TextBox37.TabIndex = 62
        '
        'TextBox35
        '
        Me.TextBox35.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox35.Location = New System.Drawing.Point(89, 25)
        Me.TextBox35.MaxLength = 120
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(514, 20)
        Me.TextBox35.TabIndex = 58
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(21, 61)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(53, 13)
        Me.Label66.TabIndex = 61
        Me.Label66.Text = "Keywords"
        '
        'TextBox36
        '
        Me.TextBox36.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox36.Location = New System.Drawing.Point(89, 58)
        Me.TextBox36.MaxLength = 250
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(514, 20)
        Me.TextBox36.TabIndex = 60
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(21, 28)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(35, 13)
        Me.Label65.TabIndex = 59
        Me.Label65.Text = "Título"
        '
        'ComboBox28
        '
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Items.AddRange(New Object() {"Candelsa"})
        Me.ComboBox28.Location = New System.Drawing.Point(139, 192)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(154, 21)
        Me.ComboBox28.TabIndex = 5
        '
        'Button78
        '
        Me.Button78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button78.Location = New System.Drawing.Point(44, 191)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(75, 23)
        Me.Button78.TabIndex = 4
        Me.Button78.Text = "Incorporar"
        Me.Button78.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(310, 197)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(16, 13)
        Me.Label75.TabIndex = 3
        Me.Label75.Text = "..."
        '
        'Button62
        '
        Me.Button62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button62.Location = New System.Drawing.Point(497, 192)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(75, 23)
        Me.Button62.TabIndex = 2
        Me.Button62.Text = "Borrar linea"
        Me.Button62.UseVisualStyleBackColor = True
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label74.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label74.Location = New System.Drawing.Point(41, 24)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(295, 13)
        Me.Label74.TabIndex = 1
        Me.Label74.Text = "Se sustituirán los textos que suben en el nombre del producto"
        '
        'DataGridView12
        '
        Me.DataGridView12.AllowUserToOrderColumns = True
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGridView12.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView12.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView12.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridView12.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView12.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Texto, Me.NuevoTexto})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Firebrick
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView12.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridView12.Location = New System.Drawing.Point(44, 39)
        Me.DataGridView12.Name = "DataGridView12"
        Me.DataGridView12.RowHeadersWidth = 20
        Me.DataGridView12.Size = New System.Drawing.Size(622, 149)
        Me.DataGridView12.TabIndex = 0
        '
        'Texto
        '
        Me.Texto.HeaderText = "Texto"
        Me.Texto.Name = "Texto"
        Me.Texto.Width = 300
        '
        'NuevoTexto
        '
        Me.NuevoTexto.HeaderText = "Sustituir por..."
        Me.NuevoTexto.Name = "NuevoTexto"
        Me.NuevoTexto.Width = 300
        '
        'TextBox76
        '
        Me.TextBox76.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox76.Location = New System.Drawing.Point(139, 14)
        Me.TextBox76.MaxLength = 250
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(619, 20)
        Me.TextBox76.TabIndex = 65
        '
        'TabPageSincronizar
        '
        Me.TabPageSincronizar.Controls.Add(Me.StatusStrip1)
        Me.TabPageSincronizar.Controls.Add(Me.Button145)
        Me.TabPageSincronizar.Controls.Add(Me.GroupBox42)
        Me.TabPageSincronizar.Controls.Add(Me.GroupBox28)
        Me.TabPageSincronizar.Controls.Add(Me.GroupBox5)
        Me.TabPageSincronizar.Controls.Add(Me.GroupBox4)
        Me.TabPageSincronizar.ImageKey = "btn_sync_normal_v2.png"
        Me.TabPageSincronizar.Location = New System.Drawing.Point(4, 35)
        Me.TabPageSincronizar.Name = "TabPageSincronizar"
        Me.TabPageSincronizar.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSincronizar.Size = New System.Drawing.Size(1088, 593)
        Me.TabPageSincronizar.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TabPageSincronizar, "Sincronización")
        Me.TabPageSincronizar.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SyncActionLabel, Me.ToolStripSplitButton1, Me.SyncProgressBar, Me.SyncStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(3, 560)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1082, 30)
        Me.StatusStrip1.TabIndex = 65
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SyncActionLabel
        '
        Me.SyncActionLabel.AutoSize = False
        Me.SyncActionLabel.Name = "SyncActionLabel"
        Me.SyncActionLabel.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.Enabled = False
        Me.ToolStripSplitButton1.Image = My.Resources.Resources.Close_red_16x
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(40, 28)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Visible = False
        '
        'SyncProgressBar
        '
        Me.SyncProgressBar.AutoSize = False
        Me.SyncProgressBar.Name = "SyncProgressBar"
        Me.SyncProgressBar.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.SyncProgressBar.Size = New System.Drawing.Size(300, 24)
        '
        'SyncStatusLabel
        '
        Me.SyncStatusLabel.Enabled = False
        Me.SyncStatusLabel.Name = "SyncStatusLabel"
        Me.SyncStatusLabel.Size = New System.Drawing.Size(25, 25)
        Me.SyncStatusLabel.Text = "      "
        '
        'Button145
        '
        Me.Button145.Location = New System.Drawing.Point(907, 557)
        Me.Button145.Name = "Button145"
        Me.Button145.Size = New System.Drawing.Size(114, 24)
        Me.Button145.TabIndex = 49
        Me.Button145.Text = "Descargar Manual"
        Me.Button145.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.WebBrowser_obnovo)
        Me.GroupBox42.Location = New System.Drawing.Point(745, 278)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(276, 276)
        Me.GroupBox42.TabIndex = 48
        Me.GroupBox42.TabStop = False
        '
        'WebBrowser_obnovo
        '
        Me.WebBrowser_obnovo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser_obnovo.Location = New System.Drawing.Point(3, 16)
        Me.WebBrowser_obnovo.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser_obnovo.Name = "WebBrowser_obnovo"
        Me.WebBrowser_obnovo.Size = New System.Drawing.Size(270, 257)
        Me.WebBrowser_obnovo.TabIndex = 0
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Button136)
        Me.GroupBox28.Controls.Add(Me.ListBox5)
        Me.GroupBox28.Controls.Add(Me.PictureBox12)
        Me.GroupBox28.Controls.Add(Me.Button82)
        Me.GroupBox28.Controls.Add(Me.Button81)
        Me.GroupBox28.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox28.Location = New System.Drawing.Point(53, 504)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(682, 86)
        Me.GroupBox28.TabIndex = 47
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Importar características desde Icecat con el codigo de barras existente en el pr" &
    "oducto"
        Me.GroupBox28.Visible = False
        '
        'Button136
        '
        Me.Button136.BackColor = System.Drawing.Color.AliceBlue
        Me.Button136.Location = New System.Drawing.Point(458, 26)
        Me.Button136.Name = "Button136"
        Me.Button136.Size = New System.Drawing.Size(13, 43)
        Me.Button136.TabIndex = 60
        Me.Button136.UseVisualStyleBackColor = False
        '
        'ListBox5
        '
        Me.ListBox5.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.Location = New System.Drawing.Point(90, 26)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.ScrollAlwaysVisible = True
        Me.ListBox5.Size = New System.Drawing.Size(362, 4)
        Me.ListBox5.TabIndex = 50
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox12.Location = New System.Drawing.Point(28, 26)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(56, 43)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox12.TabIndex = 49
        Me.PictureBox12.TabStop = False
        '
        'Button82
        '
        Me.Button82.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Button82.Enabled = False
        Me.Button82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button82.Image = CType(resources.GetObject("Button82.Image"), System.Drawing.Image)
        Me.Button82.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button82.Location = New System.Drawing.Point(475, 26)
        Me.Button82.Name = "Button82"
        Me.Button82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button82.Size = New System.Drawing.Size(73, 43)
        Me.Button82.TabIndex = 48
        Me.Button82.Text = "Parar"
        Me.Button82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button82.UseVisualStyleBackColor = False
        '
        'Button81
        '
        Me.Button81.BackColor = System.Drawing.Color.AliceBlue
        Me.Button81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button81.Image = CType(resources.GetObject("Button81.Image"), System.Drawing.Image)
        Me.Button81.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button81.Location = New System.Drawing.Point(554, 26)
        Me.Button81.Name = "Button81"
        Me.Button81.Size = New System.Drawing.Size(115, 43)
        Me.Button81.TabIndex = 41
        Me.Button81.Text = "Importar"
        Me.Button81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button81.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.ProgressBar5)
        Me.GroupBox5.Controls.Add(Me.ProgressBar4)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.ProgressBar3)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.ProgressBar2)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.ProgressBar1)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox5.Location = New System.Drawing.Point(53, 278)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(682, 312)
        Me.GroupBox5.TabIndex = 36
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Progreso de la sincronización"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(41, 211)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Pedidos"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar5
        '
        Me.ProgressBar5.Location = New System.Drawing.Point(92, 207)
        Me.ProgressBar5.Name = "ProgressBar5"
        Me.ProgressBar5.Size = New System.Drawing.Size(563, 23)
        Me.ProgressBar5.TabIndex = 42
        '
        'ProgressBar4
        '
        Me.ProgressBar4.Location = New System.Drawing.Point(92, 165)
        Me.ProgressBar4.Name = "ProgressBar4"
        Me.ProgressBar4.Size = New System.Drawing.Size(563, 23)
        Me.ProgressBar4.TabIndex = 40
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(37, 169)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Artículos"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(92, 123)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(563, 23)
        Me.ProgressBar3.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(44, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "Marcas"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(92, 81)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(563, 23)
        Me.ProgressBar2.TabIndex = 36
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(26, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Subfamilias"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(92, 39)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(563, 23)
        Me.ProgressBar1.TabIndex = 31
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(42, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Familias"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button_factures)
        Me.GroupBox4.Controls.Add(Me.Button_ImportarDropShip)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.Button_Parar)
        Me.GroupBox4.Controls.Add(Me.ComboBox6)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.Button25)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.GroupBox4.Controls.Add(Me.DescargaPedidos)
        Me.GroupBox4.Controls.Add(Me.ListBox1)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox4.Location = New System.Drawing.Point(52, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(969, 258)
        Me.GroupBox4.TabIndex = 34
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Último item procesado"
        '
        'Button_factures
        '
        Me.Button_factures.BackColor = System.Drawing.Color.AliceBlue
        Me.Button_factures.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button_factures.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_factures.ImageKey = "btn_copy_hov.png"
        Me.Button_factures.ImageList = Me.Imagenes_28_28
        Me.Button_factures.Location = New System.Drawing.Point(555, 20)
        Me.Button_factures.Name = "Button_factures"
        Me.Button_factures.Size = New System.Drawing.Size(96, 43)
        Me.Button_factures.TabIndex = 65
        Me.Button_factures.Text = "Facturas"
        Me.Button_factures.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_factures.UseVisualStyleBackColor = False
        '
        'Button_ImportarDropShip
        '
        Me.Button_ImportarDropShip.BackColor = System.Drawing.Color.AliceBlue
        Me.Button_ImportarDropShip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button_ImportarDropShip.Image = CType(resources.GetObject("Button_ImportarDropShip.Image"), System.Drawing.Image)
        Me.Button_ImportarDropShip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_ImportarDropShip.Location = New System.Drawing.Point(667, 20)
        Me.Button_ImportarDropShip.Name = "Button_ImportarDropShip"
        Me.Button_ImportarDropShip.Size = New System.Drawing.Size(97, 43)
        Me.Button_ImportarDropShip.TabIndex = 64
        Me.Button_ImportarDropShip.Text = "Dropship"
        Me.Button_ImportarDropShip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_ImportarDropShip.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.AliceBlue
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(180, 22)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 43)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Todo"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button_Parar
        '
        Me.Button_Parar.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Button_Parar.Enabled = False
        Me.Button_Parar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button_Parar.Image = CType(resources.GetObject("Button_Parar.Image"), System.Drawing.Image)
        Me.Button_Parar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Parar.Location = New System.Drawing.Point(91, 22)
        Me.Button_Parar.Name = "Button_Parar"
        Me.Button_Parar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Parar.Size = New System.Drawing.Size(81, 43)
        Me.Button_Parar.TabIndex = 32
        Me.Button_Parar.Text = "Parar"
        Me.Button_Parar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Parar.UseVisualStyleBackColor = False
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"2019", "2020", "2021"})
        Me.ComboBox6.Location = New System.Drawing.Point(471, 11)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(69, 24)
        Me.ComboBox6.TabIndex = 43
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.AliceBlue
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(267, 22)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(87, 43)
        Me.Button4.TabIndex = 41
        Me.Button4.Text = "Stock"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.AliceBlue
        Me.Button25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button25.ImageKey = "12398810161831274493.png"
        Me.Button25.ImageList = Me.ImageList1
        Me.Button25.Location = New System.Drawing.Point(370, 22)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(83, 43)
        Me.Button25.TabIndex = 40
        Me.Button25.Text = "PVP"
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button25.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(22, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'DescargaPedidos
        '
        Me.DescargaPedidos.BackColor = System.Drawing.Color.AliceBlue
        Me.DescargaPedidos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.DescargaPedidos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DescargaPedidos.Location = New System.Drawing.Point(471, 37)
        Me.DescargaPedidos.Name = "DescargaPedidos"
        Me.DescargaPedidos.Size = New System.Drawing.Size(72, 28)
        Me.DescargaPedidos.TabIndex = 37
        Me.DescargaPedidos.Text = "Pedidos"
        Me.DescargaPedidos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DescargaPedidos.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Calibri", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(14, 71)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(930, 147)
        Me.ListBox1.TabIndex = 33
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageInicio)
        Me.TabControl1.Controls.Add(Me.TabPageSincronizar)
        Me.TabControl1.Controls.Add(Me.TabPageConfigurar)
        Me.TabControl1.Controls.Add(Me.TabPageCategorias)
        Me.TabControl1.Controls.Add(Me.TabPageArticulos)
        Me.TabControl1.Controls.Add(Me.TabPageClientes)
        Me.TabControl1.Controls.Add(Me.TabPagePedidos)
        Me.TabControl1.Controls.Add(Me.TabPageIce)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.Imagenes_44_31
        Me.TabControl1.ItemSize = New System.Drawing.Size(50, 31)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(1096, 632)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPageInicio
        '
        Me.TabPageInicio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPageInicio.Controls.Add(Me.Panel_free)
        Me.TabPageInicio.Controls.Add(Me.GroupBox26)
        Me.TabPageInicio.Controls.Add(Me.PictureBox21)
        Me.TabPageInicio.ImageKey = "btn_home_normal_v2.png"
        Me.TabPageInicio.Location = New System.Drawing.Point(4, 35)
        Me.TabPageInicio.Name = "TabPageInicio"
        Me.TabPageInicio.Size = New System.Drawing.Size(1088, 593)
        Me.TabPageInicio.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.TabPageInicio, "Información")
        Me.TabPageInicio.UseVisualStyleBackColor = True
        '
        'Panel_free
        '
        Me.Panel_free.Controls.Add(Me.Label40)
        Me.Panel_free.Controls.Add(Me.LinkLabel1)
        Me.Panel_free.Location = New System.Drawing.Point(12, 12)
        Me.Panel_free.Name = "Panel_free"
        Me.Panel_free.Size = New System.Drawing.Size(346, 100)
        Me.Panel_free.TabIndex = 54
        Me.Panel_free.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Ravie", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Maroon
        Me.Label40.Location = New System.Drawing.Point(14, 16)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(331, 50)
        Me.Label40.TabIndex = 54
        Me.Label40.Text = "Sin Licencia"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(57, 69)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(229, 20)
        Me.LinkLabel1.TabIndex = 53
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Actualiza en http://conector.example"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.PictureBox2)
        Me.GroupBox26.Location = New System.Drawing.Point(18, 531)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(289, 71)
        Me.GroupBox26.TabIndex = 52
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Obnovo2021"
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.bottom_logo_obnovo
        Me.PictureBox2.Location = New System.Drawing.Point(11, 25)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(267, 25)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'PictureBox21
        '
        Me.PictureBox21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox21.Image = My.Resources.Resources.SPLASH
        Me.PictureBox21.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(1088, 593)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox21.TabIndex = 0
        Me.PictureBox21.TabStop = False
        '
        'TabPageArticulos
        '
        Me.TabPageArticulos.Controls.Add(Me.GroupBox17)
        Me.TabPageArticulos.ImageKey = "btn_product_normal_v2.png"
        Me.TabPageArticulos.Location = New System.Drawing.Point(4, 35)
        Me.TabPageArticulos.Name = "TabPageArticulos"
        Me.TabPageArticulos.Size = New System.Drawing.Size(1088, 593)
        Me.TabPageArticulos.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.TabPageArticulos, "Artículos")
        Me.TabPageArticulos.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label73)
        Me.GroupBox17.Controls.Add(Me.Button143)
        Me.GroupBox17.Controls.Add(Me.ListView1)
        Me.GroupBox17.Controls.Add(Me.Button141)
        Me.GroupBox17.Controls.Add(Me.CheckBox75)
        Me.GroupBox17.Controls.Add(Me.Button103)
        Me.GroupBox17.Controls.Add(Me.Button102)
        Me.GroupBox17.Controls.Add(Me.Label95)
        Me.GroupBox17.Controls.Add(Me.TabControl8)
        Me.GroupBox17.Controls.Add(Me.Button59)
        Me.GroupBox17.Controls.Add(Me.TreeView_CategoriasArticulos)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.Black
        Me.GroupBox17.Location = New System.Drawing.Point(19, 13)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(1044, 588)
        Me.GroupBox17.TabIndex = 0
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Mantenimiento de artículos"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(10, 251)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(10, 13)
        Me.Label73.TabIndex = 40
        Me.Label73.Text = "-"
        '
        'Button143
        '
        Me.Button143.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button143.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button143.Location = New System.Drawing.Point(239, 119)
        Me.Button143.Name = "Button143"
        Me.Button143.Size = New System.Drawing.Size(85, 44)
        Me.Button143.TabIndex = 39
        Me.Button143.Text = "Exportar Marcados a Excel"
        Me.Button143.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.listview1_stock, Me.listview1_Nombre, Me.listview1_state})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        ListViewItem1.StateImageIndex = 0
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.ListView1.Location = New System.Drawing.Point(8, 270)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(315, 316)
        Me.ListView1.TabIndex = 38
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'listview1_stock
        '
        Me.listview1_stock.Text = "Stock"
        '
        'listview1_Nombre
        '
        Me.listview1_Nombre.Text = "Nombre"
        Me.listview1_Nombre.Width = 160
        '
        'listview1_state
        '
        Me.listview1_state.Text = "Estado"
        '
        'Button141
        '
        Me.Button141.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button141.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button141.Location = New System.Drawing.Point(236, 194)
        Me.Button141.Name = "Button141"
        Me.Button141.Size = New System.Drawing.Size(85, 44)
        Me.Button141.TabIndex = 36
        Me.Button141.Text = "Sincronizar con la tienda los marcados"
        Me.Button141.UseVisualStyleBackColor = True
        '
        'CheckBox75
        '
        Me.CheckBox75.AutoSize = True
        Me.CheckBox75.Location = New System.Drawing.Point(236, 248)
        Me.CheckBox75.Name = "CheckBox75"
        Me.CheckBox75.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox75.TabIndex = 35
        Me.CheckBox75.Text = "Marcar todos"
        Me.CheckBox75.UseVisualStyleBackColor = True
        '
        'Button103
        '
        Me.Button103.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button103.Location = New System.Drawing.Point(14, 318)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(21, 32)
        Me.Button103.TabIndex = 34
        Me.Button103.Text = "˅"
        Me.Button103.UseVisualStyleBackColor = True
        Me.Button103.Visible = False
        '
        'Button102
        '
        Me.Button102.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button102.Location = New System.Drawing.Point(14, 286)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(21, 31)
        Me.Button102.TabIndex = 33
        Me.Button102.Text = "˄"
        Me.Button102.UseVisualStyleBackColor = True
        Me.Button102.Visible = False
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(874, 15)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(16, 13)
        Me.Label95.TabIndex = 16
        Me.Label95.Text = "..."
        '
        'TabControl8
        '
        Me.TabControl8.Controls.Add(Me.FichaProducto)
        Me.TabControl8.Controls.Add(Me.MantenimientoConceptos)
        Me.TabControl8.Controls.Add(Me.TabPage29)
        Me.TabControl8.Controls.Add(Me.Exportación)
        Me.TabControl8.Controls.Add(Me.ProcesosEspeciales)
        Me.TabControl8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl8.Location = New System.Drawing.Point(329, 12)
        Me.TabControl8.Name = "TabControl8"
        Me.TabControl8.SelectedIndex = 0
        Me.TabControl8.Size = New System.Drawing.Size(699, 574)
        Me.TabControl8.TabIndex = 32
        '
        'FichaProducto
        '
        Me.FichaProducto.BackColor = System.Drawing.Color.Gainsboro
        Me.FichaProducto.Controls.Add(Me.TextBox99)
        Me.FichaProducto.Controls.Add(Me.Button120)
        Me.FichaProducto.Controls.Add(Me.Label163)
        Me.FichaProducto.Controls.Add(Me.DataGridView17)
        Me.FichaProducto.Controls.Add(Me.Button119)
        Me.FichaProducto.Controls.Add(Me.Button118)
        Me.FichaProducto.Controls.Add(Me.Button66)
        Me.FichaProducto.Controls.Add(Me.CheckBox34)
        Me.FichaProducto.Controls.Add(Me.TabControl7)
        Me.FichaProducto.Controls.Add(Me.Button61)
        Me.FichaProducto.Controls.Add(Me.TextBox39)
        Me.FichaProducto.Controls.Add(Me.TextBox38)
        Me.FichaProducto.Controls.Add(Me.PictureBox10)
        Me.FichaProducto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FichaProducto.Location = New System.Drawing.Point(4, 22)
        Me.FichaProducto.Name = "FichaProducto"
        Me.FichaProducto.Padding = New System.Windows.Forms.Padding(3)
        Me.FichaProducto.Size = New System.Drawing.Size(691, 548)
        Me.FichaProducto.TabIndex = 0
        Me.FichaProducto.Text = "Ficha Producto"
        '
        'TextBox99
        '
        Me.TextBox99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox99.Location = New System.Drawing.Point(606, 31)
        Me.TextBox99.MaxLength = 75
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.ReadOnly = True
        Me.TextBox99.Size = New System.Drawing.Size(57, 20)
        Me.TextBox99.TabIndex = 42
        '
        'Button120
        '
        Me.Button120.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button120.Location = New System.Drawing.Point(589, 7)
        Me.Button120.Name = "Button120"
        Me.Button120.Size = New System.Drawing.Size(76, 21)
        Me.Button120.TabIndex = 41
        Me.Button120.Text = "Nuevo"
        Me.Button120.UseVisualStyleBackColor = False
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.ForeColor = System.Drawing.Color.Firebrick
        Me.Label163.Location = New System.Drawing.Point(508, 53)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(147, 12)
        Me.Label163.TabIndex = 40
        Me.Label163.Text = "Doble click para cambiar imagenes"
        '
        'DataGridView17
        '
        Me.DataGridView17.AllowUserToAddRows = False
        Me.DataGridView17.AllowUserToDeleteRows = False
        Me.DataGridView17.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView17.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridView17.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView17.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OtrasImagenes, Me.LineaImagenes})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView17.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridView17.Location = New System.Drawing.Point(507, 185)
        Me.DataGridView17.MultiSelect = False
        Me.DataGridView17.Name = "DataGridView17"
        Me.DataGridView17.ReadOnly = True
        Me.DataGridView17.RowHeadersVisible = False
        Me.DataGridView17.RowTemplate.Height = 100
        Me.DataGridView17.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView17.Size = New System.Drawing.Size(156, 330)
        Me.DataGridView17.TabIndex = 35
        '
        'OtrasImagenes
        '
        Me.OtrasImagenes.HeaderText = "Otras imágenes"
        Me.OtrasImagenes.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.OtrasImagenes.Name = "OtrasImagenes"
        Me.OtrasImagenes.ReadOnly = True
        Me.OtrasImagenes.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OtrasImagenes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.OtrasImagenes.Width = 149
        '
        'LineaImagenes
        '
        Me.LineaImagenes.HeaderText = "LineaImagenes"
        Me.LineaImagenes.Name = "LineaImagenes"
        Me.LineaImagenes.ReadOnly = True
        Me.LineaImagenes.Visible = False
        '
        'Button119
        '
        Me.Button119.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button119.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button119.Location = New System.Drawing.Point(588, 521)
        Me.Button119.Name = "Button119"
        Me.Button119.Size = New System.Drawing.Size(75, 21)
        Me.Button119.TabIndex = 37
        Me.Button119.Text = "Añadir"
        Me.Button119.UseVisualStyleBackColor = False
        '
        'Button118
        '
        Me.Button118.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button118.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button118.Location = New System.Drawing.Point(508, 521)
        Me.Button118.Name = "Button118"
        Me.Button118.Size = New System.Drawing.Size(73, 21)
        Me.Button118.TabIndex = 36
        Me.Button118.Text = "Borrar"
        Me.Button118.UseVisualStyleBackColor = False
        '
        'Button66
        '
        Me.Button66.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button66.Location = New System.Drawing.Point(508, 7)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(73, 21)
        Me.Button66.TabIndex = 33
        Me.Button66.Text = "Restablecer"
        Me.Button66.UseVisualStyleBackColor = False
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.BackColor = System.Drawing.Color.Gainsboro
        Me.CheckBox34.Location = New System.Drawing.Point(506, 33)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(107, 17)
        Me.CheckBox34.TabIndex = 20
        Me.CheckBox34.Text = "Baja de producto"
        Me.CheckBox34.UseVisualStyleBackColor = False
        '
        'TabControl7
        '
        Me.TabControl7.Controls.Add(Me.TabPage23)
        Me.TabControl7.Controls.Add(Me.TabPage25)
    End Sub

End Class
