Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"  "})
        Me.ComboBox4.Location = New System.Drawing.Point(228, 18)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(296, 21)
        Me.ComboBox4.TabIndex = 3
        Me.ComboBox4.Tag = "Serie para pedidos"
        Me.ComboBox4.ValueMember = "codigo"
        '
        'ComboBox64
        '
        Me.ComboBox64.DisplayMember = "nombre"
        Me.ComboBox64.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox64.FormattingEnabled = True
        Me.ComboBox64.Items.AddRange(New Object() {"  "})
        Me.ComboBox64.Location = New System.Drawing.Point(228, 46)
        Me.ComboBox64.Name = "ComboBox64"
        Me.ComboBox64.Size = New System.Drawing.Size(296, 21)
        Me.ComboBox64.TabIndex = 97
        Me.ComboBox64.Tag = "Operario para pedidos"
        Me.ComboBox64.ValueMember = "codigo"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Controls.Add(Me.Label197)
        Me.Panel6.Controls.Add(Me.Label198)
        Me.Panel6.Controls.Add(Me.CheckBox87)
        Me.Panel6.Controls.Add(Me.CheckBox69)
        Me.Panel6.Controls.Add(Me.Label182)
        Me.Panel6.Controls.Add(Me.CheckBox47)
        Me.Panel6.Location = New System.Drawing.Point(0, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(794, 119)
        Me.Panel6.TabIndex = 102
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(124, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Serie para pedidos"
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label197.Location = New System.Drawing.Point(108, 49)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(111, 13)
        Me.Label197.TabIndex = 98
        Me.Label197.Text = "Operario para pedidos"
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label198.Location = New System.Drawing.Point(292, 97)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(307, 13)
        Me.Label198.TabIndex = 100
        Me.Label198.Text = "Días de entrega del pedido de internet. Vacío, prioriza Eurowin."
        '
        'CheckBox87
        '
        Me.CheckBox87.AutoSize = True
        Me.CheckBox87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox87.Location = New System.Drawing.Point(530, 21)
        Me.CheckBox87.Name = "CheckBox87"
        Me.CheckBox87.Size = New System.Drawing.Size(256, 17)
        Me.CheckBox87.TabIndex = 101
        Me.CheckBox87.Text = "Descargar como presupuesto en lugar de pedido"
        Me.ToolTip1.SetToolTip(Me.CheckBox87, "No marca el pedido como traspasado para que se descargue normalmente en otro Euro" &
        "win configurado.")
        Me.CheckBox87.UseVisualStyleBackColor = True
        '
        'CheckBox69
        '
        Me.CheckBox69.AutoSize = True
        Me.CheckBox69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox69.Location = New System.Drawing.Point(530, 41)
        Me.CheckBox69.Name = "CheckBox69"
        Me.CheckBox69.Size = New System.Drawing.Size(180, 30)
        Me.CheckBox69.TabIndex = 89
        Me.CheckBox69.Text = "Replicar pedido en otro Eurowin " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de otra configuración"
        Me.ToolTip1.SetToolTip(Me.CheckBox69, "No marca el pedido como traspasado para que se descargue normalmente en otro Euro" &
        "win configurado.")
        Me.CheckBox69.UseVisualStyleBackColor = True
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.ForeColor = System.Drawing.Color.Black
        Me.Label182.Location = New System.Drawing.Point(227, 1)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(200, 13)
        Me.Label182.TabIndex = 88
        Me.Label182.Text = "Opciones de descarga de pedidos"
        '
        'CheckBox47
        '
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox47.Location = New System.Drawing.Point(228, 73)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(408, 17)
        Me.CheckBox47.TabIndex = 67
        Me.CheckBox47.Text = "No cambiar estados del pedido al traspasar a albarán, factura y etiqueta de envio"
        Me.CheckBox47.UseVisualStyleBackColor = True
        '
        'MetroPanel3
        '
        Me.MetroPanel3.Controls.Add(Me.Panel5)
        Me.MetroPanel3.HorizontalScrollbarBarColor = True
        Me.MetroPanel3.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel3.HorizontalScrollbarSize = 10
        Me.MetroPanel3.Location = New System.Drawing.Point(104, 255)
        Me.MetroPanel3.Name = "MetroPanel3"
        Me.MetroPanel3.Size = New System.Drawing.Size(794, 53)
        Me.MetroPanel3.TabIndex = 105
        Me.MetroPanel3.VerticalScrollbarBarColor = True
        Me.MetroPanel3.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel3.VerticalScrollbarSize = 10
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.Controls.Add(Me.Label192)
        Me.Panel5.Controls.Add(Me.CheckBox53)
        Me.Panel5.Controls.Add(Me.Label193)
        Me.Panel5.Controls.Add(Me.CheckBox56)
        Me.Panel5.Controls.Add(Me.CheckBox54)
        Me.Panel5.Controls.Add(Me.TextBox13)
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(794, 53)
        Me.Panel5.TabIndex = 107
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label192.Location = New System.Drawing.Point(21, 9)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(191, 13)
        Me.Label192.TabIndex = 94
        Me.Label192.Text = "Cliente único para descarga del pedido"
        '
        'CheckBox53
        '
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox53.Location = New System.Drawing.Point(227, 31)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(231, 17)
        Me.CheckBox53.TabIndex = 79
        Me.CheckBox53.Text = "Dar de alta los clientes al recibir los pedidos"
        Me.CheckBox53.UseVisualStyleBackColor = True
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label193.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label193.Location = New System.Drawing.Point(408, 11)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(16, 13)
        Me.Label193.TabIndex = 95
        Me.Label193.Text = "..."
        '
        'CheckBox56
        '
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.Enabled = False
        Me.CheckBox56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox56.Location = New System.Drawing.Point(489, 31)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(293, 17)
        Me.CheckBox56.TabIndex = 81
        Me.CheckBox56.Text = "Asociar el pedido al cliente por CIF si no asocia por email"
        Me.CheckBox56.UseVisualStyleBackColor = True
        '
        'CheckBox54
        '
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox54.Location = New System.Drawing.Point(489, 9)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(248, 17)
        Me.CheckBox54.TabIndex = 80
        Me.CheckBox54.Text = "Asociar el pedido al cliente de Eurowin si existe"
        Me.CheckBox54.UseVisualStyleBackColor = True
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox13.Location = New System.Drawing.Point(227, 5)
        Me.TextBox13.MaxLength = 30
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(167, 20)
        Me.TextBox13.TabIndex = 93
        '
        'TabPageTarifas
        '
        Me.TabPageTarifas.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageTarifas.Controls.Add(Me.PictureBox26)
        Me.TabPageTarifas.Controls.Add(Me.MetroPanel6)
        Me.TabPageTarifas.Controls.Add(Me.Panel9)
        Me.TabPageTarifas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TabPageTarifas.Location = New System.Drawing.Point(4, 25)
        Me.TabPageTarifas.Name = "TabPageTarifas"
        Me.TabPageTarifas.Size = New System.Drawing.Size(949, 546)
        Me.TabPageTarifas.TabIndex = 11
        Me.TabPageTarifas.Text = "Tarifas"
        '
        'PictureBox26
        '
        Me.PictureBox26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox26.Location = New System.Drawing.Point(47, 21)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(100, 97)
        Me.PictureBox26.TabIndex = 93
        Me.PictureBox26.TabStop = False
        '
        'MetroPanel6
        '
        Me.MetroPanel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MetroPanel6.Controls.Add(Me.CheckBox98)
        Me.MetroPanel6.Controls.Add(Me.Label13)
        Me.MetroPanel6.Controls.Add(Me.CheckBox97)
        Me.MetroPanel6.Controls.Add(Me.ComboBox1)
        Me.MetroPanel6.Controls.Add(Me.CheckBox61)
        Me.MetroPanel6.Controls.Add(Me.TextBox1)
        Me.MetroPanel6.Controls.Add(Me.CheckBox26)
        Me.MetroPanel6.Controls.Add(Me.ComboBox9)
        Me.MetroPanel6.Controls.Add(Me.Label43)
        Me.MetroPanel6.Controls.Add(Me.Panel8)
        Me.MetroPanel6.HorizontalScrollbarBarColor = True
        Me.MetroPanel6.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel6.HorizontalScrollbarSize = 10
        Me.MetroPanel6.Location = New System.Drawing.Point(186, 21)
        Me.MetroPanel6.Name = "MetroPanel6"
        Me.MetroPanel6.Size = New System.Drawing.Size(679, 231)
        Me.MetroPanel6.TabIndex = 92
        Me.MetroPanel6.VerticalScrollbarBarColor = True
        Me.MetroPanel6.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel6.VerticalScrollbarSize = 10
        '
        'CheckBox98
        '
        Me.CheckBox98.AutoSize = True
        Me.CheckBox98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox98.Location = New System.Drawing.Point(277, 134)
        Me.CheckBox98.Name = "CheckBox98"
        Me.CheckBox98.Size = New System.Drawing.Size(394, 17)
        Me.CheckBox98.TabIndex = 90
        Me.CheckBox98.Text = "Descuento por marcas prioritario respecto descuentos de familias y subfamilias"
        Me.CheckBox98.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(47, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(168, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Tarifa predeterminada de la tienda"
        '
        'CheckBox97
        '
        Me.CheckBox97.AutoSize = True
        Me.CheckBox97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox97.Location = New System.Drawing.Point(277, 113)
        Me.CheckBox97.Name = "CheckBox97"
        Me.CheckBox97.Size = New System.Drawing.Size(384, 17)
        Me.CheckBox97.TabIndex = 89
        Me.CheckBox97.Text = "Subir las lineas de descuento por grupos no por cliente (subir solo una tarifa)"
        Me.CheckBox97.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = "nombre"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"  "})
        Me.ComboBox1.Location = New System.Drawing.Point(243, 22)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(296, 21)
        Me.ComboBox1.TabIndex = 4
        Me.ComboBox1.Tag = "Tarifa predeterminada de la tienda"
        Me.ComboBox1.ValueMember = "codigo"
        '
        'CheckBox61
        '
        Me.CheckBox61.AutoSize = True
        Me.CheckBox61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox61.Location = New System.Drawing.Point(244, 90)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(335, 17)
        Me.CheckBox61.TabIndex = 85
        Me.CheckBox61.Text = "Subir precios especificos de clientes (solo  Prestashop 1.5. Lento)"
        Me.CheckBox61.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Khaki
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox1.Enabled = False
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(373, 55)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(166, 22)
        Me.TextBox1.TabIndex = 78
        Me.TextBox1.Tag = "Subir todas excepto las tiendas:"
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox26.Location = New System.Drawing.Point(244, 58)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(123, 17)
        Me.CheckBox26.TabIndex = 55
        Me.CheckBox26.Text = "Subir todas excepto:"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'ComboBox9
        '
        Me.ComboBox9.DisplayMember = "nombre"
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"  "})
        Me.ComboBox9.Location = New System.Drawing.Point(243, 157)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(197, 21)
        Me.ComboBox9.TabIndex = 52
        Me.ComboBox9.Tag = "Tarifa PVPR (opcional)"
        Me.ComboBox9.ValueMember = "codigo"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(100, 160)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(115, 13)
        Me.Label43.TabIndex = 53
        Me.Label43.Text = "Tarifa PVPR (opcional)"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.CheckBox88)
        Me.Panel8.Controls.Add(Me.Label166)
        Me.Panel8.Controls.Add(Me.TextBox14)
        Me.Panel8.Controls.Add(Me.CheckBox28)
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(678, 236)
        Me.Panel8.TabIndex = 91
        '
        'CheckBox88
        '
        Me.CheckBox88.AutoSize = True
        Me.CheckBox88.Checked = True
        Me.CheckBox88.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox88.Location = New System.Drawing.Point(373, 191)
        Me.CheckBox88.Name = "CheckBox88"
        Me.CheckBox88.Size = New System.Drawing.Size(128, 19)
        Me.CheckBox88.TabIndex = 93
        Me.CheckBox88.Tag = "ivaincluidoprecio"
        Me.CheckBox88.Text = "Iva incluido en precio"
        Me.ToolTip1.SetToolTip(Me.CheckBox88, "Para crear un articulo se creara con iva incluido en precio o iva no incluido dep" &
        "endiendo de este check")
        Me.CheckBox88.UseVisualStyleBackColor = True
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label166.Location = New System.Drawing.Point(100, 193)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(126, 13)
        Me.Label166.TabIndex = 92
        Me.Label166.Text = "Tipo IVA Eurowin Predet."
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(243, 189)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 22)
        Me.TextBox14.TabIndex = 62
        Me.TextBox14.Tag = "Tipo IVA Eurowin Predet."
        Me.ToolTip1.SetToolTip(Me.TextBox14, "Tipo de iva que se usa para crear nuevos articulos o por si el articulo tiene el " &
        "campo tipo_iva vacio")
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox28.Location = New System.Drawing.Point(446, 159)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(225, 17)
        Me.CheckBox28.TabIndex = 61
        Me.CheckBox28.Text = "No simular ofertas comparando con PVPR"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel9.Controls.Add(Me.Label68)
        Me.Panel9.Controls.Add(Me.Label72)
        Me.Panel9.Controls.Add(Me.ComboBox14)
        Me.Panel9.Controls.Add(Me.TextBox43)
        Me.Panel9.Controls.Add(Me.Label71)
        Me.Panel9.Controls.Add(Me.TextBox44)
        Me.Panel9.Controls.Add(Me.Label70)
        Me.Panel9.Controls.Add(Me.TextBox91)
        Me.Panel9.Controls.Add(Me.TextBox42)
        Me.Panel9.Controls.Add(Me.Label167)
        Me.Panel9.Location = New System.Drawing.Point(186, 253)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(679, 258)
        Me.Panel9.TabIndex = 92
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(29, 52)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(186, 13)
        Me.Label68.TabIndex = 65
        Me.Label68.Text = "Tarifa Reserva de producto (opcional)"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(140, 186)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(75, 13)
        Me.Label72.TabIndex = 71
        Me.Label72.Text = "Texto reservar"
        '
        'ComboBox14
        '
        Me.ComboBox14.DisplayMember = "nombre"
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Items.AddRange(New Object() {"  "})
        Me.ComboBox14.Location = New System.Drawing.Point(243, 49)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(209, 21)
        Me.ComboBox14.TabIndex = 64
        Me.ComboBox14.Tag = "Tarifa Reserva de producto (opcional)"
        Me.ComboBox14.ValueMember = "codigo"
        '
        'TextBox43
        '
        Me.TextBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox43.Location = New System.Drawing.Point(243, 148)
        Me.TextBox43.MaxLength = 30
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(168, 20)
        Me.TextBox43.TabIndex = 67
        Me.TextBox43.Tag = "Comprar producto"
        Me.TextBox43.Text = "Comprar producto"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(140, 151)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(75, 13)
        Me.Label71.TabIndex = 70
        Me.Label71.Text = "Texto comprar"
        '
        'TextBox44
        '
        Me.TextBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox44.Location = New System.Drawing.Point(244, 183)
        Me.TextBox44.MaxLength = 30
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(167, 20)
        Me.TextBox44.TabIndex = 68
        Me.TextBox44.Tag = "Reservar con entrega a cuenta"
        Me.TextBox44.Text = "Reservar con entrega a cuenta"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(91, 116)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(124, 13)
        Me.Label70.TabIndex = 69
        Me.Label70.Text = "Texto 'Compre o reserve'"
        '
        'TextBox91
        '
        Me.TextBox91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox91.Location = New System.Drawing.Point(429, 82)
        Me.TextBox91.MaxLength = 2
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(23, 20)
        Me.TextBox91.TabIndex = 86
        '
        'TextBox42
        '
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox42.Location = New System.Drawing.Point(243, 113)
        Me.TextBox42.MaxLength = 30
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(168, 20)
        Me.TextBox42.TabIndex = 66
        Me.TextBox42.Tag = "Texto 'Compre o reserve'"
        Me.TextBox42.Text = "Comprelo o reservelo"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label167.Location = New System.Drawing.Point(241, 85)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(185, 13)
        Me.Label167.TabIndex = 87
        Me.Label167.Text = "Precio reserva calculado desde tarifa:"
        '
        'TabPageEmail
        '
        Me.TabPageEmail.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageEmail.Controls.Add(Me.TabControl11)
        Me.TabPageEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TabPageEmail.Location = New System.Drawing.Point(4, 25)
        Me.TabPageEmail.Name = "TabPageEmail"
        Me.TabPageEmail.Size = New System.Drawing.Size(949, 546)
        Me.TabPageEmail.TabIndex = 3
        Me.TabPageEmail.Text = "Avisos"
        '
        'TabControl11
        '
        Me.TabControl11.Controls.Add(Me.TabPage33)
        Me.TabControl11.Controls.Add(Me.TabPage34)
        Me.TabControl11.Controls.Add(Me.TabPage4)
        Me.TabControl11.Location = New System.Drawing.Point(88, 36)
        Me.TabControl11.Name = "TabControl11"
        Me.TabControl11.SelectedIndex = 0
        Me.TabControl11.Size = New System.Drawing.Size(732, 466)
        Me.TabControl11.TabIndex = 80
        '
        'TabPage33
        '
        Me.TabPage33.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TabPage33.Controls.Add(Me.CheckBox84)
        Me.TabPage33.Controls.Add(Me.Label55)
        Me.TabPage33.Controls.Add(Me.Label57)
        Me.TabPage33.Controls.Add(Me.TextBox55)
        Me.TabPage33.Controls.Add(Me.TextBox31)
        Me.TabPage33.Controls.Add(Me.Label91)
        Me.TabPage33.Controls.Add(Me.Label58)
        Me.TabPage33.Controls.Add(Me.Label89)
        Me.TabPage33.Controls.Add(Me.TextBox30)
        Me.TabPage33.Controls.Add(Me.Label88)
        Me.TabPage33.Controls.Add(Me.TextBox32)
        Me.TabPage33.Controls.Add(Me.TextBox53)
        Me.TabPage33.Controls.Add(Me.Label56)
        Me.TabPage33.Controls.Add(Me.Label61)
        Me.TabPage33.Controls.Add(Me.Label59)
        Me.TabPage33.Controls.Add(Me.Button52)
        Me.TabPage33.Controls.Add(Me.TextBox33)
        Me.TabPage33.Controls.Add(Me.TextBox34)
        Me.TabPage33.Controls.Add(Me.TextBox29)
        Me.TabPage33.Controls.Add(Me.Label60)
        Me.TabPage33.Controls.Add(Me.CheckBox30)
        Me.TabPage33.Location = New System.Drawing.Point(4, 24)
        Me.TabPage33.Name = "TabPage33"
        Me.TabPage33.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage33.Size = New System.Drawing.Size(724, 438)
        Me.TabPage33.TabIndex = 0
        Me.TabPage33.Text = "Email de cambio de estado del pedido y confirmaciones"
        '
        'CheckBox84
        '
        Me.CheckBox84.AutoSize = True
        Me.CheckBox84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox84.Location = New System.Drawing.Point(287, 202)
        Me.CheckBox84.Name = "CheckBox84"
        Me.CheckBox84.Size = New System.Drawing.Size(73, 19)
        Me.CheckBox84.TabIndex = 76
        Me.CheckBox84.Text = "Usar SSL"
        Me.CheckBox84.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(135, 69)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(138, 15)
        Me.Label55.TabIndex = 30
        Me.Label55.Text = "Servidor de correo saliente"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(207, 181)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(64, 15)
        Me.Label57.TabIndex = 60
        Me.Label57.Text = "Contraseña"
        '
        'TextBox55
        '
        Me.TextBox55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox55.Location = New System.Drawing.Point(278, 299)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(311, 22)
        Me.TextBox55.TabIndex = 75
        Me.TextBox55.Tag = "Emails de respuesta"
        '
        'TextBox31
        '
        Me.TextBox31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox31.Location = New System.Drawing.Point(278, 177)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox31.Size = New System.Drawing.Size(311, 22)
        Me.TextBox31.TabIndex = 61
        Me.TextBox31.Tag = "Contraseña"
        Me.TextBox31.Text = "PASSWORD_PLACEHOLDER"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label91.Location = New System.Drawing.Point(167, 302)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(105, 15)
        Me.Label91.TabIndex = 74
        Me.Label91.Text = "Emails de respuesta"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(163, 228)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(110, 15)
        Me.Label58.TabIndex = 62
        Me.Label58.Text = "Nombre para mostrar"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label89.Location = New System.Drawing.Point(275, 369)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(212, 15)
        Me.Label89.TabIndex = 73
        Me.Label89.Text = "Si no se pone se considera: ""/img/logo.jpg"""
        '
        'TextBox30
        '
        Me.TextBox30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox30.Location = New System.Drawing.Point(278, 140)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(311, 22)
        Me.TextBox30.TabIndex = 59
        Me.TextBox30.Tag = "Usuario"
        Me.TextBox30.Text = "usuario_smtp"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label88.Location = New System.Drawing.Point(150, 341)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(120, 15)
        Me.Label88.TabIndex = 72
        Me.Label88.Text = "Url logo cabecera email"
        '
        'TextBox32
        '
        Me.TextBox32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox32.Location = New System.Drawing.Point(278, 224)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(311, 22)
        Me.TextBox32.TabIndex = 63
        Me.TextBox32.Tag = "Nombre para mostrar"
        Me.TextBox32.Text = "Pedidos Prestashop"
        '
        'TextBox53
        '
        Me.TextBox53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox53.Location = New System.Drawing.Point(278, 337)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(311, 22)
        Me.TextBox53.TabIndex = 71
        Me.TextBox53.Tag = "Url logo cabecera email"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(225, 144)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(45, 15)
        Me.Label56.TabIndex = 58
        Me.Label56.Text = "Usuario"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.DarkRed
        Me.Label61.Location = New System.Drawing.Point(275, 410)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(19, 13)
        Me.Label61.TabIndex = 70
        Me.Label61.Text = "..."
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(189, 264)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(80, 15)
        Me.Label59.TabIndex = 64
        Me.Label59.Text = "Direccion email"
        '
        'Button52
        '
        Me.Button52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button52.Location = New System.Drawing.Point(519, 395)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(70, 33)
        Me.Button52.TabIndex = 69
        Me.Button52.Text = "Probar"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'TextBox33
        '
        Me.TextBox33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox33.Location = New System.Drawing.Point(278, 261)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(311, 22)
        Me.TextBox33.TabIndex = 65
        Me.TextBox33.Tag = "Direccion email"
        Me.TextBox33.Text = "pedidos@tienda.example"
        '
        'TextBox34
        '
        Me.TextBox34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox34.Location = New System.Drawing.Point(278, 103)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(311, 22)
        Me.TextBox34.TabIndex = 68
        Me.TextBox34.Tag = "Puerto de salida (25)"
        Me.TextBox34.Text = "25"
        '
        'TextBox29
        '
        Me.TextBox29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox29.Location = New System.Drawing.Point(278, 66)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(311, 22)
        Me.TextBox29.TabIndex = 57
        Me.TextBox29.Tag = "Servidor de correo saliente"
        Me.TextBox29.Text = "smtp.correo.example"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(166, 106)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(108, 15)
        Me.Label60.TabIndex = 67
        Me.Label60.Text = "Puerto de salida (25)"
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox30.Location = New System.Drawing.Point(278, 32)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(240, 19)
        Me.CheckBox30.TabIndex = 66
        Me.CheckBox30.Text = "Activar envío de emails de cambio de estado"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'TabPage34
        '
        Me.TabPage34.BackColor = System.Drawing.Color.NavajoWhite
        Me.TabPage34.Controls.Add(Me.Label134)
        Me.TabPage34.Controls.Add(Me.Button104)
        Me.TabPage34.Controls.Add(Me.TextBox73)
        Me.TabPage34.Controls.Add(Me.Label123)
        Me.TabPage34.Controls.Add(Me.Label129)
        Me.TabPage34.Controls.Add(Me.TextBox70)
        Me.TabPage34.Controls.Add(Me.Label130)
        Me.TabPage34.Controls.Add(Me.TextBox71)
        Me.TabPage34.Controls.Add(Me.TextBox72)
        Me.TabPage34.Controls.Add(Me.Label131)
        Me.TabPage34.Controls.Add(Me.Label132)
        Me.TabPage34.Controls.Add(Me.TextBox74)
        Me.TabPage34.Controls.Add(Me.TextBox75)
        Me.TabPage34.Controls.Add(Me.Label133)
        Me.TabPage34.Controls.Add(Me.CheckBox58)
        Me.TabPage34.Controls.Add(Me.Label128)
        Me.TabPage34.Controls.Add(Me.TextBox69)
        Me.TabPage34.Location = New System.Drawing.Point(4, 24)
        Me.TabPage34.Name = "TabPage34"
        Me.TabPage34.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage34.Size = New System.Drawing.Size(724, 438)
        Me.TabPage34.TabIndex = 1
        Me.TabPage34.Text = "Enviar email Ekomi"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.DarkRed
        Me.Label134.Location = New System.Drawing.Point(202, 373)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(19, 13)
        Me.Label134.TabIndex = 96
        Me.Label134.Text = "..."
        '
        'Button104
        '
        Me.Button104.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button104.Location = New System.Drawing.Point(441, 358)
        Me.Button104.Name = "Button104"
        Me.Button104.Size = New System.Drawing.Size(75, 33)
        Me.Button104.TabIndex = 95
        Me.Button104.Text = "Probar"
        Me.Button104.UseVisualStyleBackColor = True
        '
        'TextBox73
        '
        Me.TextBox73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox73.Location = New System.Drawing.Point(204, 290)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(311, 22)
        Me.TextBox73.TabIndex = 94
        Me.TextBox73.Tag = "Direccion email de la cuenta"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label123.Location = New System.Drawing.Point(61, 108)
        Me.Label123.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(138, 15)
        Me.Label123.TabIndex = 82
        Me.Label123.Text = "Servidor de correo saliente"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label129.Location = New System.Drawing.Point(133, 219)
        Me.Label129.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(64, 15)
        Me.Label129.TabIndex = 86
        Me.Label129.Text = "Contraseña"
        '
        'TextBox70
        '
        Me.TextBox70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox70.Location = New System.Drawing.Point(205, 216)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox70.Size = New System.Drawing.Size(311, 22)
        Me.TextBox70.TabIndex = 87
        Me.TextBox70.Tag = "Contraseña"
        Me.TextBox70.Text = "PASSWORD_PLACEHOLDER"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label130.Location = New System.Drawing.Point(89, 257)
        Me.Label130.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(110, 15)
        Me.Label130.TabIndex = 88
        Me.Label130.Text = "Nombre para mostrar"
        '
        'TextBox71
        '
        Me.TextBox71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox71.Location = New System.Drawing.Point(205, 179)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(311, 22)
        Me.TextBox71.TabIndex = 85
        Me.TextBox71.Tag = "Usuario"
        Me.TextBox71.Text = "usuario_smtp"
        '
        'TextBox72
        '
        Me.TextBox72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox72.Location = New System.Drawing.Point(205, 253)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(311, 22)
        Me.TextBox72.TabIndex = 89
        Me.TextBox72.Tag = "Nombre para mostrar"
        Me.TextBox72.Text = "Pedidos Prestashop"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label131.Location = New System.Drawing.Point(151, 183)
        Me.Label131.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(45, 15)
        Me.Label131.TabIndex = 84
        Me.Label131.Text = "Usuario"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label132.Location = New System.Drawing.Point(53, 293)
        Me.Label132.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(142, 15)
        Me.Label132.TabIndex = 90
        Me.Label132.Text = "Direccion email de la cuenta"
        '
        'TextBox74
        '
        Me.TextBox74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox74.Location = New System.Drawing.Point(205, 142)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(311, 22)
        Me.TextBox74.TabIndex = 93
        Me.TextBox74.Tag = "Puerto de salida (25)"
        Me.TextBox74.Text = "25"
        '
        'TextBox75
        '
        Me.TextBox75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox75.Location = New System.Drawing.Point(205, 105)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(311, 22)
        Me.TextBox75.TabIndex = 83
        Me.TextBox75.Tag = "Servidor de correo saliente"
        Me.TextBox75.Text = "smtp.correo.example"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label133.Location = New System.Drawing.Point(90, 145)
        Me.Label133.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(108, 15)
        Me.Label133.TabIndex = 92
        Me.Label133.Text = "Puerto de salida (25)"
        '
        'CheckBox58
        '
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox58.Location = New System.Drawing.Point(205, 31)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(282, 19)
        Me.CheckBox58.TabIndex = 78
        Me.CheckBox58.Text = "Enviar email a Ekomi cuando el pedido esté finalizado"
        Me.CheckBox58.UseVisualStyleBackColor = True
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label128.Location = New System.Drawing.Point(78, 71)
        Me.Label128.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(118, 15)
        Me.Label128.TabIndex = 81
        Me.Label128.Text = "Direccion email destino"
        '
        'TextBox69
        '
        Me.TextBox69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox69.Location = New System.Drawing.Point(205, 68)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(311, 22)
        Me.TextBox69.TabIndex = 77
        Me.TextBox69.Tag = "Direccion email destino"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label194)
        Me.TabPage4.Controls.Add(Me.TextBox102)
        Me.TabPage4.Controls.Add(Me.CheckBox82)
        Me.TabPage4.Controls.Add(Me.CheckBox81)
        Me.TabPage4.Controls.Add(Me.CheckBox80)
        Me.TabPage4.Controls.Add(Me.CheckBox79)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(724, 438)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Emails confirmación"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label194.Location = New System.Drawing.Point(137, 307)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(118, 15)
        Me.Label194.TabIndex = 84
        Me.Label194.Text = "Direccion email destino"
        '
        'TextBox102
        '
        Me.TextBox102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox102.Location = New System.Drawing.Point(137, 323)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(311, 22)
        Me.TextBox102.TabIndex = 83
        Me.TextBox102.Tag = "Emails Confirmacion:Direccion email destino"
        '
        'CheckBox82
        '
        Me.CheckBox82.AutoSize = True
        Me.CheckBox82.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox82.Location = New System.Drawing.Point(137, 243)
        Me.CheckBox82.Name = "CheckBox82"
        Me.CheckBox82.Size = New System.Drawing.Size(206, 19)
        Me.CheckBox82.TabIndex = 82
        Me.CheckBox82.Text = "Enviar email si se descargan pedidos"
        Me.CheckBox82.UseVisualStyleBackColor = True
        '
        'CheckBox81
        '
        Me.CheckBox81.AutoSize = True
        Me.CheckBox81.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox81.Location = New System.Drawing.Point(137, 145)
        Me.CheckBox81.Name = "CheckBox81"
        Me.CheckBox81.Size = New System.Drawing.Size(258, 19)
        Me.CheckBox81.TabIndex = 81
        Me.CheckBox81.Text = "Enviar email de confirmación de subida de stock"
        Me.CheckBox81.UseVisualStyleBackColor = True
        '
        'CheckBox80
        '
        Me.CheckBox80.AutoSize = True
        Me.CheckBox80.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox80.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox80.Location = New System.Drawing.Point(137, 194)
        Me.CheckBox80.Name = "CheckBox80"
        Me.CheckBox80.Size = New System.Drawing.Size(321, 19)
        Me.CheckBox80.TabIndex = 80
        Me.CheckBox80.Text = "Enviar email de confirmación de subida de PVP y destacados"
        Me.CheckBox80.UseVisualStyleBackColor = True
        '
        'CheckBox79
        '
        Me.CheckBox79.AutoSize = True
        Me.CheckBox79.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox79.Location = New System.Drawing.Point(137, 96)
        Me.CheckBox79.Name = "CheckBox79"
        Me.CheckBox79.Size = New System.Drawing.Size(259, 19)
        Me.CheckBox79.TabIndex = 79
        Me.CheckBox79.Text = "Enviar email de confirmación de subida completa"
        Me.CheckBox79.UseVisualStyleBackColor = True
        '
        'TabPageAdicionales
        '
        Me.TabPageAdicionales.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageAdicionales.Controls.Add(Me.GroupBox15)
        Me.TabPageAdicionales.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TabPageAdicionales.Location = New System.Drawing.Point(4, 25)
        Me.TabPageAdicionales.Name = "TabPageAdicionales"
        Me.TabPageAdicionales.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAdicionales.Size = New System.Drawing.Size(949, 546)
        Me.TabPageAdicionales.TabIndex = 4
        Me.TabPageAdicionales.Text = "Atributos"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Button10)
        Me.GroupBox15.Controls.Add(Me.Label202)
        Me.GroupBox15.Controls.Add(Me.ck_caracteristicas_especial)
        Me.GroupBox15.Controls.Add(Me.Label173)
        Me.GroupBox15.Controls.Add(Me.DataGridView15)
        Me.GroupBox15.Controls.Add(Me.Label142)
        Me.GroupBox15.Controls.Add(Me.GroupBox27)
        Me.GroupBox15.Controls.Add(Me.Label63)
        Me.GroupBox15.Controls.Add(Me.DataGridView4)
        Me.GroupBox15.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.ForeColor = System.Drawing.Color.Black
        Me.GroupBox15.Location = New System.Drawing.Point(75, 15)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(798, 483)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Trabajar campos adicionales como características"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(617, 143)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(121, 29)
        Me.Button10.TabIndex = 90
        Me.Button10.Text = "Recrear Estructura"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label202
        '
        Me.Label202.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.ForeColor = System.Drawing.Color.Firebrick
        Me.Label202.Location = New System.Drawing.Point(605, 69)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(178, 42)
        Me.Label202.TabIndex = 89
        Me.Label202.Text = "Es necesario tener una personalización en Prestashop especial para usar esta opció" &
    "n."
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck_caracteristicas_especial
        '
        Me.ck_caracteristicas_especial.AutoSize = True
        Me.ck_caracteristicas_especial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_caracteristicas_especial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ck_caracteristicas_especial.Location = New System.Drawing.Point(607, 50)
        Me.ck_caracteristicas_especial.Name = "ck_caracteristicas_especial"
        Me.ck_caracteristicas_especial.Size = New System.Drawing.Size(156, 17)
        Me.ck_caracteristicas_especial.TabIndex = 9
        Me.ck_caracteristicas_especial.Text = "Separar caraterísticas con |"
        Me.ck_caracteristicas_especial.UseVisualStyleBackColor = True
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(33, 297)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(16, 16)
        Me.Label173.TabIndex = 5
        Me.Label173.Text = "..."
        '
        'DataGridView15
        '
        Me.DataGridView15.AllowUserToAddRows = False
        Me.DataGridView15.AllowUserToDeleteRows = False
        Me.DataGridView15.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView15.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView15.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView15.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdiomaAdicional, Me.NombreIdiomaAdicional, Me.Otrocampo, Me.Traduccion})
        Me.DataGridView15.Location = New System.Drawing.Point(36, 313)
        Me.DataGridView15.MultiSelect = False
        Me.DataGridView15.Name = "DataGridView15"
        Me.DataGridView15.RowHeadersWidth = 15
        Me.DataGridView15.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.DataGridView15.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView15.ShowCellErrors = False
        Me.DataGridView15.ShowRowErrors = False
        Me.DataGridView15.Size = New System.Drawing.Size(555, 140)
        Me.DataGridView15.TabIndex = 1
        '
        'IdiomaAdicional
        '
        Me.IdiomaAdicional.DataPropertyName = "CodigoIdioma"
        Me.IdiomaAdicional.HeaderText = "Código"
        Me.IdiomaAdicional.Name = "IdiomaAdicional"
        Me.IdiomaAdicional.ReadOnly = True
        Me.IdiomaAdicional.Width = 52
        '
        'NombreIdiomaAdicional
        '
        Me.NombreIdiomaAdicional.DataPropertyName = "NombreIdioma"
        Me.NombreIdiomaAdicional.HeaderText = "Nombre Idioma"
        Me.NombreIdiomaAdicional.Name = "NombreIdiomaAdicional"
        Me.NombreIdiomaAdicional.ReadOnly = True
        Me.NombreIdiomaAdicional.Width = 145
        '
        'Otrocampo
        '
        Me.Otrocampo.DataPropertyName = "Otrocampo"
        Me.Otrocampo.HeaderText = "Campo para este idioma"
        Me.Otrocampo.Name = "Otrocampo"
        Me.Otrocampo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Otrocampo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Otrocampo.Width = 170
        '
        'Traduccion
        '
        Me.Traduccion.DataPropertyName = "traduccion"
        Me.Traduccion.HeaderText = "Traduccion nombre"
        Me.Traduccion.Name = "Traduccion"
        Me.Traduccion.Width = 160
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label142.Location = New System.Drawing.Point(62, 465)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(457, 13)
        Me.Label142.TabIndex = 4
        Me.Label142.Text = "Puedes traducir el nombre del tipo de caracteristica sin necesidad de relacionar c" &
    "on otro campo"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.CheckBox76)
        Me.GroupBox27.Controls.Add(Me.CheckBox73)
        Me.GroupBox27.Controls.Add(Me.CheckBox67)
        Me.GroupBox27.Controls.Add(Me.CheckBox45)
        Me.GroupBox27.Controls.Add(Me.CheckBox42)
        Me.GroupBox27.Controls.Add(Me.CheckBox41)
        Me.GroupBox27.Controls.Add(Me.CheckBox40)
        Me.GroupBox27.Controls.Add(Me.CheckBox39)
        Me.GroupBox27.Controls.Add(Me.CheckBox27)
        Me.GroupBox27.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox27.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox27.Location = New System.Drawing.Point(380, 31)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(211, 258)
        Me.GroupBox27.TabIndex = 2
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "No crear campos"
        '
        'CheckBox76
        '
        Me.CheckBox76.AutoSize = True
        Me.CheckBox76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox76.Location = New System.Drawing.Point(23, 219)
        Me.CheckBox76.Name = "CheckBox76"
        Me.CheckBox76.Size = New System.Drawing.Size(184, 19)
        Me.CheckBox76.TabIndex = 8
        Me.CheckBox76.Text = "No crear 'Coste adicional portes'"
    End Sub

End Class
