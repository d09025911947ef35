Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.SelTarifaExcuir.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SelTarifaExcuir.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Panel25.BackColor = System.Drawing.Color.Azure
        Me.Panel25.Controls.Add(Me.Label62)
        Me.Panel25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel25.Location = New System.Drawing.Point(0, 0)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(634, 20)
        Me.Panel25.TabIndex = 79
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(2, 3)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(59, 15)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "Label62"
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.Button39)
        Me.Panel24.Controls.Add(Me.Button20)
        Me.Panel24.Controls.Add(Me.Button105)
        Me.Panel24.Controls.Add(Me.Button17)
        Me.Panel24.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel24.Location = New System.Drawing.Point(0, 533)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(1088, 60)
        Me.Panel24.TabIndex = 63
        '
        'Button39
        '
        Me.Button39.ImageKey = "btn_ojo_hov.png"
        Me.Button39.ImageList = Me.Imagenes5
        Me.Button39.Location = New System.Drawing.Point(810, 6)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(62, 51)
        Me.Button39.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.Button39, "Visualizar articulos segun estos filtrados")
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Imagenes5
        '
        Me.Imagenes5.ImageStream = CType(resources.GetObject("Imagenes5.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Imagenes5.TransparentColor = System.Drawing.Color.Transparent
        Me.Imagenes5.Images.SetKeyName(0, "btn_cruz.png")
        Me.Imagenes5.Images.SetKeyName(1, "btn_cruz_hov.png")
        Me.Imagenes5.Images.SetKeyName(2, "btn_cruz_push.png")
        Me.Imagenes5.Images.SetKeyName(3, "btn_editar.png")
        Me.Imagenes5.Images.SetKeyName(4, "btn_editar_hov.png")
        Me.Imagenes5.Images.SetKeyName(5, "btn_editar_push.png")
        Me.Imagenes5.Images.SetKeyName(6, "btn_ojo.png")
        Me.Imagenes5.Images.SetKeyName(7, "btn_ojo_hov.png")
        Me.Imagenes5.Images.SetKeyName(8, "btn_ojo_push.png")
        Me.Imagenes5.Images.SetKeyName(9, "btn_ok.png")
        Me.Imagenes5.Images.SetKeyName(10, "btn_ok_hov.png")
        Me.Imagenes5.Images.SetKeyName(11, "btn_ok_push.png")
        '
        'Button20
        '
        Me.Button20.Enabled = False
        Me.Button20.ImageKey = "btn_cruz_hov.png"
        Me.Button20.ImageList = Me.Imagenes5
        Me.Button20.Location = New System.Drawing.Point(950, 6)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(62, 52)
        Me.Button20.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.Button20, "Cancelar los cambios de esta categoria.")
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button105
        '
        Me.Button105.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button105.Enabled = False
        Me.Button105.ImageKey = "btn_ok_hov.png"
        Me.Button105.ImageList = Me.Imagenes5
        Me.Button105.Location = New System.Drawing.Point(880, 6)
        Me.Button105.Name = "Button105"
        Me.Button105.Size = New System.Drawing.Size(62, 52)
        Me.Button105.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.Button105, "Finalizar la edición de las categorias")
        Me.Button105.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button17.ImageKey = "btn_editar_hov.png"
        Me.Button17.ImageList = Me.Imagenes5
        Me.Button17.Location = New System.Drawing.Point(1020, 6)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(62, 52)
        Me.Button17.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.Button17, "Editar categorías")
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Imagenes_56_28
        '
        Me.Imagenes_56_28.ImageStream = CType(resources.GetObject("Imagenes_56_28.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Imagenes_56_28.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Imagenes_56_28.Images.SetKeyName(0, "btn_back.png")
        Me.Imagenes_56_28.Images.SetKeyName(1, "btn_back_hov.png")
        Me.Imagenes_56_28.Images.SetKeyName(2, "btn_deselectall.png")
        Me.Imagenes_56_28.Images.SetKeyName(3, "btn_deselectall_hov.png")
        Me.Imagenes_56_28.Images.SetKeyName(4, "btn_deselectall_push.png")
        Me.Imagenes_56_28.Images.SetKeyName(5, "btn_plus.png")
        Me.Imagenes_56_28.Images.SetKeyName(6, "btn_plus_hov.png")
        Me.Imagenes_56_28.Images.SetKeyName(7, "btn_plus_push.png")
        Me.Imagenes_56_28.Images.SetKeyName(8, "btn_save.png")
        Me.Imagenes_56_28.Images.SetKeyName(9, "btn_save_hov.png")
        Me.Imagenes_56_28.Images.SetKeyName(10, "btn_select.png")
        Me.Imagenes_56_28.Images.SetKeyName(11, "btn_select_all.png")
        Me.Imagenes_56_28.Images.SetKeyName(12, "btn_select_all_hov.png")
        Me.Imagenes_56_28.Images.SetKeyName(13, "btn_select_all_push.png")
        Me.Imagenes_56_28.Images.SetKeyName(14, "btn_select_hov.png")
        Me.Imagenes_56_28.Images.SetKeyName(15, "btn_select_push.png")
        Me.Imagenes_56_28.Images.SetKeyName(16, "btn_server.png")
        Me.Imagenes_56_28.Images.SetKeyName(17, "btn_server_hov.png")
        Me.Imagenes_56_28.Images.SetKeyName(18, "btn_servers.png")
        Me.Imagenes_56_28.Images.SetKeyName(19, "btn_servers_hov.png")
        Me.Imagenes_56_28.Images.SetKeyName(20, "btn_trash.png")
        Me.Imagenes_56_28.Images.SetKeyName(21, "btn_trash_hov.png")
        Me.Imagenes_56_28.Images.SetKeyName(22, "btn_trash_push.png")
        Me.Imagenes_56_28.Images.SetKeyName(23, "btn_deselect_push.png")
        Me.Imagenes_56_28.Images.SetKeyName(24, "SaveStatusBar8_16x.png")
        Me.Imagenes_56_28.Images.SetKeyName(25, "Save_16x.png")
        Me.Imagenes_56_28.Images.SetKeyName(26, "Save_grey_16x.png")
        Me.Imagenes_56_28.Images.SetKeyName(27, "DeploymentFileStatusBar8_16x.png")
        Me.Imagenes_56_28.Images.SetKeyName(28, "CategoryPageItemTemplate_16x.png")
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(0, 0)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(200, 100)
        Me.TabPage5.TabIndex = 0
        '
        'TabPageConfigurar
        '
        Me.TabPageConfigurar.Controls.Add(Me.Button46)
        Me.TabPageConfigurar.Controls.Add(Me.Label12)
        Me.TabPageConfigurar.Controls.Add(Me.TabControl3)
        Me.TabPageConfigurar.Controls.Add(Me.Button5)
        Me.TabPageConfigurar.Controls.Add(Me.GUARDAR)
        Me.TabPageConfigurar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPageConfigurar.ImageKey = "btn_settings_normal_v2.png"
        Me.TabPageConfigurar.Location = New System.Drawing.Point(4, 35)
        Me.TabPageConfigurar.Name = "TabPageConfigurar"
        Me.TabPageConfigurar.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageConfigurar.Size = New System.Drawing.Size(1088, 593)
        Me.TabPageConfigurar.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TabPageConfigurar, "Configuraciónes")
        Me.TabPageConfigurar.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.ImageKey = "btn_editar_hov.png"
        Me.Button46.ImageList = Me.Imagenes5
        Me.Button46.Location = New System.Drawing.Point(981, 521)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(62, 52)
        Me.Button46.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.Button46, "Editar configuraciones")
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(982, 429)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 67
        Me.Label12.Text = "..."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPageServidores)
        Me.TabControl3.Controls.Add(Me.TabPageGenerales)
        Me.TabControl3.Controls.Add(Me.TabPageTarifas)
        Me.TabControl3.Controls.Add(Me.TabPageEmail)
        Me.TabControl3.Controls.Add(Me.TabPageAdicionales)
        Me.TabControl3.Controls.Add(Me.TabPageIdiomas)
        Me.TabControl3.Controls.Add(Me.TabPageCron)
        Me.TabControl3.Controls.Add(Me.TabPageExportacion)
        Me.TabControl3.Controls.Add(Me.TabPageProgramacion)
        Me.TabControl3.Controls.Add(Me.TabPageImagenes)
        Me.TabControl3.Controls.Add(Me.TabPageOpciones)
        Me.TabControl3.Controls.Add(Me.TabPageTextos)
        Me.TabControl3.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.ItemSize = New System.Drawing.Size(83, 21)
        Me.TabControl3.Location = New System.Drawing.Point(11, 14)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(957, 575)
        Me.TabControl3.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl3.TabIndex = 52
        '
        'TabPageServidores
        '
        Me.TabPageServidores.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageServidores.Controls.Add(Me.PictureBox25)
        Me.TabPageServidores.Controls.Add(Me.PictureBox24)
        Me.TabPageServidores.Controls.Add(Me.GroupBox9)
        Me.TabPageServidores.Controls.Add(Me.GroupBox8)
        Me.TabPageServidores.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TabPageServidores.Location = New System.Drawing.Point(4, 25)
        Me.TabPageServidores.Name = "TabPageServidores"
        Me.TabPageServidores.Size = New System.Drawing.Size(949, 546)
        Me.TabPageServidores.TabIndex = 2
        Me.TabPageServidores.Text = "Conexiones"
        '
        'PictureBox25
        '
        Me.PictureBox25.BackgroundImage = My.Resources.Resources.database
        Me.PictureBox25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox25.Location = New System.Drawing.Point(83, 258)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(80, 76)
        Me.PictureBox25.TabIndex = 92
        Me.PictureBox25.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.BackgroundImage = My.Resources.Resources.shop
        Me.PictureBox24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox24.Location = New System.Drawing.Point(83, 34)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(80, 74)
        Me.PictureBox24.TabIndex = 91
        Me.PictureBox24.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Button16)
        Me.GroupBox9.Controls.Add(Me.CheckBox_SSL)
        Me.GroupBox9.Controls.Add(Me.TextBox104)
        Me.GroupBox9.Controls.Add(Me.Button11)
        Me.GroupBox9.Controls.Add(Me.Label209)
        Me.GroupBox9.Controls.Add(Me.TextBox103)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.TextBox15)
        Me.GroupBox9.Controls.Add(Me.ck_sftp)
        Me.GroupBox9.Controls.Add(Me.Button137)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Controls.Add(Me.TextBox2)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.TextBoxFTPUrl)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.Label200)
        Me.GroupBox9.Controls.Add(Me.TextBoxFTPPassword)
        Me.GroupBox9.Controls.Add(Me.TextBoxFTPUsuario)
        Me.GroupBox9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox9.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.Black
        Me.GroupBox9.Location = New System.Drawing.Point(204, 32)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(600, 219)
        Me.GroupBox9.TabIndex = 16
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Servidor Ftp para trasferencias de datos"
        '
        'Button16
        '
        Me.Button16.ImageIndex = 8
        Me.Button16.ImageList = Me.ImageList1
        Me.Button16.Location = New System.Drawing.Point(477, 93)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(13, 10)
        Me.Button16.TabIndex = 98
        Me.Button16.UseVisualStyleBackColor = True
        '
        'CheckBox_SSL
        '
        Me.CheckBox_SSL.AutoSize = True
        Me.CheckBox_SSL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_SSL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox_SSL.Location = New System.Drawing.Point(517, 19)
        Me.CheckBox_SSL.Name = "CheckBox_SSL"
        Me.CheckBox_SSL.Size = New System.Drawing.Size(46, 17)
        Me.CheckBox_SSL.TabIndex = 97
        Me.CheckBox_SSL.Text = "SSL"
        Me.ToolTip1.SetToolTip(Me.CheckBox_SSL, "Conecta FTP mediante SSL certificado.")
        Me.CheckBox_SSL.UseVisualStyleBackColor = True
        '
        'TextBox104
        '
        Me.TextBox104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox104.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox104.Location = New System.Drawing.Point(185, 114)
        Me.TextBox104.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(271, 21)
        Me.TextBox104.TabIndex = 96
        Me.TextBox104.Text = " "
        Me.TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button11
        '
        Me.Button11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button11.Location = New System.Drawing.Point(463, 114)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(35, 21)
        Me.Button11.TabIndex = 95
        Me.Button11.Text = "..."
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label209.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label209.Location = New System.Drawing.Point(227, 151)
        Me.Label209.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(32, 15)
        Me.Label209.TabIndex = 94
        Me.Label209.Text = "Path"
        '
        'TextBox103
        '
        Me.TextBox103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox103.Location = New System.Drawing.Point(267, 149)
        Me.TextBox103.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(229, 21)
        Me.TextBox103.TabIndex = 93
        Me.TextBox103.Tag = "Path"
        Me.TextBox103.Text = " "
        Me.TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(92, 153)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 15)
        Me.Label17.TabIndex = 92
        Me.Label17.Text = "Puerto SSH"
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox15.Location = New System.Drawing.Point(166, 147)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(53, 21)
        Me.TextBox15.TabIndex = 91
        Me.TextBox15.Tag = "Puerto SSHD"
        Me.TextBox15.Text = "22"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ck_sftp
        '
        Me.ck_sftp.AutoSize = True
        Me.ck_sftp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_sftp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ck_sftp.Location = New System.Drawing.Point(35, 142)
        Me.ck_sftp.Name = "ck_sftp"
        Me.ck_sftp.Size = New System.Drawing.Size(53, 17)
        Me.ck_sftp.TabIndex = 90
        Me.ck_sftp.Text = "SFTP"
        Me.ToolTip1.SetToolTip(Me.ck_sftp, "Conecta FTP mediante certificado.")
        Me.ck_sftp.UseVisualStyleBackColor = True
        '
        'Button137
        '
        Me.Button137.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button137.Location = New System.Drawing.Point(470, 184)
        Me.Button137.Name = "Button137"
        Me.Button137.Size = New System.Drawing.Size(114, 24)
        Me.Button137.TabIndex = 31
        Me.Button137.Text = "Test conexion"
        Me.Button137.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(187, 67)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(241, 13)
        Me.Label27.TabIndex = 30
        Me.Label27.Text = "(Carpeta inicial donde está index.php de la tienda)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(-3, 21)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(181, 15)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "URL raiz de la  web de la tienda"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(185, 19)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(311, 20)
        Me.TextBox2.TabIndex = 14
        Me.TextBox2.Tag = "URL raiz de la  web de la tienda"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(22, 46)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(154, 15)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "FTP carpeta raiz de Tienda"
        '
        'TextBoxFTPUrl
        '
        Me.TextBoxFTPUrl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFTPUrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFTPUrl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBoxFTPUrl.Location = New System.Drawing.Point(184, 45)
        Me.TextBoxFTPUrl.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxFTPUrl.Name = "TextBoxFTPUrl"
        Me.TextBoxFTPUrl.Size = New System.Drawing.Size(312, 20)
        Me.TextBoxFTPUrl.TabIndex = 15
        Me.TextBoxFTPUrl.Tag = "FTP carpeta raiz de Tienda"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(32, 93)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(139, 15)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Usuario FTP y password"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label200.Location = New System.Drawing.Point(33, 116)
        Me.Label200.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(72, 15)
        Me.Label200.TabIndex = 26
        Me.Label200.Text = "SSH key file"
        '
        'TextBoxFTPPassword
        '
        Me.TextBoxFTPPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFTPPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFTPPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBoxFTPPassword.Location = New System.Drawing.Point(332, 88)
        Me.TextBoxFTPPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxFTPPassword.Name = "TextBoxFTPPassword"
        Me.TextBoxFTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxFTPPassword.Size = New System.Drawing.Size(164, 20)
        Me.TextBoxFTPPassword.TabIndex = 17
        Me.TextBoxFTPPassword.Tag = " FTP  password"
        '
        'TextBoxFTPUsuario
        '
        Me.TextBoxFTPUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFTPUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFTPUsuario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBoxFTPUsuario.Location = New System.Drawing.Point(184, 88)
        Me.TextBoxFTPUsuario.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxFTPUsuario.Name = "TextBoxFTPUsuario"
        Me.TextBoxFTPUsuario.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxFTPUsuario.TabIndex = 16
        Me.TextBoxFTPUsuario.Tag = "Usuario FTP  "
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button47)
        Me.GroupBox8.Controls.Add(Me.Button_acceso_Remoto_mysql)
        Me.GroupBox8.Controls.Add(Me.Button_euadminer)
        Me.GroupBox8.Controls.Add(Me.Label199)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.TextBox3)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.TextBox16)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.TextBox12)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.TextBox10)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.TextBox11)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(204, 258)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(600, 260)
        Me.GroupBox8.TabIndex = 15
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Configuraciones para BBDD MySql (Se obtiene automaticamente. Solo lectura)"
        '
        'Button47
        '
        Me.Button47.ImageIndex = 8
        Me.Button47.ImageList = Me.ImageList1
        Me.Button47.Location = New System.Drawing.Point(507, 108)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(13, 10)
        Me.Button47.TabIndex = 99
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button_acceso_Remoto_mysql
        '
        Me.Button_acceso_Remoto_mysql.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_acceso_Remoto_mysql.Location = New System.Drawing.Point(367, 197)
        Me.Button_acceso_Remoto_mysql.Name = "Button_acceso_Remoto_mysql"
        Me.Button_acceso_Remoto_mysql.Size = New System.Drawing.Size(165, 24)
        Me.Button_acceso_Remoto_mysql.TabIndex = 94
        Me.Button_acceso_Remoto_mysql.Text = "Habilitar acceso remoto"
        Me.Button_acceso_Remoto_mysql.UseVisualStyleBackColor = True
        '
        'Button_euadminer
        '
        Me.Button_euadminer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_euadminer.Location = New System.Drawing.Point(203, 197)
        Me.Button_euadminer.Name = "Button_euadminer"
        Me.Button_euadminer.Size = New System.Drawing.Size(141, 24)
        Me.Button_euadminer.TabIndex = 93
        Me.Button_euadminer.Text = "EU_Adminer"
        Me.Button_euadminer.UseVisualStyleBackColor = True
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label199.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label199.Location = New System.Drawing.Point(125, 183)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(16, 13)
        Me.Label199.TabIndex = 35
        Me.Label199.Text = "..."
        Me.Label199.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(119, 171)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 13)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "Prefijo tablas"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(202, 169)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(330, 20)
        Me.TextBox3.TabIndex = 25
        Me.TextBox3.Tag = "Prefijo tablas mysql"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(111, 134)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Base de datos"
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox16.Location = New System.Drawing.Point(202, 131)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(330, 20)
        Me.TextBox16.TabIndex = 13
        Me.TextBox16.Tag = "BBDD mysql"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(108, 48)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Servidor MySql"
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox12.Location = New System.Drawing.Point(202, 102)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(330, 20)
        Me.TextBox12.TabIndex = 12
        Me.TextBox12.Tag = "Password Mysql"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(101, 105)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Password MySql"
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox10.Location = New System.Drawing.Point(202, 45)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(330, 20)
        Me.TextBox10.TabIndex = 10
        Me.TextBox10.Tag = "Servidor Mysql"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(111, 76)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Usuario MySql"
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox11.Location = New System.Drawing.Point(202, 73)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(330, 20)
        Me.TextBox11.TabIndex = 11
        Me.TextBox11.Tag = "Usuario Mysql"
        '
        'TabPageGenerales
        '
        Me.TabPageGenerales.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageGenerales.Controls.Add(Me.PictureBox30)
        Me.TabPageGenerales.Controls.Add(Me.PictureBox29)
        Me.TabPageGenerales.Controls.Add(Me.PictureBox28)
        Me.TabPageGenerales.Controls.Add(Me.PictureBox27)
        Me.TabPageGenerales.Controls.Add(Me.MetroPanel4)
        Me.TabPageGenerales.Controls.Add(Me.Label208)
        Me.TabPageGenerales.Controls.Add(Me.TextBox100)
        Me.TabPageGenerales.Controls.Add(Me.MetroPanel1)
        Me.TabPageGenerales.Controls.Add(Me.MetroPanel2)
        Me.TabPageGenerales.Controls.Add(Me.MetroPanel3)
        Me.TabPageGenerales.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TabPageGenerales.Location = New System.Drawing.Point(4, 25)
        Me.TabPageGenerales.Name = "TabPageGenerales"
        Me.TabPageGenerales.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGenerales.Size = New System.Drawing.Size(949, 546)
        Me.TabPageGenerales.TabIndex = 0
        Me.TabPageGenerales.Text = "Configuración"
        '
        'PictureBox30
        '
        Me.PictureBox30.BackgroundImage = My.Resources.Resources.box
        Me.PictureBox30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox30.Location = New System.Drawing.Point(24, 380)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(58, 58)
        Me.PictureBox30.TabIndex = 110
        Me.PictureBox30.TabStop = False
        '
        'PictureBox29
        '
        Me.PictureBox29.BackgroundImage = My.Resources.Resources.employee
        Me.PictureBox29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox29.Location = New System.Drawing.Point(24, 250)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(58, 58)
        Me.PictureBox29.TabIndex = 109
        Me.PictureBox29.TabStop = False
        '
        'PictureBox28
        '
        Me.PictureBox28.BackgroundImage = My.Resources.Resources.packinglist
        Me.PictureBox28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox28.Location = New System.Drawing.Point(24, 151)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(58, 58)
        Me.PictureBox28.TabIndex = 108
        Me.PictureBox28.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.BackgroundImage = My.Resources.Resources.warehouse
        Me.PictureBox27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox27.Location = New System.Drawing.Point(24, 38)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(58, 58)
        Me.PictureBox27.TabIndex = 107
        Me.PictureBox27.TabStop = False
        '
        'MetroPanel4
        '
        Me.MetroPanel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MetroPanel4.Controls.Add(Me.CheckBox78)
        Me.MetroPanel4.Controls.Add(Me.Label90)
        Me.MetroPanel4.Controls.Add(Me.Label169)
        Me.MetroPanel4.Controls.Add(Me.TextBox54)
        Me.MetroPanel4.Controls.Add(Me.CheckBox7)
        Me.MetroPanel4.Controls.Add(Me.CheckBox5)
        Me.MetroPanel4.Controls.Add(Me.CheckBox2)
        Me.MetroPanel4.Controls.Add(Me.CheckBox72)
        Me.MetroPanel4.Controls.Add(Me.CheckBox1)
        Me.MetroPanel4.Controls.Add(Me.CheckBox14)
        Me.MetroPanel4.Controls.Add(Me.CheckBox44)
        Me.MetroPanel4.Controls.Add(Me.CheckBox9)
        Me.MetroPanel4.Controls.Add(Me.Panel4)
        Me.MetroPanel4.HorizontalScrollbarBarColor = True
        Me.MetroPanel4.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel4.HorizontalScrollbarSize = 10
        Me.MetroPanel4.Location = New System.Drawing.Point(104, 314)
        Me.MetroPanel4.Name = "MetroPanel4"
        Me.MetroPanel4.Size = New System.Drawing.Size(795, 226)
        Me.MetroPanel4.TabIndex = 106
        Me.MetroPanel4.VerticalScrollbarBarColor = True
        Me.MetroPanel4.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel4.VerticalScrollbarSize = 10
        '
        'CheckBox78
        '
        Me.CheckBox78.AutoSize = True
        Me.CheckBox78.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox78.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox78.Location = New System.Drawing.Point(219, 51)
        Me.CheckBox78.Name = "CheckBox78"
        Me.CheckBox78.Size = New System.Drawing.Size(516, 19)
        Me.CheckBox78.TabIndex = 92
        Me.CheckBox78.Text = "Tener en cuenta `Venta por internet` de Eurowin y no crear campo adicional `Public" &
    "ar en prestashop`"
        Me.CheckBox78.UseVisualStyleBackColor = False
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label90.Location = New System.Drawing.Point(112, 30)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(100, 13)
        Me.Label90.TabIndex = 86
        Me.Label90.Text = "Artículo para portes"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label169.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.ForeColor = System.Drawing.Color.Black
        Me.Label169.Location = New System.Drawing.Point(215, 6)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(231, 13)
        Me.Label169.TabIndex = 87
        Me.Label169.Text = "Subida y descatalogación de productos"
        '
        'TextBox54
        '
        Me.TextBox54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox54.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox54.Location = New System.Drawing.Point(219, 27)
        Me.TextBox54.MaxLength = 30
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(167, 20)
        Me.TextBox54.TabIndex = 85
        Me.TextBox54.Tag = "Artículo para portes"
        Me.TextBox54.Text = "PORTES"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox7.Location = New System.Drawing.Point(219, 142)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox7.TabIndex = 30
        Me.CheckBox7.Text = "No subir sin imagen"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox5.Location = New System.Drawing.Point(219, 73)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(344, 17)
        Me.CheckBox5.TabIndex = 28
        Me.CheckBox5.Text = "Por defecto no subir artículos (marcar campo adicional para subir. ) "
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox2.Location = New System.Drawing.Point(219, 96)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(255, 17)
        Me.CheckBox2.TabIndex = 5
        Me.CheckBox2.Text = "Subir artículos con precio a cero ( Tarifa predet.)"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox72
        '
        Me.CheckBox72.AutoSize = True
        Me.CheckBox72.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox72.Location = New System.Drawing.Point(219, 184)
        Me.CheckBox72.Name = "CheckBox72"
        Me.CheckBox72.Size = New System.Drawing.Size(517, 17)
        Me.CheckBox72.TabIndex = 90
        Me.CheckBox72.Text = "Desactivar completamente el producto. Active=0. (imprescindible para módulos de e" &
    "xportación de datos)"
        Me.CheckBox72.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(219, 119)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(192, 17)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Subir también articulos sin stock -->"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox14.Location = New System.Drawing.Point(219, 165)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(345, 17)
        Me.CheckBox14.TabIndex = 44
        Me.CheckBox14.Text = "No borrar productos que ya no suben.(Solo visible con URL directa)"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox44.Location = New System.Drawing.Point(219, 203)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(248, 17)
        Me.CheckBox44.TabIndex = 45
        Me.CheckBox44.Text = "No borrar las marcas obsoletas, solo desactivar"
        Me.CheckBox44.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox9.Enabled = False
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox9.Location = New System.Drawing.Point(416, 119)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(141, 17)
        Me.CheckBox9.TabIndex = 41
        Me.CheckBox9.Text = "Permitir vender sin stock"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.CheckBox83)
        Me.Panel4.Controls.Add(Me.CheckBox85)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(795, 229)
        Me.Panel4.TabIndex = 107
        '
        'CheckBox83
        '
        Me.CheckBox83.AutoSize = True
        Me.CheckBox83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox83.Location = New System.Drawing.Point(6, 112)
        Me.CheckBox83.Name = "CheckBox83"
        Me.CheckBox83.Size = New System.Drawing.Size(231, 17)
        Me.CheckBox83.TabIndex = 79
        Me.CheckBox83.Text = "Dar de alta los clientes al recibir los pedidos"
        Me.CheckBox83.UseVisualStyleBackColor = True
        Me.CheckBox83.Visible = False
        '
        'CheckBox85
        '
        Me.CheckBox85.AutoSize = True
        Me.CheckBox85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox85.Location = New System.Drawing.Point(3, 66)
        Me.CheckBox85.Name = "CheckBox85"
        Me.CheckBox85.Size = New System.Drawing.Size(248, 17)
        Me.CheckBox85.TabIndex = 80
        Me.CheckBox85.Text = "Asociar el pedido al cliente de Eurowin si existe"
        Me.CheckBox85.UseVisualStyleBackColor = True
        Me.CheckBox85.Visible = False
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label208.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label208.Location = New System.Drawing.Point(81, 367)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(16, 13)
        Me.Label208.TabIndex = 95
        Me.Label208.Text = "..."
        Me.Label208.Visible = False
        '
        'TextBox100
        '
        Me.TextBox100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox100.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox100.Location = New System.Drawing.Point(331, 260)
        Me.TextBox100.MaxLength = 30
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(167, 20)
        Me.TextBox100.TabIndex = 93
        Me.TextBox100.Tag = "Cliente único para descarga del pedido"
        '
        'MetroPanel1
        '
        Me.MetroPanel1.Controls.Add(Me.ComboBox30)
        Me.MetroPanel1.Controls.Add(Me.ComboBox2)
        Me.MetroPanel1.Controls.Add(Me.ComboBox3)
        Me.MetroPanel1.Controls.Add(Me.Panel7)
        Me.MetroPanel1.HorizontalScrollbarBarColor = True
        Me.MetroPanel1.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel1.HorizontalScrollbarSize = 10
        Me.MetroPanel1.Location = New System.Drawing.Point(104, 7)
        Me.MetroPanel1.Name = "MetroPanel1"
        Me.MetroPanel1.Size = New System.Drawing.Size(794, 115)
        Me.MetroPanel1.TabIndex = 103
        Me.MetroPanel1.VerticalScrollbarBarColor = True
        Me.MetroPanel1.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel1.VerticalScrollbarSize = 10
        '
        'ComboBox30
        '
        Me.ComboBox30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.Items.AddRange(New Object() {"Subida de productos y descarga de pedidos", "Sólo subida de productos", "Sólo descarga de pedidos"})
        Me.ComboBox30.Location = New System.Drawing.Point(227, 3)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(296, 21)
        Me.ComboBox30.TabIndex = 62
        Me.ComboBox30.Tag = "Tipo de configuración (subidas y descargas)"
        '
        'ComboBox2
        '
        Me.ComboBox2.DisplayMember = "nombre"
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"  "})
        Me.ComboBox2.Location = New System.Drawing.Point(227, 61)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(110, 21)
        Me.ComboBox2.TabIndex = 6
        Me.ComboBox2.Tag = "Almacén Stock"
        Me.ComboBox2.ValueMember = "codigo"
        '
        'ComboBox3
        '
        Me.ComboBox3.DisplayMember = "nombre"
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"  "})
        Me.ComboBox3.Location = New System.Drawing.Point(227, 32)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(296, 21)
        Me.ComboBox3.TabIndex = 2
        Me.ComboBox3.Tag = "Empresa stock-pedidos"
        Me.ComboBox3.ValueMember = "codigo"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.Controls.Add(Me.Panel_Dropship)
        Me.Panel7.Controls.Add(Me.ck_SAGE50)
        Me.Panel7.Controls.Add(Me.Label164)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Controls.Add(Me.Label87)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.TextBox90)
        Me.Panel7.Location = New System.Drawing.Point(1, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(793, 114)
        Me.Panel7.TabIndex = 103
        '
        'Panel_Dropship
        '
        Me.Panel_Dropship.Controls.Add(Me.Label4)
        Me.Panel_Dropship.Controls.Add(Me.TextBox_DropshipTable)
        Me.Panel_Dropship.Controls.Add(Me.CheckBox_Dropship)
        Me.Panel_Dropship.Location = New System.Drawing.Point(350, 60)
        Me.Panel_Dropship.Name = "Panel_Dropship"
        Me.Panel_Dropship.Size = New System.Drawing.Size(285, 49)
        Me.Panel_Dropship.TabIndex = 103
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Tabla Dropship:"
        '
        'TextBox_DropshipTable
        '
        Me.TextBox_DropshipTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_DropshipTable.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox_DropshipTable.Location = New System.Drawing.Point(99, 26)
        Me.TextBox_DropshipTable.MaxLength = 30
        Me.TextBox_DropshipTable.Name = "TextBox_DropshipTable"
        Me.TextBox_DropshipTable.Size = New System.Drawing.Size(167, 20)
        Me.TextBox_DropshipTable.TabIndex = 109
        Me.TextBox_DropshipTable.Tag = ""
        '
        'CheckBox_Dropship
        '
        Me.CheckBox_Dropship.AutoSize = True
        Me.CheckBox_Dropship.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Dropship.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox_Dropship.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox_Dropship.Location = New System.Drawing.Point(11, 7)
        Me.CheckBox_Dropship.Name = "CheckBox_Dropship"
        Me.CheckBox_Dropship.Size = New System.Drawing.Size(183, 17)
        Me.CheckBox_Dropship.TabIndex = 108
        Me.CheckBox_Dropship.Text = "Subir articulos de tablas Dropship"
        Me.CheckBox_Dropship.UseVisualStyleBackColor = False
        '
        'ck_SAGE50
        '
        Me.ck_SAGE50.AutoSize = True
        Me.ck_SAGE50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_SAGE50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ck_SAGE50.Location = New System.Drawing.Point(529, 36)
        Me.ck_SAGE50.Name = "ck_SAGE50"
        Me.ck_SAGE50.Size = New System.Drawing.Size(67, 17)
        Me.ck_SAGE50.TabIndex = 102
        Me.ck_SAGE50.Text = "SAGE50"
        Me.ToolTip1.SetToolTip(Me.ck_SAGE50, "Conecta a SAGE50.")
        Me.ck_SAGE50.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label164.Location = New System.Drawing.Point(34, 91)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(184, 13)
        Me.Label164.TabIndex = 84
        Me.Label164.Text = "Caso de todos los almacenes, excluir:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(137, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Almacén Stock"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label87.Location = New System.Drawing.Point(2, 5)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(215, 13)
        Me.Label87.TabIndex = 63
        Me.Label87.Text = "Tipo de configuración (subidas y descargas)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(97, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Empresa stock-pedidos"
        '
        'TextBox90
        '
        Me.TextBox90.BackColor = System.Drawing.Color.Khaki
        Me.TextBox90.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox90.Enabled = False
        Me.TextBox90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox90.Location = New System.Drawing.Point(224, 88)
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.ReadOnly = True
        Me.TextBox90.Size = New System.Drawing.Size(112, 22)
        Me.TextBox90.TabIndex = 83
        '
        'MetroPanel2
        '
        Me.MetroPanel2.Controls.Add(Me.ComboBox65)
        Me.MetroPanel2.Controls.Add(Me.ComboBox4)
        Me.MetroPanel2.Controls.Add(Me.ComboBox64)
        Me.MetroPanel2.Controls.Add(Me.Panel6)
        Me.MetroPanel2.HorizontalScrollbarBarColor = True
        Me.MetroPanel2.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel2.HorizontalScrollbarSize = 10
        Me.MetroPanel2.Location = New System.Drawing.Point(104, 128)
        Me.MetroPanel2.Name = "MetroPanel2"
        Me.MetroPanel2.Size = New System.Drawing.Size(795, 121)
        Me.MetroPanel2.TabIndex = 104
        Me.MetroPanel2.VerticalScrollbarBarColor = True
        Me.MetroPanel2.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel2.VerticalScrollbarSize = 10
        '
        'ComboBox65
        '
        Me.ComboBox65.DisplayMember = "nombre"
        Me.ComboBox65.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox65.FormattingEnabled = True
        Me.ComboBox65.Items.AddRange(New Object() {"  "})
        Me.ComboBox65.Location = New System.Drawing.Point(227, 95)
        Me.ComboBox65.Name = "ComboBox65"
        Me.ComboBox65.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox65.TabIndex = 99
        Me.ComboBox65.Tag = "Días de entrega del pedido de internet. Vacío, prioriza Eurowin."
        Me.ComboBox65.ValueMember = "codigo"
        '
        'ComboBox4
        '
        Me.ComboBox4.DisplayMember = "nombre"
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    End Sub

End Class
