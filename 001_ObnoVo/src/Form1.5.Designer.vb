Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CheckBox76.UseVisualStyleBackColor = True
        Me.CheckBox73.AutoSize = True
        Me.CheckBox73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox73.Location = New System.Drawing.Point(23, 194)
        Me.CheckBox73.Name = "CheckBox73"
        Me.CheckBox73.Size = New System.Drawing.Size(120, 19)
        Me.CheckBox73.TabIndex = 7
        Me.CheckBox73.Text = "No crear 'Nombre2'"
        Me.CheckBox73.UseVisualStyleBackColor = True
        '
        'CheckBox67
        '
        Me.CheckBox67.AutoSize = True
        Me.CheckBox67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox67.Location = New System.Drawing.Point(23, 19)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Size = New System.Drawing.Size(174, 19)
        Me.CheckBox67.TabIndex = 6
        Me.CheckBox67.Text = "No crear 'Publicar Prestashop'"
        Me.CheckBox67.UseVisualStyleBackColor = True
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox45.Location = New System.Drawing.Point(23, 44)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(127, 19)
        Me.CheckBox45.TabIndex = 5
        Me.CheckBox45.Text = "No crear 'No vender'"
        Me.CheckBox45.UseVisualStyleBackColor = True
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox42.Location = New System.Drawing.Point(23, 169)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(152, 19)
        Me.CheckBox42.TabIndex = 4
        Me.CheckBox42.Text = "No crear 'Meta Keywords'"
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox41.Location = New System.Drawing.Point(23, 144)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(159, 19)
        Me.CheckBox41.TabIndex = 3
        Me.CheckBox41.Text = "No crear 'Meta descripción'"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox40.Location = New System.Drawing.Point(23, 119)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(125, 19)
        Me.CheckBox40.TabIndex = 2
        Me.CheckBox40.Text = "No crear 'Meta título'"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox39.Location = New System.Drawing.Point(23, 94)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(154, 19)
        Me.CheckBox39.TabIndex = 1
        Me.CheckBox39.Text = "No crear 'Txt si disponible'"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox27.Location = New System.Drawing.Point(23, 69)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(158, 19)
        Me.CheckBox27.TabIndex = 0
        Me.CheckBox27.Text = "No crear 'Txt no disponible'"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label63.Location = New System.Drawing.Point(33, 21)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(335, 13)
        Me.Label63.TabIndex = 1
        Me.Label63.Text = "Se subirán los campos marcados como características de Prestashop"
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Moccasin
        Me.DataGridView4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView4.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoCampoAdicional, Me.NombreCampoAdicional, Me.SelCampoAdicional})
        Me.DataGridView4.Location = New System.Drawing.Point(36, 36)
        Me.DataGridView4.MultiSelect = False
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.RowHeadersWidth = 20
        Me.DataGridView4.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.DataGridView4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView4.ShowCellErrors = False
        Me.DataGridView4.ShowRowErrors = False
        Me.DataGridView4.Size = New System.Drawing.Size(338, 253)
        Me.DataGridView4.TabIndex = 0
        '
        'CodigoCampoAdicional
        '
        Me.CodigoCampoAdicional.DataPropertyName = "codigo"
        Me.CodigoCampoAdicional.HeaderText = "Codigo"
        Me.CodigoCampoAdicional.Name = "CodigoCampoAdicional"
        Me.CodigoCampoAdicional.ReadOnly = True
        Me.CodigoCampoAdicional.Width = 52
        '
        'NombreCampoAdicional
        '
        Me.NombreCampoAdicional.DataPropertyName = "nombre"
        Me.NombreCampoAdicional.HeaderText = "Nombre"
        Me.NombreCampoAdicional.Name = "NombreCampoAdicional"
        Me.NombreCampoAdicional.ReadOnly = True
        Me.NombreCampoAdicional.Width = 225
        '
        'SelCampoAdicional
        '
        Me.SelCampoAdicional.DataPropertyName = "internet"
        Me.SelCampoAdicional.HeaderText = "Sel"
        Me.SelCampoAdicional.Name = "SelCampoAdicional"
        Me.SelCampoAdicional.ReadOnly = True
        Me.SelCampoAdicional.Width = 30
        '
        'TabPageIdiomas
        '
        Me.TabPageIdiomas.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageIdiomas.Controls.Add(Me.GroupBox47)
        Me.TabPageIdiomas.Controls.Add(Me.GroupBox46)
        Me.TabPageIdiomas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TabPageIdiomas.Location = New System.Drawing.Point(4, 25)
        Me.TabPageIdiomas.Name = "TabPageIdiomas"
        Me.TabPageIdiomas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageIdiomas.Size = New System.Drawing.Size(949, 546)
        Me.TabPageIdiomas.TabIndex = 7
        Me.TabPageIdiomas.Text = "Otros Idiomas"
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.Label168)
        Me.GroupBox47.Controls.Add(Me.CheckBox15)
        Me.GroupBox47.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox47.ForeColor = System.Drawing.Color.Black
        Me.GroupBox47.Location = New System.Drawing.Point(161, 38)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(623, 87)
        Me.GroupBox47.TabIndex = 75
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "Idiomas"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.ForeColor = System.Drawing.Color.Firebrick
        Me.Label168.Location = New System.Drawing.Point(64, 58)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(288, 16)
        Me.Label168.TabIndex = 74
        Me.Label168.Text = "Es necesario tener el modulo multiidioma instalado"
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox15.Location = New System.Drawing.Point(64, 34)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(195, 19)
        Me.CheckBox15.TabIndex = 73
        Me.CheckBox15.Text = "Activar subida de otros idiomas"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.Button110)
        Me.GroupBox46.Controls.Add(Me.Button106)
        Me.GroupBox46.Controls.Add(Me.ComboBox56)
        Me.GroupBox46.Controls.Add(Me.Button107)
        Me.GroupBox46.Controls.Add(Me.DataGridView14)
        Me.GroupBox46.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox46.ForeColor = System.Drawing.Color.Black
        Me.GroupBox46.Location = New System.Drawing.Point(163, 146)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(623, 356)
        Me.GroupBox46.TabIndex = 0
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "Relación de otros  idiomas de EuroWin-Prestahop (subirán los relacionados) "
        '
        'Button110
        '
        Me.Button110.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button110.Location = New System.Drawing.Point(44, 279)
        Me.Button110.Name = "Button110"
        Me.Button110.Size = New System.Drawing.Size(159, 34)
        Me.Button110.TabIndex = 5
        Me.Button110.Text = "Dessignar de la linea"
        Me.Button110.UseVisualStyleBackColor = True
        '
        'Button106
        '
        Me.Button106.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button106.Location = New System.Drawing.Point(389, 238)
        Me.Button106.Name = "Button106"
        Me.Button106.Size = New System.Drawing.Size(175, 24)
        Me.Button106.TabIndex = 2
        Me.Button106.Text = "Descargar idiomas de la Web"
        Me.Button106.UseVisualStyleBackColor = True
        '
        'ComboBox56
        '
        Me.ComboBox56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox56.FormattingEnabled = True
        Me.ComboBox56.Location = New System.Drawing.Point(44, 239)
        Me.ComboBox56.Name = "ComboBox56"
        Me.ComboBox56.Size = New System.Drawing.Size(338, 24)
        Me.ComboBox56.TabIndex = 4
        '
        'Button107
        '
        Me.Button107.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button107.Location = New System.Drawing.Point(223, 279)
        Me.Button107.Name = "Button107"
        Me.Button107.Size = New System.Drawing.Size(159, 34)
        Me.Button107.TabIndex = 3
        Me.Button107.Text = "Asignar a la linea"
        Me.Button107.UseVisualStyleBackColor = True
        '
        'DataGridView14
        '
        Me.DataGridView14.AllowUserToAddRows = False
        Me.DataGridView14.AllowUserToDeleteRows = False
        Me.DataGridView14.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView14.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView14.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView14.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoIdioma, Me.NombreIdioma, Me.Id_lang_Tabla, Me.Name_lang_tabla})
        Me.DataGridView14.Location = New System.Drawing.Point(44, 50)
        Me.DataGridView14.MultiSelect = False
        Me.DataGridView14.Name = "DataGridView14"
        Me.DataGridView14.RowHeadersWidth = 15
        Me.DataGridView14.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView14.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView14.Size = New System.Drawing.Size(520, 158)
        Me.DataGridView14.TabIndex = 0
        '
        'CodigoIdioma
        '
        Me.CodigoIdioma.DataPropertyName = "Codigo"
        Me.CodigoIdioma.HeaderText = "Código"
        Me.CodigoIdioma.Name = "CodigoIdioma"
        Me.CodigoIdioma.ReadOnly = True
        Me.CodigoIdioma.Width = 50
        '
        'NombreIdioma
        '
        Me.NombreIdioma.DataPropertyName = "Nombre"
        Me.NombreIdioma.HeaderText = "Nombre"
        Me.NombreIdioma.Name = "NombreIdioma"
        Me.NombreIdioma.ReadOnly = True
        Me.NombreIdioma.Width = 195
        '
        'Id_lang_Tabla
        '
        Me.Id_lang_Tabla.DataPropertyName = "Id_lang_tabla"
        Me.Id_lang_Tabla.HeaderText = "Id_lang"
        Me.Id_lang_Tabla.Name = "Id_lang_Tabla"
        Me.Id_lang_Tabla.Width = 50
        '
        'Name_lang_tabla
        '
        Me.Name_lang_tabla.DataPropertyName = "Name_lang_tabla"
        Me.Name_lang_tabla.HeaderText = "Nombre Prestashop"
        Me.Name_lang_tabla.Name = "Name_lang_tabla"
        Me.Name_lang_tabla.Width = 195
        '
        'TabPageCron
        '
        Me.TabPageCron.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageCron.Controls.Add(Me.Label195)
        Me.TabPageCron.Controls.Add(Me.Button130)
        Me.TabPageCron.Controls.Add(Me.Button111)
        Me.TabPageCron.Controls.Add(Me.GroupBox51)
        Me.TabPageCron.Controls.Add(Me.Button109)
        Me.TabPageCron.Location = New System.Drawing.Point(4, 25)
        Me.TabPageCron.Name = "TabPageCron"
        Me.TabPageCron.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCron.Size = New System.Drawing.Size(949, 546)
        Me.TabPageCron.TabIndex = 8
        Me.TabPageCron.Text = "Tareas"
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label195.Location = New System.Drawing.Point(44, 494)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(258, 15)
        Me.Label195.TabIndex = 1
        Me.Label195.Text = "ADMITE COMODINES #GESTION#, #COMUNES#"
        '
        'Button130
        '
        Me.Button130.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button130.Location = New System.Drawing.Point(489, 489)
        Me.Button130.Name = "Button130"
        Me.Button130.Size = New System.Drawing.Size(102, 23)
        Me.Button130.TabIndex = 3
        Me.Button130.Text = "Añadir Cron"
        Me.Button130.UseVisualStyleBackColor = True
        '
        'Button111
        '
        Me.Button111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button111.Location = New System.Drawing.Point(597, 489)
        Me.Button111.Name = "Button111"
        Me.Button111.Size = New System.Drawing.Size(102, 23)
        Me.Button111.TabIndex = 2
        Me.Button111.Text = "Borrar Cron"
        Me.Button111.UseVisualStyleBackColor = True
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.DataGridView16)
        Me.GroupBox51.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox51.ForeColor = System.Drawing.Color.Black
        Me.GroupBox51.Location = New System.Drawing.Point(44, 13)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(847, 466)
        Me.GroupBox51.TabIndex = 0
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "Tareas Cron que se ejecutarán en el proceso configurado"
        '
        'DataGridView16
        '
        Me.DataGridView16.AllowUserToAddRows = False
        Me.DataGridView16.AllowUserToDeleteRows = False
        Me.DataGridView16.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView16.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView16.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView16.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCron, Me.NombreCron, Me.MomentoCron, Me.TipoCron, Me.InstruccionCron})
        Me.DataGridView16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView16.Location = New System.Drawing.Point(3, 20)
        Me.DataGridView16.Name = "DataGridView16"
        Me.DataGridView16.RowHeadersWidth = 20
        Me.DataGridView16.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView16.Size = New System.Drawing.Size(841, 443)
        Me.DataGridView16.TabIndex = 0
        '
        'IdCron
        '
        Me.IdCron.DataPropertyName = "id"
        Me.IdCron.HeaderText = "IdCron"
        Me.IdCron.Name = "IdCron"
        Me.IdCron.Visible = False
        '
        'NombreCron
        '
        Me.NombreCron.DataPropertyName = "Nombre"
        Me.NombreCron.HeaderText = "Nombre Tarea"
        Me.NombreCron.Name = "NombreCron"
        Me.NombreCron.Width = 130
        '
        'MomentoCron
        '
        Me.MomentoCron.DataPropertyName = "Momento"
        Me.MomentoCron.HeaderText = "Momento Cron"
        Me.MomentoCron.Name = "MomentoCron"
        Me.MomentoCron.Width = 120
        '
        'TipoCron
        '
        Me.TipoCron.DataPropertyName = "Tipo"
        Me.TipoCron.HeaderText = "Tipo Cron"
        Me.TipoCron.Name = "TipoCron"
        '
        'InstruccionCron
        '
        Me.InstruccionCron.DataPropertyName = "Instruccion"
        Me.InstruccionCron.HeaderText = "Instruccion"
        Me.InstruccionCron.Name = "InstruccionCron"
        Me.InstruccionCron.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.InstruccionCron.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.InstruccionCron.Width = 460
        '
        'Button109
        '
        Me.Button109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button109.Location = New System.Drawing.Point(705, 489)
        Me.Button109.Name = "Button109"
        Me.Button109.Size = New System.Drawing.Size(186, 23)
        Me.Button109.TabIndex = 1
        Me.Button109.Text = "Ejecutar Cron seleccionado"
        Me.Button109.UseVisualStyleBackColor = True
        '
        'TabPageExportacion
        '
        Me.TabPageExportacion.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageExportacion.Controls.Add(Me.ComboBox63)
        Me.TabPageExportacion.Controls.Add(Me.Label196)
        Me.TabPageExportacion.Controls.Add(Me.ListBox8)
        Me.TabPageExportacion.Controls.Add(Me.Button131)
        Me.TabPageExportacion.Controls.Add(Me.Button128)
        Me.TabPageExportacion.Controls.Add(Me.GroupBox13)
        Me.TabPageExportacion.Controls.Add(Me.Button129)
        Me.TabPageExportacion.Location = New System.Drawing.Point(4, 25)
        Me.TabPageExportacion.Name = "TabPageExportacion"
        Me.TabPageExportacion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageExportacion.Size = New System.Drawing.Size(949, 546)
        Me.TabPageExportacion.TabIndex = 12
        Me.TabPageExportacion.Text = "Exportación"
        '
        'ComboBox63
        '
        Me.ComboBox63.FormattingEnabled = True
        Me.ComboBox63.Items.AddRange(New Object() {"Listado en blanco", "Catalogo de la web tipo Reskyt"})
        Me.ComboBox63.Location = New System.Drawing.Point(45, 483)
        Me.ComboBox63.Name = "ComboBox63"
        Me.ComboBox63.Size = New System.Drawing.Size(300, 23)
        Me.ComboBox63.TabIndex = 6
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label196.Location = New System.Drawing.Point(250, 520)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(258, 15)
        Me.Label196.TabIndex = 5
        Me.Label196.Text = "ADMITE COMODINES #GESTION#, #COMUNES#"
        '
        'ListBox8
        '
        Me.ListBox8.FormattingEnabled = True
        Me.ListBox8.ItemHeight = 15
        Me.ListBox8.Location = New System.Drawing.Point(525, 509)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(371, 4)
        Me.ListBox8.TabIndex = 4
        '
        'Button131
        '
        Me.Button131.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button131.Location = New System.Drawing.Point(347, 481)
        Me.Button131.Name = "Button131"
        Me.Button131.Size = New System.Drawing.Size(158, 23)
        Me.Button131.TabIndex = 3
        Me.Button131.Text = "Añadir Listado"
        Me.Button131.UseVisualStyleBackColor = True
        '
        'Button128
        '
        Me.Button128.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button128.Location = New System.Drawing.Point(518, 481)
        Me.Button128.Name = "Button128"
        Me.Button128.Size = New System.Drawing.Size(185, 23)
        Me.Button128.TabIndex = 2
        Me.Button128.Text = "Borrar Listado"
        Me.Button128.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TextBox98)
        Me.GroupBox13.Controls.Add(Me.Label188)
        Me.GroupBox13.Controls.Add(Me.DataGridView22)
        Me.GroupBox13.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.Color.Black
        Me.GroupBox13.Location = New System.Drawing.Point(44, 7)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(860, 474)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Listados que se exportarán desde SqlServer local o MySql remoto"
        '
        'TextBox98
        '
        Me.TextBox98.Location = New System.Drawing.Point(9, 448)
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.ReadOnly = True
        Me.TextBox98.Size = New System.Drawing.Size(845, 24)
        Me.TextBox98.TabIndex = 1
        Me.TextBox98.Text = "http://descargas.example/actualizaciones/obnovo/ObnoVo.application?grupo=0&tienda=" &
    "0&opcion=listado"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(6, 432)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(174, 16)
        Me.Label188.TabIndex = 2
        Me.Label188.Text = "Copiar para tarea programada"
        '
        'DataGridView22
        '
        Me.DataGridView22.AllowUserToAddRows = False
        Me.DataGridView22.AllowUserToDeleteRows = False
        Me.DataGridView22.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView22.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView22.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView22.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdListado, Me.NombreListado, Me.MomentoListado, Me.TipoListado, Me.TipoArchivo, Me.DireccionListado, Me.UsuarioListado, Me.ContrasenaListado, Me.TitulosListado, Me.InstruccionListado})
        Me.DataGridView22.Dock = System.Windows.Forms.DockStyle.Top
        Me.DataGridView22.Location = New System.Drawing.Point(3, 20)
        Me.DataGridView22.Name = "DataGridView22"
        Me.DataGridView22.RowHeadersWidth = 20
        Me.DataGridView22.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView22.Size = New System.Drawing.Size(854, 400)
        Me.DataGridView22.TabIndex = 0
        '
        'IdListado
        '
        Me.IdListado.DataPropertyName = "id"
        Me.IdListado.HeaderText = "Id"
        Me.IdListado.Name = "IdListado"
        Me.IdListado.Width = 30
        '
        'NombreListado
        '
        Me.NombreListado.DataPropertyName = "Nombre"
        Me.NombreListado.HeaderText = "Nombre_Listado"
        Me.NombreListado.Name = "NombreListado"
        '
        'MomentoListado
        '
        Me.MomentoListado.DataPropertyName = "Momento"
        Me.MomentoListado.HeaderText = "Momento Listado"
        Me.MomentoListado.Name = "MomentoListado"
        Me.MomentoListado.Width = 120
        '
        'TipoListado
        '
        Me.TipoListado.DataPropertyName = "Tipo"
        Me.TipoListado.HeaderText = "Tipo Listado"
        Me.TipoListado.Name = "TipoListado"
        Me.TipoListado.Width = 130
        '
        'TipoArchivo
        '
        Me.TipoArchivo.DataPropertyName = "TipoArchivo"
        Me.TipoArchivo.HeaderText = "TipoA."
        Me.TipoArchivo.Name = "TipoArchivo"
        Me.TipoArchivo.Width = 50
        '
        'DireccionListado
        '
        Me.DireccionListado.DataPropertyName = "Direccion"
        Me.DireccionListado.HeaderText = "Dirección_completa"
        Me.DireccionListado.Name = "DireccionListado"
        Me.DireccionListado.ToolTipText = "En la FTP, Incluyendo el nombre del archivo"
        Me.DireccionListado.Width = 110
        '
        'UsuarioListado
        '
        Me.UsuarioListado.DataPropertyName = "Usuario"
        Me.UsuarioListado.HeaderText = "Usuario"
        Me.UsuarioListado.Name = "UsuarioListado"
        Me.UsuarioListado.Width = 65
        '
        'ContrasenaListado
        '
        Me.ContrasenaListado.DataPropertyName = "Contrasena"
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ContrasenaListado.DefaultCellStyle = DataGridViewCellStyle16
        Me.ContrasenaListado.HeaderText = "Contraseña"
        Me.ContrasenaListado.Name = "ContrasenaListado"
        Me.ContrasenaListado.Width = 65
        '
        'TitulosListado
        '
        Me.TitulosListado.DataPropertyName = "TitulosListado"
        Me.TitulosListado.HeaderText = "Tit."
        Me.TitulosListado.Name = "TitulosListado"
        Me.TitulosListado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TitulosListado.ToolTipText = "¿Exportar titulos?"
        Me.TitulosListado.Width = 30
        '
        'InstruccionListado
        '
        Me.InstruccionListado.DataPropertyName = "Instruccion"
        Me.InstruccionListado.HeaderText = "Instruccion"
        Me.InstruccionListado.MaxInputLength = 327670
        Me.InstruccionListado.Name = "InstruccionListado"
        Me.InstruccionListado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.InstruccionListado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.InstruccionListado.Width = 260
        '
        'Button129
        '
        Me.Button129.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button129.Location = New System.Drawing.Point(716, 481)
        Me.Button129.Name = "Button129"
        Me.Button129.Size = New System.Drawing.Size(186, 23)
        Me.Button129.TabIndex = 1
        Me.Button129.Text = "Ejecutar Listado seleccionado"
        Me.Button129.UseVisualStyleBackColor = True
        '
        'TabPageProgramacion
        '
        Me.TabPageProgramacion.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageProgramacion.Controls.Add(Me.Label_SubirFacturas)
        Me.TabPageProgramacion.Controls.Add(Me.ComboBox66)
        Me.TabPageProgramacion.Controls.Add(Me.Label52)
        Me.TabPageProgramacion.Controls.Add(Me.Label_SubirStock)
        Me.TabPageProgramacion.Controls.Add(Me.Label_SubirPedidos)
        Me.TabPageProgramacion.Controls.Add(Me.Label_SubirPvp)
        Me.TabPageProgramacion.Controls.Add(Me.Label_SubirTodo)
        Me.TabPageProgramacion.Controls.Add(Me.Label170)
        Me.TabPageProgramacion.Controls.Add(Me.ComboBox44)
        Me.TabPageProgramacion.Controls.Add(Me.Label117)
        Me.TabPageProgramacion.Controls.Add(Me.ComboBox43)
        Me.TabPageProgramacion.Controls.Add(Me.Label51)
        Me.TabPageProgramacion.Controls.Add(Me.Label116)
        Me.TabPageProgramacion.Controls.Add(Me.ComboBox12)
        Me.TabPageProgramacion.Controls.Add(Me.ComboBox40)
        Me.TabPageProgramacion.Controls.Add(Me.Label44)
        Me.TabPageProgramacion.Location = New System.Drawing.Point(4, 25)
        Me.TabPageProgramacion.Name = "TabPageProgramacion"
        Me.TabPageProgramacion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageProgramacion.Size = New System.Drawing.Size(949, 546)
        Me.TabPageProgramacion.TabIndex = 9
        Me.TabPageProgramacion.Text = "Programación"
        '
        'Label_SubirFacturas
        '
        Me.Label_SubirFacturas.AutoSize = True
        Me.Label_SubirFacturas.Location = New System.Drawing.Point(259, 279)
        Me.Label_SubirFacturas.Name = "Label_SubirFacturas"
        Me.Label_SubirFacturas.Size = New System.Drawing.Size(45, 15)
        Me.Label_SubirFacturas.TabIndex = 96
        Me.Label_SubirFacturas.Text = "Label52"
        Me.ToolTip1.SetToolTip(Me.Label_SubirFacturas, "DobleClick para copiar el texto")
        '
        'ComboBox66
        '
        Me.ComboBox66.DisplayMember = "nombre"
        Me.ComboBox66.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox66.FormattingEnabled = True
        Me.ComboBox66.Items.AddRange(New Object() {"0", "10", "20", "30", "45", "60", "75", "90", "120", "180", "240", "300", "600", "720"})
        Me.ComboBox66.Location = New System.Drawing.Point(161, 276)
        Me.ComboBox66.Name = "ComboBox66"
        Me.ComboBox66.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox66.TabIndex = 94
        Me.ComboBox66.ValueMember = "codigo"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(17, 279)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(135, 15)
        Me.Label52.TabIndex = 95
        Me.Label52.Text = "Sincronizar facturas cada:"
        '
        'Label_SubirStock
        '
        Me.Label_SubirStock.AutoSize = True
        Me.Label_SubirStock.Location = New System.Drawing.Point(259, 126)
        Me.Label_SubirStock.Name = "Label_SubirStock"
        Me.Label_SubirStock.Size = New System.Drawing.Size(45, 15)
        Me.Label_SubirStock.TabIndex = 91
        Me.Label_SubirStock.Text = "Label50"
        Me.ToolTip1.SetToolTip(Me.Label_SubirStock, "DobleClick para copiar el texto")
        '
        'Label_SubirPedidos
        '
        Me.Label_SubirPedidos.AutoSize = True
        Me.Label_SubirPedidos.Location = New System.Drawing.Point(259, 230)
        Me.Label_SubirPedidos.Name = "Label_SubirPedidos"
        Me.Label_SubirPedidos.Size = New System.Drawing.Size(45, 15)
        Me.Label_SubirPedidos.TabIndex = 93
        Me.Label_SubirPedidos.Text = "Label52"
        Me.ToolTip1.SetToolTip(Me.Label_SubirPedidos, "DobleClick para copiar el texto")
        '
        'Label_SubirPvp
        '
        Me.Label_SubirPvp.AutoSize = True
        Me.Label_SubirPvp.Location = New System.Drawing.Point(259, 177)
        Me.Label_SubirPvp.Name = "Label_SubirPvp"
        Me.Label_SubirPvp.Size = New System.Drawing.Size(45, 15)
        Me.Label_SubirPvp.TabIndex = 92
        Me.Label_SubirPvp.Text = "Label50"
        Me.ToolTip1.SetToolTip(Me.Label_SubirPvp, "DobleClick para copiar el texto")
        '
        'Label_SubirTodo
        '
        Me.Label_SubirTodo.AutoSize = True
        Me.Label_SubirTodo.Location = New System.Drawing.Point(259, 75)
        Me.Label_SubirTodo.Name = "Label_SubirTodo"
        Me.Label_SubirTodo.Size = New System.Drawing.Size(45, 15)
        Me.Label_SubirTodo.TabIndex = 90
        Me.Label_SubirTodo.Text = "Label50"
        Me.ToolTip1.SetToolTip(Me.Label_SubirTodo, "DobleClick para copiar el texto")
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.ForeColor = System.Drawing.Color.Black
        Me.Label170.Location = New System.Drawing.Point(158, 45)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(211, 15)
        Me.Label170.TabIndex = 80
        Me.Label170.Text = "Programación de tareas en minutos"
        '
        'ComboBox44
        '
        Me.ComboBox44.DisplayMember = "nombre"
        Me.ComboBox44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox44.FormattingEnabled = True
        Me.ComboBox44.Items.AddRange(New Object() {"0", "120", "180", "240", "300", "600", "720"})
        Me.ComboBox44.Location = New System.Drawing.Point(161, 74)
        Me.ComboBox44.Name = "ComboBox44"
        Me.ComboBox44.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox44.TabIndex = 78
        Me.ComboBox44.ValueMember = "codigo"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label117.Location = New System.Drawing.Point(33, 77)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(116, 15)
        Me.Label117.TabIndex = 79
        Me.Label117.Text = "Sincronizar todo cada:"
        '
        'ComboBox43
        '
        Me.ComboBox43.DisplayMember = "nombre"
        Me.ComboBox43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox43.FormattingEnabled = True
        Me.ComboBox43.Items.AddRange(New Object() {"0", "60", "75", "90", "120", "180", "240", "300", "600", "720"})
        Me.ComboBox43.Location = New System.Drawing.Point(161, 176)
        Me.ComboBox43.Name = "ComboBox43"
        Me.ComboBox43.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox43.TabIndex = 76
        Me.ComboBox43.ValueMember = "codigo"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(28, 128)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(122, 15)
        Me.Label51.TabIndex = 63
        Me.Label51.Text = "Sincronizar stock cada:"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label116.Location = New System.Drawing.Point(28, 179)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(122, 15)
        Me.Label116.TabIndex = 77
        Me.Label116.Text = "Sincronizar Pvp's cada:"
        '
        'ComboBox12
        '
        Me.ComboBox12.DisplayMember = "nombre"
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"0", "60", "75", "90", "120", "180", "240", "300", "600", "720"})
        Me.ComboBox12.Location = New System.Drawing.Point(161, 125)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox12.TabIndex = 62
        Me.ComboBox12.ValueMember = "codigo"
        '
        'ComboBox40
        '
        Me.ComboBox40.DisplayMember = "nombre"
        Me.ComboBox40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox40.FormattingEnabled = True
        Me.ComboBox40.Items.AddRange(New Object() {"0", "5", "10", "15", "30", "45", "60", "75", "90", "120", "180", "240", "300", "600", "720"})
        Me.ComboBox40.Location = New System.Drawing.Point(161, 227)
        Me.ComboBox40.Name = "ComboBox40"
        Me.ComboBox40.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox40.TabIndex = 74
        Me.ComboBox40.ValueMember = "codigo"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(17, 230)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(133, 15)
        Me.Label44.TabIndex = 75
        Me.Label44.Text = "Sincronizar pedidos cada:"
        '
        'TabPageImagenes
        '
        Me.TabPageImagenes.Controls.Add(Me.GroupBox12)
        Me.TabPageImagenes.Controls.Add(Me.GroupBox38)
        Me.TabPageImagenes.Controls.Add(Me.GroupBox37)
        Me.TabPageImagenes.Controls.Add(Me.GroupBox36)
        Me.TabPageImagenes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TabPageImagenes.Location = New System.Drawing.Point(4, 25)
        Me.TabPageImagenes.Name = "TabPageImagenes"
        Me.TabPageImagenes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageImagenes.Size = New System.Drawing.Size(949, 546)
        Me.TabPageImagenes.TabIndex = 6
        Me.TabPageImagenes.Text = "Imagenes"
        Me.TabPageImagenes.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label181)
        Me.GroupBox12.Controls.Add(Me.TextBox93)
        Me.GroupBox12.Controls.Add(Me.Button127)
        Me.GroupBox12.Controls.Add(Me.Button126)
        Me.GroupBox12.Controls.Add(Me.TextBox92)
        Me.GroupBox12.Controls.Add(Me.PictureBox23)
        Me.GroupBox12.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox12.Location = New System.Drawing.Point(99, 89)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(578, 102)
        Me.GroupBox12.TabIndex = 74
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Logo principal de la tienda.(examina para establecer el logo a subir)"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(23, 52)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(310, 15)
        Me.Label181.TabIndex = 5
        Me.Label181.Text = "Ruta URL del archivo en la FTP (relativa). Si no, ""/img/logo.jpg"""
        '
        'TextBox93
        '
        Me.TextBox93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox93.Location = New System.Drawing.Point(23, 66)
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(327, 22)
        Me.TextBox93.TabIndex = 4
        '
        'Button127
        '
        Me.Button127.Enabled = False
        Me.Button127.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button127.Location = New System.Drawing.Point(358, 63)
        Me.Button127.Name = "Button127"
        Me.Button127.Size = New System.Drawing.Size(72, 25)
        Me.Button127.TabIndex = 3
        Me.Button127.Text = "Subir ahora"
        Me.Button127.UseVisualStyleBackColor = True
        '
        'Button126
        '
        Me.Button126.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button126.Location = New System.Drawing.Point(358, 21)
        Me.Button126.Name = "Button126"
        Me.Button126.Size = New System.Drawing.Size(72, 25)
        Me.Button126.TabIndex = 2
        Me.Button126.Text = "Examinar"
        Me.Button126.UseVisualStyleBackColor = True
        '
        'TextBox92
        '
        Me.TextBox92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox92.Location = New System.Drawing.Point(23, 22)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.ReadOnly = True
        Me.TextBox92.Size = New System.Drawing.Size(328, 22)
        Me.TextBox92.TabIndex = 1
        '
        'PictureBox23
        '
        Me.PictureBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox23.Location = New System.Drawing.Point(462, 20)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(91, 70)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox23.TabIndex = 0
        Me.PictureBox23.TabStop = False
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.Button99)
        Me.GroupBox38.Controls.Add(Me.TextBox66)
        Me.GroupBox38.Controls.Add(Me.PictureBox14)
        Me.GroupBox38.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox38.Location = New System.Drawing.Point(99, 405)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(578, 106)
        Me.GroupBox38.TabIndex = 2
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Imagen no disponible de marca"
        '
        'Button99
        '
        Me.Button99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button99.Location = New System.Drawing.Point(358, 62)
        Me.Button99.Name = "Button99"
        Me.Button99.Size = New System.Drawing.Size(69, 25)
        Me.Button99.TabIndex = 2
        Me.Button99.Text = "Examinar"
        Me.Button99.UseVisualStyleBackColor = True
        '
        'TextBox66
        '
        Me.TextBox66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox66.Location = New System.Drawing.Point(24, 23)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.ReadOnly = True
        Me.TextBox66.Size = New System.Drawing.Size(403, 22)
        Me.TextBox66.TabIndex = 1
        '
        'PictureBox14
        '
        Me.PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox14.Location = New System.Drawing.Point(462, 21)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(91, 70)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox14.TabIndex = 0
        Me.PictureBox14.TabStop = False
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.Button98)
        Me.GroupBox37.Controls.Add(Me.TextBox65)
        Me.GroupBox37.Controls.Add(Me.PictureBox13)
        Me.GroupBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox37.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox37.Location = New System.Drawing.Point(99, 297)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(578, 106)
        Me.GroupBox37.TabIndex = 1
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Imagen no disponible de categoria"
        '
        'Button98
        '
        Me.Button98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button98.Location = New System.Drawing.Point(358, 62)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(69, 25)
        Me.Button98.TabIndex = 2
        Me.Button98.Text = "Examinar"
        Me.Button98.UseVisualStyleBackColor = True
        '
        'TextBox65
        '
        Me.TextBox65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox65.Location = New System.Drawing.Point(24, 23)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.ReadOnly = True
        Me.TextBox65.Size = New System.Drawing.Size(403, 20)
        Me.TextBox65.TabIndex = 1
        '
        'PictureBox13
        '
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox13.Location = New System.Drawing.Point(462, 21)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(91, 70)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox13.TabIndex = 0
        Me.PictureBox13.TabStop = False
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Button97)
        Me.GroupBox36.Controls.Add(Me.TextBox64)
        Me.GroupBox36.Controls.Add(Me.PictureBox9)
        Me.GroupBox36.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox36.Location = New System.Drawing.Point(99, 193)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(578, 102)
        Me.GroupBox36.TabIndex = 0
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Imagen no disponible de producto"
        '
        'Button97
        '
        Me.Button97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button97.Location = New System.Drawing.Point(358, 61)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(69, 25)
        Me.Button97.TabIndex = 2
        Me.Button97.Text = "Examinar"
        Me.Button97.UseVisualStyleBackColor = True
        '
        'TextBox64
        '
        Me.TextBox64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox64.Location = New System.Drawing.Point(24, 22)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.ReadOnly = True
        Me.TextBox64.Size = New System.Drawing.Size(403, 22)
        Me.TextBox64.TabIndex = 1
        '
        'PictureBox9
        '
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.Location = New System.Drawing.Point(462, 20)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(91, 70)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 0
        Me.PictureBox9.TabStop = False
        '
        'TabPageOpciones
        '
        Me.TabPageOpciones.AutoScroll = True
        Me.TabPageOpciones.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabPageOpciones.Controls.Add(Me.ck_DesactivarSEO)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox77)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox13)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox74)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox71)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox64)
        Me.TabPageOpciones.Controls.Add(Me.Button65)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox3)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox22)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox57)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox21)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox20)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox23)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox43)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox19)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox8)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox4)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox12)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox33)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox24)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox10)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox18)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox31)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox17)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox6)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox25)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox29)
        Me.TabPageOpciones.Controls.Add(Me.CheckBox16)
        Me.TabPageOpciones.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TabPageOpciones.Location = New System.Drawing.Point(4, 25)
        Me.TabPageOpciones.Name = "TabPageOpciones"
        Me.TabPageOpciones.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOpciones.Size = New System.Drawing.Size(949, 546)
        Me.TabPageOpciones.TabIndex = 1
        Me.TabPageOpciones.Text = "Parámetros"
        '
        'ck_DesactivarSEO
        '
        Me.ck_DesactivarSEO.AutoSize = True
        Me.ck_DesactivarSEO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_DesactivarSEO.Location = New System.Drawing.Point(6, 875)
        Me.ck_DesactivarSEO.Name = "ck_DesactivarSEO"
        Me.ck_DesactivarSEO.Size = New System.Drawing.Size(450, 19)
        Me.ck_DesactivarSEO.TabIndex = 81
        Me.ck_DesactivarSEO.Tag = "DesactivarSEO"
        Me.ck_DesactivarSEO.Text = "Desactivar creación automática de Meta Keywords, Description y Title desde Europr" &
    "est"
        Me.ToolTip1.SetToolTip(Me.ck_DesactivarSEO, "DesactivarSEO")
        Me.ck_DesactivarSEO.UseVisualStyleBackColor = True
        '
        'CheckBox77
        '
        Me.CheckBox77.AutoSize = True
        Me.CheckBox77.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox77.Location = New System.Drawing.Point(6, 826)
        Me.CheckBox77.Name = "CheckBox77"
        Me.CheckBox77.Size = New System.Drawing.Size(346, 34)
        Me.CheckBox77.TabIndex = 79
        Me.CheckBox77.Tag = "EscandallosCero"
        Me.CheckBox77.Text = "Importar escandallos como atributos agrupados por subfamilia" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " ( de los articulos " &
    "con campo adicional ""Artículo montaje"" marcado)"
        Me.ToolTip1.SetToolTip(Me.CheckBox77, resources.GetString("CheckBox77.ToolTip"))
        Me.CheckBox77.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox13.Location = New System.Drawing.Point(6, 791)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(289, 19)
        Me.CheckBox13.TabIndex = 78
        Me.CheckBox13.Tag = "ImportarPeso"
        Me.CheckBox13.Text = "Importar el peso del producto al descargar los pedidos"
        Me.ToolTip1.SetToolTip(Me.CheckBox13, "ImportarPeso")
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox74
        '
        Me.CheckBox74.AutoSize = True
        Me.CheckBox74.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox74.Location = New System.Drawing.Point(6, 750)
        Me.CheckBox74.Name = "CheckBox74"
        Me.CheckBox74.Size = New System.Drawing.Size(278, 19)
        Me.CheckBox74.TabIndex = 76
        Me.CheckBox74.Tag = "ComprobarEAN"
        Me.CheckBox74.Text = "Comprobar codigos EAN y calcular digito de control "
        Me.ToolTip1.SetToolTip(Me.CheckBox74, "ComprobarEAN")
        Me.CheckBox74.UseVisualStyleBackColor = True
        '
        'CheckBox71
        '
        Me.CheckBox71.AutoSize = True
        Me.CheckBox71.Checked = True
        Me.CheckBox71.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox71.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox71.Location = New System.Drawing.Point(6, 706)
        Me.CheckBox71.Name = "CheckBox71"
        Me.CheckBox71.Size = New System.Drawing.Size(240, 19)
        Me.CheckBox71.TabIndex = 75
        Me.CheckBox71.Tag = "ReindexarPal"
        Me.CheckBox71.Text = "Forzar indexación de palabras de busqueda"
        Me.ToolTip1.SetToolTip(Me.CheckBox71, "ReindexarPal")
        Me.CheckBox71.UseVisualStyleBackColor = True
        '
        'CheckBox64
        '
        Me.CheckBox64.AutoSize = True
        Me.CheckBox64.Enabled = False
        Me.CheckBox64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox64.Location = New System.Drawing.Point(3, 506)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(484, 17)
        Me.CheckBox64.TabIndex = 72
        Me.CheckBox64.Tag = "TallaColorPrecio"
        Me.CheckBox64.Text = "Permitir subir distintos precios por talla y color (esto desactiva la subida de p" &
    "recios de otras tarifas)"
        Me.ToolTip1.SetToolTip(Me.CheckBox64, "TallaColorPrecio")
        Me.CheckBox64.UseVisualStyleBackColor = True
        '
        'Button65
        '
        Me.Button65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button65.Location = New System.Drawing.Point(280, 623)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(35, 20)
        Me.Button65.TabIndex = 71
        Me.Button65.Text = "..."
        Me.Button65.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox3.Location = New System.Drawing.Point(14, 11)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(200, 17)
        Me.CheckBox3.TabIndex = 8
        Me.CheckBox3.Tag = "NoRestarPedive"
        Me.CheckBox3.Text = "No restar pedidos de venta del stock"
        Me.ToolTip1.SetToolTip(Me.CheckBox3, "NoRestarPedive")
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox22.Location = New System.Drawing.Point(10, 388)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(209, 19)
        Me.CheckBox22.TabIndex = 42
        Me.CheckBox22.Tag = "ForzarSubida"
        Me.CheckBox22.Text = "Forzar subida documentos asociados"
        Me.ToolTip1.SetToolTip(Me.CheckBox22, "ForzarSubida")
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox57
        '
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox57.Location = New System.Drawing.Point(6, 667)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(412, 17)
        Me.CheckBox57.TabIndex = 70
        Me.CheckBox57.Tag = "AmpliDescrip"
        Me.CheckBox57.Text = "Usar ampliacion de definición del articulo como meta-descripción (max 250 carac.)"
        Me.ToolTip1.SetToolTip(Me.CheckBox57, "AmpliDescrip")
        Me.CheckBox57.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox21.Location = New System.Drawing.Point(3, 332)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(349, 17)
        Me.CheckBox21.TabIndex = 49
        Me.CheckBox21.Tag = "ListasCaract"
        Me.CheckBox21.Text = "Logos caracteristicas con listas '<ul><li></li></ul>' en lugar de tablas"
        Me.ToolTip1.SetToolTip(Me.CheckBox21, "ListasCaract")
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Enabled = False
        Me.CheckBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox20.Location = New System.Drawing.Point(3, 288)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(264, 30)
        Me.CheckBox20.TabIndex = 65
        Me.CheckBox20.Tag = "ComparteCaract"
        Me.CheckBox20.Text = "Compartir valor de características entre productos " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "si coinciden (para buscadores po" &
    "r facetas)"
        Me.ToolTip1.SetToolTip(Me.CheckBox20, "ComparteCaract")
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox23.Location = New System.Drawing.Point(3, 361)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(162, 17)
        Me.CheckBox23.TabIndex = 50
        Me.CheckBox23.Tag = "DocumentosAsoci"
        Me.CheckBox23.Text = "Subir documentos asociados"
        Me.ToolTip1.SetToolTip(Me.CheckBox23, "DocumentosAsoci")
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox43.Location = New System.Drawing.Point(6, 626)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(254, 17)
        Me.CheckBox43.TabIndex = 64
        Me.CheckBox43.Tag = "MarcaAgua"
        Me.CheckBox43.Text = "Marca de agua en las imágenes (dominio tienda)"
        Me.ToolTip1.SetToolTip(Me.CheckBox43, "MarcaAgua")
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox19.Location = New System.Drawing.Point(6, 267)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(191, 17)
        Me.CheckBox19.TabIndex = 48
        Me.CheckBox19.Tag = "ImportarCaract"
        Me.CheckBox19.Text = "Importar caractrísticas de producto"
        Me.ToolTip1.SetToolTip(Me.CheckBox19, "ImportarCaract")
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox8.Location = New System.Drawing.Point(10, 118)
        Me.CheckBox8.Name = "CheckBox8"
    End Sub

End Class
