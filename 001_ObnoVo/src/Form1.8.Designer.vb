Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        TextBox47.TabIndex = 3
        TextBox46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        TextBox46.Location = New System.Drawing.Point(79, 68)
        TextBox46.Name = "TextBox46"
        TextBox46.ReadOnly = True
        TextBox46.Size = New System.Drawing.Size(104, 20)
        TextBox46.TabIndex = 2
        ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox25.FormattingEnabled = True
        ComboBox25.Location = New System.Drawing.Point(79, 33)
        ComboBox25.Name = "ComboBox25"
        ComboBox25.Size = New System.Drawing.Size(342, 21)
        ComboBox25.TabIndex = 1
        PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox11.Location = New System.Drawing.Point(445, 33)
        PictureBox11.Name = "PictureBox11"
        PictureBox11.Size = New System.Drawing.Size(113, 89)
        PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        PictureBox11.TabIndex = 0
        PictureBox11.TabStop = False
        TabPage28.Controls.Add(Me.GroupBox35)
        TabPage28.Location = New System.Drawing.Point(4, 22)
        TabPage28.Name = "TabPage28"
        TabPage28.Padding = New System.Windows.Forms.Padding(3)
        TabPage28.Size = New System.Drawing.Size(643, 488)
        TabPage28.TabIndex = 1
        TabPage28.Text = "Otros"
        TabPage28.UseVisualStyleBackColor = True
        GroupBox35.Controls.Add(Me.Button92)
        GroupBox35.Controls.Add(Me.Label110)
        GroupBox35.Controls.Add(Me.Label111)
        GroupBox35.Controls.Add(Me.Label112)
        GroupBox35.Controls.Add(Me.Label113)
        GroupBox35.Controls.Add(Me.Button96)
        GroupBox35.Controls.Add(Me.TextBox61)
        GroupBox35.Controls.Add(Me.TextBox62)
        GroupBox35.Controls.Add(Me.TextBox63)
        GroupBox35.Controls.Add(Me.ComboBox42)
        GroupBox35.Controls.Add(Me.PictureBox8)
        GroupBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox35.ForeColor = System.Drawing.Color.Firebrick
        GroupBox35.Location = New System.Drawing.Point(25, 20)
        GroupBox35.Name = "GroupBox35"
        GroupBox35.Size = New System.Drawing.Size(583, 193)
        GroupBox35.TabIndex = 1
        GroupBox35.TabStop = False
        GroupBox35.Text = "Colores-texturas"
        Button92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Button92.Location = New System.Drawing.Point(190, 64)
        Button92.Name = "Button92"
        Button92.Size = New System.Drawing.Size(60, 22)
        Button92.TabIndex = 10
        Button92.Text = "Guardar"
        Button92.UseVisualStyleBackColor = True
        Label110.AutoSize = True
        Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label110.Location = New System.Drawing.Point(32, 137)
        Label110.Name = "Label110"
        Label110.Size = New System.Drawing.Size(42, 13)
        Label110.TabIndex = 9
        Label110.Text = "Imagen"
        Label111.AutoSize = True
        Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label111.Location = New System.Drawing.Point(32, 103)
        Label111.Name = "Label111"
        Label111.Size = New System.Drawing.Size(44, 13)
        Label111.TabIndex = 8
        Label111.Text = "Nombre"
        Label112.AutoSize = True
        Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label112.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label112.Location = New System.Drawing.Point(32, 69)
        Label112.Name = "Label112"
        Label112.Size = New System.Drawing.Size(40, 13)
        Label112.TabIndex = 7
        Label112.Text = "Código"
        Label113.AutoSize = True
        Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label113.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label113.Location = New System.Drawing.Point(32, 34)
        Label113.Name = "Label113"
        Label113.Size = New System.Drawing.Size(42, 13)
        Label113.TabIndex = 6
        Label113.Text = "Colores"
        Button96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Button96.Location = New System.Drawing.Point(530, 132)
        Button96.Name = "Button96"
        Button96.Size = New System.Drawing.Size(27, 23)
        Button96.TabIndex = 5
        Button96.Text = "..."
        Button96.UseVisualStyleBackColor = True
        TextBox61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        TextBox61.Location = New System.Drawing.Point(80, 134)
        TextBox61.MaxLength = 75
        TextBox61.Name = "TextBox61"
        TextBox61.Size = New System.Drawing.Size(444, 20)
        TextBox61.TabIndex = 4
        TextBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        TextBox62.Location = New System.Drawing.Point(80, 100)
        TextBox62.MaxLength = 50
        TextBox62.Name = "TextBox62"
        TextBox62.Size = New System.Drawing.Size(342, 20)
        TextBox62.TabIndex = 3
        TextBox63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        TextBox63.Location = New System.Drawing.Point(80, 66)
        TextBox63.Name = "TextBox63"
        TextBox63.ReadOnly = True
        TextBox63.Size = New System.Drawing.Size(104, 20)
        TextBox63.TabIndex = 2
        ComboBox42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox42.FormattingEnabled = True
        ComboBox42.Location = New System.Drawing.Point(80, 31)
        ComboBox42.Name = "ComboBox42"
        ComboBox42.Size = New System.Drawing.Size(342, 21)
        ComboBox42.TabIndex = 1
        PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox8.Location = New System.Drawing.Point(444, 31)
        PictureBox8.Name = "PictureBox8"
        PictureBox8.Size = New System.Drawing.Size(113, 89)
        PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        PictureBox8.TabIndex = 0
        PictureBox8.TabStop = False
        TabPage29.BackColor = System.Drawing.Color.Gainsboro
        TabPage29.Controls.Add(Me.GroupBox18)
        TabPage29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        TabPage29.Location = New System.Drawing.Point(4, 22)
        TabPage29.Name = "TabPage29"
        TabPage29.Padding = New System.Windows.Forms.Padding(3)
        TabPage29.Size = New System.Drawing.Size(691, 548)
        TabPage29.TabIndex = 2
        TabPage29.Text = "Localización"
        GroupBox18.Controls.Add(Me.TabControl13)
        GroupBox18.ForeColor = System.Drawing.Color.Firebrick
        GroupBox18.Location = New System.Drawing.Point(21, 6)
        GroupBox18.Name = "GroupBox18"
        GroupBox18.Size = New System.Drawing.Size(634, 520)
        GroupBox18.TabIndex = 1
        GroupBox18.TabStop = False
        GroupBox18.Text = "Busqueda de artículos: familia, subfamilia, marca, carácteristica."
        TabControl13.Controls.Add(Me.TabPage41)
        TabControl13.Location = New System.Drawing.Point(24, 19)
        TabControl13.Name = "TabControl13"
        TabControl13.SelectedIndex = 0
        TabControl13.Size = New System.Drawing.Size(590, 480)
        TabControl13.TabIndex = 21
        TabPage41.Controls.Add(Me.Button67)
        TabPage41.Controls.Add(Me.DataGridView19)
        TabPage41.Controls.Add(Me.TextBox89)
        TabPage41.Controls.Add(Me.Label81)
        TabPage41.Controls.Add(Me.Label83)
        TabPage41.Controls.Add(Me.Label64)
        TabPage41.Controls.Add(Me.Label82)
        TabPage41.Controls.Add(Me.Button56)
        TabPage41.Controls.Add(Me.ComboBox21)
        TabPage41.Controls.Add(Me.Label80)
        TabPage41.Controls.Add(Me.ComboBox24)
        TabPage41.Controls.Add(Me.ComboBox22)
        TabPage41.Controls.Add(Me.ComboBox23)
        TabPage41.Controls.Add(Me.Label69)
        TabPage41.Controls.Add(Me.Button55)
        TabPage41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        TabPage41.Location = New System.Drawing.Point(4, 22)
        TabPage41.Name = "TabPage41"
        TabPage41.Padding = New System.Windows.Forms.Padding(3)
        TabPage41.Size = New System.Drawing.Size(582, 454)
        TabPage41.TabIndex = 0
        TabPage41.Text = "Opciones"
        TabPage41.UseVisualStyleBackColor = True
        Button67.BackColor = System.Drawing.Color.NavajoWhite
        Button67.Location = New System.Drawing.Point(133, 408)
        Button67.Name = "Button67"
        Button67.Size = New System.Drawing.Size(297, 26)
        Button67.TabIndex = 23
        Button67.Text = "Mostrar y ubicar en su categoría"
        Button67.UseVisualStyleBackColor = False
        DataGridView19.AllowUserToAddRows = False
        DataGridView19.AllowUserToDeleteRows = False
        DataGridView19.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView19.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridView19.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView19.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BuscarCodigo, Me.BuscarNombre, Me.BuscarFamilia, Me.BuscarSubfamilia, Me.BuscarCaracteristica, Me.BuscarMarca, Me.BuscarCodigoFam, Me.BuscarCodigoSub, Me.BuscarCodigoMar, Me.BuscarCodigoCar})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridView19.DefaultCellStyle = DataGridViewCellStyle4
        DataGridView19.Location = New System.Drawing.Point(46, 59)
        DataGridView19.MultiSelect = False
        DataGridView19.Name = "DataGridView19"
        DataGridView19.ReadOnly = True
        DataGridView19.RowHeadersWidth = 10
        DataGridView19.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        DataGridView19.Size = New System.Drawing.Size(480, 191)
        DataGridView19.TabIndex = 22
        BuscarCodigo.DataPropertyName = "Codigo"
        BuscarCodigo.HeaderText = "BuscarCodigo"
        BuscarCodigo.Name = "BuscarCodigo"
        BuscarCodigo.ReadOnly = True
        BuscarNombre.DataPropertyName = "Nombre"
        BuscarNombre.HeaderText = "BuscarNombre"
        BuscarNombre.Name = "BuscarNombre"
        BuscarNombre.ReadOnly = True
        BuscarNombre.Width = 274
        BuscarFamilia.DataPropertyName = "NombreFamilia"
        BuscarFamilia.HeaderText = "BuscarFamilia"
        BuscarFamilia.Name = "BuscarFamilia"
        BuscarFamilia.ReadOnly = True
        BuscarSubfamilia.DataPropertyName = "NombreSubfamilia"
        BuscarSubfamilia.HeaderText = "BuscarSubfamilia"
        BuscarSubfamilia.Name = "BuscarSubfamilia"
        BuscarSubfamilia.ReadOnly = True
        BuscarCaracteristica.DataPropertyName = "NombreCaracteristica"
        BuscarCaracteristica.HeaderText = "BuscarCaracteristica"
        BuscarCaracteristica.Name = "BuscarCaracteristica"
        BuscarCaracteristica.ReadOnly = True
        BuscarMarca.DataPropertyName = "NombreMarca"
        BuscarMarca.HeaderText = "BuscarMarca"
        BuscarMarca.Name = "BuscarMarca"
        BuscarMarca.ReadOnly = True
        BuscarCodigoFam.DataPropertyName = "CodigoFam"
        BuscarCodigoFam.HeaderText = "BuscarCodigoFam"
        BuscarCodigoFam.Name = "BuscarCodigoFam"
        BuscarCodigoFam.ReadOnly = True
        BuscarCodigoFam.Width = 30
        BuscarCodigoSub.DataPropertyName = "CodigoSub"
        BuscarCodigoSub.HeaderText = "BuscarCodigoSub"
        BuscarCodigoSub.Name = "BuscarCodigoSub"
        BuscarCodigoSub.ReadOnly = True
        BuscarCodigoSub.Width = 30
        BuscarCodigoMar.DataPropertyName = "CodigoMar"
        BuscarCodigoMar.HeaderText = "BuscarCodigoMar"
        BuscarCodigoMar.Name = "BuscarCodigoMar"
        BuscarCodigoMar.ReadOnly = True
        BuscarCodigoMar.Width = 30
        BuscarCodigoCar.DataPropertyName = "CodigoCar"
        BuscarCodigoCar.HeaderText = "BuscarCodigoCar"
        BuscarCodigoCar.Name = "BuscarCodigoCar"
        BuscarCodigoCar.ReadOnly = True
        TextBox89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        TextBox89.Location = New System.Drawing.Point(46, 29)
        TextBox89.Name = "TextBox89"
        TextBox89.Size = New System.Drawing.Size(481, 20)
        TextBox89.TabIndex = 21
        Label81.AutoSize = True
        Label81.Location = New System.Drawing.Point(49, 269)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(39, 13)
        Label81.TabIndex = 18
        Label81.Text = "Familia"
        Label83.AutoSize = True
        Label83.Location = New System.Drawing.Point(49, 369)
        Label83.Name = "Label83"
        Label83.Size = New System.Drawing.Size(67, 13)
        Label83.TabIndex = 20
        Label83.Text = "Carcterística"
        Label64.AutoSize = True
        Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Label64.Location = New System.Drawing.Point(43, 13)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(115, 13)
        Label64.TabIndex = 2
        Label64.Text = "Escribe texto a buscar:"
        Label82.AutoSize = True
        Label82.Location = New System.Drawing.Point(49, 335)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(37, 13)
        Label82.TabIndex = 19
        Label82.Text = "Marca"
        Button56.BackColor = System.Drawing.Color.LightGreen
        Button56.Location = New System.Drawing.Point(452, 301)
        Button56.Name = "Button56"
        Button56.Size = New System.Drawing.Size(75, 26)
        Button56.TabIndex = 4
        Button56.Text = "Mostrar"
        Button56.UseVisualStyleBackColor = False
        ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        ComboBox21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        ComboBox21.FormattingEnabled = True
        ComboBox21.Location = New System.Drawing.Point(133, 265)
        ComboBox21.Name = "ComboBox21"
        ComboBox21.Size = New System.Drawing.Size(297, 20)
        ComboBox21.TabIndex = 13
        Label80.AutoSize = True
        Label80.Location = New System.Drawing.Point(49, 301)
        Label80.Name = "Label80"
        Label80.Size = New System.Drawing.Size(55, 13)
        Label80.TabIndex = 17
        Label80.Text = "Subfamilia"
        ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        ComboBox24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        ComboBox24.FormattingEnabled = True
        ComboBox24.Location = New System.Drawing.Point(133, 367)
        ComboBox24.Name = "ComboBox24"
        ComboBox24.Size = New System.Drawing.Size(297, 20)
        ComboBox24.TabIndex = 16
        ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        ComboBox22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        ComboBox22.FormattingEnabled = True
        ComboBox22.Location = New System.Drawing.Point(133, 299)
        ComboBox22.Name = "ComboBox22"
        ComboBox22.Size = New System.Drawing.Size(297, 20)
        ComboBox22.TabIndex = 14
        ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        ComboBox23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        ComboBox23.FormattingEnabled = True
        ComboBox23.Location = New System.Drawing.Point(133, 333)
        ComboBox23.Name = "ComboBox23"
        ComboBox23.Size = New System.Drawing.Size(297, 20)
        ComboBox23.TabIndex = 15
        Label69.AutoSize = True
        Label69.Location = New System.Drawing.Point(449, 398)
        Label69.Name = "Label69"
        Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label69.Size = New System.Drawing.Size(16, 13)
        Label69.TabIndex = 12
        Label69.Text = "..."
        Button55.BackColor = System.Drawing.Color.NavajoWhite
        Button55.Location = New System.Drawing.Point(452, 263)
        Button55.Name = "Button55"
        Button55.Size = New System.Drawing.Size(74, 25)
        Button55.TabIndex = 3
        Button55.Text = "Buscar"
        Button55.UseVisualStyleBackColor = False
        Exportación.BackColor = System.Drawing.Color.Gainsboro
        Exportación.Controls.Add(Me.TabControl12)
        Exportación.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Exportación.Location = New System.Drawing.Point(4, 22)
        Exportación.Name = "Exportación"
        Exportación.Padding = New System.Windows.Forms.Padding(3)
        Exportación.Size = New System.Drawing.Size(691, 548)
        Exportación.TabIndex = 3
        Exportación.Text = "Exportación-Importación"
        TabControl12.Controls.Add(Me.TabPage39)
        TabControl12.Controls.Add(Me.TabPage1)
        TabControl12.Controls.Add(Me.TabPage40)
        TabControl12.Controls.Add(Me.TabPage2)
        TabControl12.Location = New System.Drawing.Point(20, 6)
        TabControl12.Name = "TabControl12"
        TabControl12.SelectedIndex = 0
        TabControl12.Size = New System.Drawing.Size(639, 530)
        TabControl12.TabIndex = 17
        TabPage39.Controls.Add(Me.Label174)
        TabPage39.Controls.Add(Me.ComboBox61)
        TabPage39.Controls.Add(Me.Button85)
        TabPage39.Controls.Add(Me.GroupBox34)
        TabPage39.Controls.Add(Me.Button84)
        TabPage39.Controls.Add(Me.GroupBox33)
        TabPage39.Location = New System.Drawing.Point(4, 22)
        TabPage39.Name = "TabPage39"
        TabPage39.Padding = New System.Windows.Forms.Padding(3)
        TabPage39.Size = New System.Drawing.Size(631, 504)
        TabPage39.TabIndex = 0
        TabPage39.Text = "Exportar datos generales"
        TabPage39.UseVisualStyleBackColor = True
        Label174.AutoSize = True
        Label174.Location = New System.Drawing.Point(62, 453)
        Label174.Name = "Label174"
        Label174.Size = New System.Drawing.Size(38, 13)
        Label174.TabIndex = 28
        Label174.Text = "Idioma"
        ComboBox61.DisplayMember = "nombre"
        ComboBox61.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox61.FormattingEnabled = True
        ComboBox61.Items.AddRange(New Object() {"  "})
        ComboBox61.Location = New System.Drawing.Point(106, 449)
        ComboBox61.Name = "ComboBox61"
        ComboBox61.Size = New System.Drawing.Size(191, 21)
        ComboBox61.TabIndex = 27
        ComboBox61.ValueMember = "codigo"
        Button85.BackColor = System.Drawing.Color.NavajoWhite
        Button85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Button85.Location = New System.Drawing.Point(325, 448)
        Button85.Name = "Button85"
        Button85.Size = New System.Drawing.Size(113, 23)
        Button85.TabIndex = 18
        Button85.Text = "Detener"
        Button85.UseVisualStyleBackColor = False
        GroupBox34.Controls.Add(Me.Label122)
        GroupBox34.Controls.Add(Me.ComboBox47)
        GroupBox34.Controls.Add(Me.Label96)
        GroupBox34.Controls.Add(Me.ComboBox32)
        GroupBox34.Controls.Add(Me.Label92)
        GroupBox34.Controls.Add(Me.ComboBox31)
        GroupBox34.ForeColor = System.Drawing.Color.Firebrick
        GroupBox34.Location = New System.Drawing.Point(65, 257)
        GroupBox34.Name = "GroupBox34"
        GroupBox34.Size = New System.Drawing.Size(513, 163)
        GroupBox34.TabIndex = 26
        GroupBox34.TabStop = False
        GroupBox34.Text = "Asignación de precios y almacén a exportar"
        Label122.AutoSize = True
        Label122.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label122.Location = New System.Drawing.Point(52, 122)
        Label122.Name = "Label122"
        Label122.Size = New System.Drawing.Size(77, 13)
        Label122.TabIndex = 19
        Label122.Text = "Almacén stock"
        ComboBox47.DisplayMember = "nombre"
        ComboBox47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox47.FormattingEnabled = True
        ComboBox47.Items.AddRange(New Object() {"  "})
        ComboBox47.Location = New System.Drawing.Point(155, 119)
        ComboBox47.Name = "ComboBox47"
        ComboBox47.Size = New System.Drawing.Size(269, 21)
        ComboBox47.TabIndex = 18
        ComboBox47.ValueMember = "codigo"
        Label96.AutoSize = True
        Label96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label96.Location = New System.Drawing.Point(52, 80)
        Label96.Name = "Label96"
        Label96.Size = New System.Drawing.Size(102, 13)
        Label96.TabIndex = 17
        Label96.Text = "Tarifa del proveedor"
        ComboBox32.DisplayMember = "nombre"
        ComboBox32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox32.FormattingEnabled = True
        ComboBox32.Items.AddRange(New Object() {"  "})
        ComboBox32.Location = New System.Drawing.Point(155, 77)
        ComboBox32.Name = "ComboBox32"
        ComboBox32.Size = New System.Drawing.Size(269, 21)
        ComboBox32.TabIndex = 16
        ComboBox32.ValueMember = "codigo"
        Label92.AutoSize = True
        Label92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label92.Location = New System.Drawing.Point(52, 38)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(79, 13)
        Label92.TabIndex = 14
        Label92.Text = "Tarifa de venta"
        ComboBox31.DisplayMember = "nombre"
        ComboBox31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox31.FormattingEnabled = True
        ComboBox31.Items.AddRange(New Object() {"  "})
        ComboBox31.Location = New System.Drawing.Point(155, 35)
        ComboBox31.Name = "ComboBox31"
        ComboBox31.Size = New System.Drawing.Size(269, 21)
        ComboBox31.TabIndex = 13
        ComboBox31.ValueMember = "codigo"
        Button84.BackColor = System.Drawing.Color.NavajoWhite
        Button84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Button84.Location = New System.Drawing.Point(465, 448)
        Button84.Name = "Button84"
        Button84.Size = New System.Drawing.Size(113, 23)
        Button84.TabIndex = 15
        Button84.Text = "Exportar"
        Button84.UseVisualStyleBackColor = False
        GroupBox33.Controls.Add(Me.CheckBox63)
        GroupBox33.Controls.Add(Me.CheckBox62)
        GroupBox33.Controls.Add(Me.Label100)
        GroupBox33.Controls.Add(Me.Label98)
        GroupBox33.Controls.Add(Me.Label99)
        GroupBox33.Controls.Add(Me.ComboBox33)
        GroupBox33.Controls.Add(Me.ComboBox34)
        GroupBox33.Controls.Add(Me.ComboBox35)
        GroupBox33.ForeColor = System.Drawing.Color.Firebrick
        GroupBox33.Location = New System.Drawing.Point(65, 24)
        GroupBox33.Name = "GroupBox33"
        GroupBox33.Size = New System.Drawing.Size(513, 215)
        GroupBox33.TabIndex = 25
        GroupBox33.TabStop = False
        GroupBox33.Text = "Filtrado de exportación"
        CheckBox63.AutoSize = True
        CheckBox63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        CheckBox63.Location = New System.Drawing.Point(164, 147)
        CheckBox63.Name = "CheckBox63"
        CheckBox63.Size = New System.Drawing.Size(153, 17)
        CheckBox63.TabIndex = 28
        CheckBox63.Text = "Exportar productos de baja"
        CheckBox63.UseVisualStyleBackColor = True
        CheckBox62.AutoSize = True
        CheckBox62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        CheckBox62.Location = New System.Drawing.Point(164, 183)
        CheckBox62.Name = "CheckBox62"
        CheckBox62.Size = New System.Drawing.Size(180, 17)
        CheckBox62.TabIndex = 27
        CheckBox62.Text = "Solo con Publicar en Prestashop"
        CheckBox62.UseVisualStyleBackColor = True
        Label100.AutoSize = True
        Label100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label100.Location = New System.Drawing.Point(52, 114)
        Label100.Name = "Label100"
        Label100.Size = New System.Drawing.Size(37, 13)
        Label100.TabIndex = 24
        Label100.Text = "Marca"
        Label98.AutoSize = True
        Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label98.Location = New System.Drawing.Point(52, 74)
        Label98.Name = "Label98"
        Label98.Size = New System.Drawing.Size(55, 13)
        Label98.TabIndex = 23
        Label98.Text = "Subfamilia"
        Label99.AutoSize = True
        Label99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label99.Location = New System.Drawing.Point(52, 34)
        Label99.Name = "Label99"
        Label99.Size = New System.Drawing.Size(39, 13)
        Label99.TabIndex = 22
        Label99.Text = "Familia"
        ComboBox33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox33.FormattingEnabled = True
        ComboBox33.Location = New System.Drawing.Point(155, 31)
        ComboBox33.Name = "ComboBox33"
        ComboBox33.Size = New System.Drawing.Size(267, 21)
        ComboBox33.TabIndex = 19
        ComboBox34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox34.FormattingEnabled = True
        ComboBox34.Location = New System.Drawing.Point(155, 71)
        ComboBox34.Name = "ComboBox34"
        ComboBox34.Size = New System.Drawing.Size(267, 21)
        ComboBox34.TabIndex = 20
        ComboBox35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox35.FormattingEnabled = True
        ComboBox35.Location = New System.Drawing.Point(155, 111)
        ComboBox35.Name = "ComboBox35"
        ComboBox35.Size = New System.Drawing.Size(267, 21)
        ComboBox35.TabIndex = 21
        TabPage1.Controls.Add(Me.GroupBox32)
        TabPage1.Controls.Add(Me.Label175)
        TabPage1.Controls.Add(Me.ComboBox62)
        TabPage1.Controls.Add(Me.Button89)
        TabPage1.Controls.Add(Me.Button88)
        TabPage1.Controls.Add(Me.Button44)
        TabPage1.Location = New System.Drawing.Point(4, 22)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New System.Windows.Forms.Padding(3)
        TabPage1.Size = New System.Drawing.Size(631, 504)
        TabPage1.TabIndex = 2
        TabPage1.Text = "Importar datos generales"
        TabPage1.UseVisualStyleBackColor = True
        GroupBox32.Controls.Add(Me.CheckBox48)
        GroupBox32.Controls.Add(Me.ComboBox15)
        GroupBox32.Controls.Add(Me.Label165)
        GroupBox32.Controls.Add(Me.ComboBox41)
        GroupBox32.Controls.Add(Me.Label24)
        GroupBox32.Controls.Add(Me.CheckBox50)
        GroupBox32.Controls.Add(Me.CheckBox49)
        GroupBox32.Controls.Add(Me.Label45)
        GroupBox32.Controls.Add(Me.Label3)
        GroupBox32.Controls.Add(Me.ComboBox39)
        GroupBox32.Controls.Add(Me.ComboBox38)
        GroupBox32.Controls.Add(Me.Label103)
        GroupBox32.Controls.Add(Me.ComboBox37)
        GroupBox32.Controls.Add(Me.Label101)
        GroupBox32.Controls.Add(Me.Label102)
        GroupBox32.Controls.Add(Me.ComboBox36)
        GroupBox32.Controls.Add(Me.TextBox60)
        GroupBox32.Controls.Add(Me.Button90)
        GroupBox32.Controls.Add(Me.Label105)
        GroupBox32.Controls.Add(Me.CheckBox60)
        GroupBox32.ForeColor = System.Drawing.Color.Firebrick
        GroupBox32.Location = New System.Drawing.Point(42, 26)
        GroupBox32.Name = "GroupBox32"
        GroupBox32.Size = New System.Drawing.Size(557, 407)
        GroupBox32.TabIndex = 16
        GroupBox32.TabStop = False
        GroupBox32.Text = "Importar productos de Excel"
        CheckBox48.AutoSize = True
        CheckBox48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        CheckBox48.Location = New System.Drawing.Point(196, 319)
        CheckBox48.Name = "CheckBox48"
        CheckBox48.Size = New System.Drawing.Size(142, 17)
        CheckBox48.TabIndex = 32
        CheckBox48.Text = "Validar ruta de la imagen"
        CheckBox48.UseVisualStyleBackColor = True
        ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox15.FormattingEnabled = True
        ComboBox15.Location = New System.Drawing.Point(193, 212)
        ComboBox15.Name = "ComboBox15"
        ComboBox15.Size = New System.Drawing.Size(267, 21)
        ComboBox15.TabIndex = 40
        Label165.AutoSize = True
        Label165.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label165.Location = New System.Drawing.Point(21, 215)
        Label165.Name = "Label165"
        Label165.Size = New System.Drawing.Size(118, 13)
        Label165.TabIndex = 39
        Label165.Text = "Almacén si no se indica"
        ComboBox41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox41.FormattingEnabled = True
        ComboBox41.Location = New System.Drawing.Point(193, 249)
        ComboBox41.Name = "ComboBox41"
        ComboBox41.Size = New System.Drawing.Size(267, 21)
        ComboBox41.TabIndex = 38
        Label24.AutoSize = True
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label24.Location = New System.Drawing.Point(21, 252)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(174, 13)
        Label24.TabIndex = 37
        Label24.Text = "Proveedor actualizar si no se indica"
        CheckBox50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        CheckBox50.Location = New System.Drawing.Point(196, 352)
        CheckBox50.Name = "CheckBox50"
        CheckBox50.Size = New System.Drawing.Size(177, 26)
        CheckBox50.TabIndex = 36
        CheckBox50.Text = "Crear familia, subfamilia, marca"
        CheckBox50.UseVisualStyleBackColor = True
        CheckBox49.AutoSize = True
        CheckBox49.Checked = True
        CheckBox49.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        CheckBox49.Location = New System.Drawing.Point(376, 66)
        CheckBox49.Name = "CheckBox49"
        CheckBox49.Size = New System.Drawing.Size(171, 17)
        CheckBox49.TabIndex = 35
        CheckBox49.Text = "Contiene títulos de los campos"
        CheckBox49.UseVisualStyleBackColor = True
        Label45.AutoSize = True
        Label45.ForeColor = System.Drawing.Color.Firebrick
        Label45.Location = New System.Drawing.Point(197, 391)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(16, 13)
        Label45.TabIndex = 34
        Label45.Text = "..."
        Label3.AutoSize = True
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label3.Location = New System.Drawing.Point(21, 67)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(132, 13)
        Label3.TabIndex = 31
        Label3.Text = "Selecciona hoja a importar"
        ComboBox39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox39.FormattingEnabled = True
        ComboBox39.Location = New System.Drawing.Point(193, 64)
        ComboBox39.Margin = New System.Windows.Forms.Padding(4)
        ComboBox39.Name = "ComboBox39"
        ComboBox39.Size = New System.Drawing.Size(176, 21)
        ComboBox39.TabIndex = 30
        ComboBox38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox38.FormattingEnabled = True
        ComboBox38.Location = New System.Drawing.Point(193, 175)
        ComboBox38.Name = "ComboBox38"
        ComboBox38.Size = New System.Drawing.Size(267, 21)
        ComboBox38.TabIndex = 29
        Label103.AutoSize = True
        Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label103.Location = New System.Drawing.Point(21, 178)
        Label103.Name = "Label103"
        Label103.Size = New System.Drawing.Size(161, 13)
        Label103.TabIndex = 28
        Label103.Text = "Tarifa a actualizar si no se indica"
        ComboBox37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox37.FormattingEnabled = True
        ComboBox37.Location = New System.Drawing.Point(193, 138)
        ComboBox37.Name = "ComboBox37"
        ComboBox37.Size = New System.Drawing.Size(267, 21)
        ComboBox37.TabIndex = 27
        Label101.AutoSize = True
        Label101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label101.Location = New System.Drawing.Point(21, 141)
        Label101.Name = "Label101"
        Label101.Size = New System.Drawing.Size(116, 13)
        Label101.TabIndex = 26
        Label101.Text = "Tipo Iva si no se indica"
        Label102.AutoSize = True
        Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label102.Location = New System.Drawing.Point(21, 104)
        Label102.Name = "Label102"
        Label102.Size = New System.Drawing.Size(109, 13)
        Label102.TabIndex = 25
        Label102.Text = "Familia si no se indica"
        ComboBox36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox36.FormattingEnabled = True
        ComboBox36.Location = New System.Drawing.Point(193, 101)
        ComboBox36.Name = "ComboBox36"
        ComboBox36.Size = New System.Drawing.Size(267, 21)
        ComboBox36.TabIndex = 21
        TextBox60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        TextBox60.Location = New System.Drawing.Point(193, 28)
        TextBox60.Name = "TextBox60"
        TextBox60.Size = New System.Drawing.Size(309, 20)
        TextBox60.TabIndex = 20
        Button90.BackColor = System.Drawing.Color.NavajoWhite
        Button90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Button90.Location = New System.Drawing.Point(508, 26)
        Button90.Name = "Button90"
        Button90.Size = New System.Drawing.Size(32, 23)
        Button90.TabIndex = 19
        Button90.Text = "..."
        Button90.UseVisualStyleBackColor = False
        Label105.AutoSize = True
        Label105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label105.Location = New System.Drawing.Point(21, 31)
        Label105.Name = "Label105"
        Label105.Size = New System.Drawing.Size(82, 13)
        Label105.TabIndex = 14
        Label105.Text = "Excel a importar"
        CheckBox60.AutoSize = True
        CheckBox60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        CheckBox60.Location = New System.Drawing.Point(196, 286)
        CheckBox60.Name = "CheckBox60"
        CheckBox60.Size = New System.Drawing.Size(275, 17)
        CheckBox60.TabIndex = 42
        CheckBox60.Text = "Predeterminar proveedor (si es el único se hace solo)"
        CheckBox60.UseVisualStyleBackColor = True
        Label175.AutoSize = True
        Label175.Location = New System.Drawing.Point(51, 456)
        Label175.Name = "Label175"
        Label175.Size = New System.Drawing.Size(38, 13)
        Label175.TabIndex = 44
        Label175.Text = "Idioma"
        ComboBox62.DisplayMember = "nombre"
        ComboBox62.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBox62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox62.FormattingEnabled = True
        ComboBox62.Items.AddRange(New Object() {"  "})
        ComboBox62.Location = New System.Drawing.Point(104, 452)
        ComboBox62.Name = "ComboBox62"
        ComboBox62.Size = New System.Drawing.Size(191, 21)
        ComboBox62.TabIndex = 43
        ComboBox62.ValueMember = "codigo"
        Button89.BackColor = System.Drawing.Color.NavajoWhite
        Button89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Button89.Location = New System.Drawing.Point(486, 451)
        Button89.Name = "Button89"
        Button89.Size = New System.Drawing.Size(113, 23)
        Button89.TabIndex = 15
        Button89.Text = "Importar"
        Button89.UseVisualStyleBackColor = False
        Button88.BackColor = System.Drawing.Color.NavajoWhite
        Button88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Button88.Location = New System.Drawing.Point(325, 451)
        Button88.Name = "Button88"
        Button88.Size = New System.Drawing.Size(113, 23)
        Button88.TabIndex = 18
        Button88.Text = "Parar"
        Button88.UseVisualStyleBackColor = False
        Button44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Button44.Location = New System.Drawing.Point(446, 451)
        Button44.Name = "Button44"
        Button44.Size = New System.Drawing.Size(32, 23)
        Button44.TabIndex = 33
        Button44.Text = "?"
        Button44.UseVisualStyleBackColor = True
        TabPage40.Controls.Add(Me.GroupBox57)
        TabPage40.Controls.Add(Me.GroupBox56)
        TabPage40.Controls.Add(Me.Button112)
        TabPage40.Controls.Add(Me.Button113)
        TabPage40.Location = New System.Drawing.Point(4, 22)
        TabPage40.Name = "TabPage40"
        TabPage40.Padding = New System.Windows.Forms.Padding(3)
        TabPage40.Size = New System.Drawing.Size(631, 504)
        TabPage40.TabIndex = 1
        TabPage40.Text = "Exportar Campos Adicionales"
        TabPage40.UseVisualStyleBackColor = True
        GroupBox57.Controls.Add(Me.DataGridView18)
        GroupBox57.ForeColor = System.Drawing.Color.Firebrick
        GroupBox57.Location = New System.Drawing.Point(69, 173)
        GroupBox57.Name = "GroupBox57"
        GroupBox57.Size = New System.Drawing.Size(495, 259)
        GroupBox57.TabIndex = 27
        GroupBox57.TabStop = False
        GroupBox57.Text = "Selecciona los campos a exportar"
        DataGridView18.AllowUserToAddRows = False
        DataGridView18.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridView18.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        DataGridView18.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView18.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridView18.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView18.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ExportarAdicionalCodigo, Me.ExportarAdicionalNombre, Me.ExportarAdicionalSel})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Firebrick
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridView18.DefaultCellStyle = DataGridViewCellStyle7
        DataGridView18.Location = New System.Drawing.Point(55, 43)
        DataGridView18.Name = "DataGridView18"
        DataGridView18.RowHeadersWidth = 20
        DataGridView18.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        DataGridView18.Size = New System.Drawing.Size(376, 183)
        DataGridView18.TabIndex = 1
        ExportarAdicionalCodigo.HeaderText = "Codigo"
        ExportarAdicionalCodigo.Name = "ExportarAdicionalCodigo"
        ExportarAdicionalCodigo.Width = 55
        ExportarAdicionalNombre.HeaderText = "Nombre"
        ExportarAdicionalNombre.Name = "ExportarAdicionalNombre"
        ExportarAdicionalNombre.Width = 250
        ExportarAdicionalSel.HeaderText = "Sel"
        ExportarAdicionalSel.Name = "ExportarAdicionalSel"
        ExportarAdicionalSel.Width = 30
        GroupBox56.Controls.Add(Me.Label151)
        GroupBox56.Controls.Add(Me.Label152)
        GroupBox56.Controls.Add(Me.Label153)
        GroupBox56.Controls.Add(Me.ComboBox57)
        GroupBox56.Controls.Add(Me.ComboBox58)
        GroupBox56.Controls.Add(Me.ComboBox59)
        GroupBox56.ForeColor = System.Drawing.Color.Firebrick
        GroupBox56.Location = New System.Drawing.Point(69, 16)
        GroupBox56.Name = "GroupBox56"
        GroupBox56.Size = New System.Drawing.Size(495, 151)
        GroupBox56.TabIndex = 26
        GroupBox56.TabStop = False
        GroupBox56.Text = "Filtrado de exportación"
        Label151.AutoSize = True
        Label151.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label151.Location = New System.Drawing.Point(74, 112)
        Label151.Name = "Label151"
        Label151.Size = New System.Drawing.Size(37, 13)
        Label151.TabIndex = 24
        Label151.Text = "Marca"
        Label152.AutoSize = True
        Label152.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label152.Location = New System.Drawing.Point(72, 69)
        Label152.Name = "Label152"
        Label152.Size = New System.Drawing.Size(55, 13)
        Label152.TabIndex = 23
        Label152.Text = "Subfamilia"
        Label153.AutoSize = True
        Label153.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Label153.Location = New System.Drawing.Point(72, 26)
        Label153.Name = "Label153"
        Label153.Size = New System.Drawing.Size(39, 13)
        Label153.TabIndex = 22
        Label153.Text = "Familia"
        ComboBox57.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        ComboBox57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox57.FormattingEnabled = True
        ComboBox57.Location = New System.Drawing.Point(155, 24)
        ComboBox57.Name = "ComboBox57"
        ComboBox57.Size = New System.Drawing.Size(255, 20)
        ComboBox57.TabIndex = 19
        ComboBox58.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox58.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        ComboBox58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox58.FormattingEnabled = True
        ComboBox58.Location = New System.Drawing.Point(155, 67)
        ComboBox58.Name = "ComboBox58"
        ComboBox58.Size = New System.Drawing.Size(255, 20)
        ComboBox58.TabIndex = 20
        ComboBox59.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox59.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        ComboBox59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        ComboBox59.FormattingEnabled = True
        ComboBox59.Location = New System.Drawing.Point(155, 110)
        ComboBox59.Name = "ComboBox59"
        ComboBox59.Size = New System.Drawing.Size(255, 20)
        ComboBox59.TabIndex = 21
        Button112.BackColor = System.Drawing.Color.NavajoWhite
        Button112.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Button112.Location = New System.Drawing.Point(298, 458)
        Button112.Name = "Button112"
        Button112.Size = New System.Drawing.Size(113, 23)
        Button112.TabIndex = 20
        Button112.Text = "Parar"
        Button112.UseVisualStyleBackColor = False
        Button113.BackColor = System.Drawing.Color.NavajoWhite
        Button113.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Button113.Location = New System.Drawing.Point(451, 458)
        Button113.Name = "Button113"
        Button113.Size = New System.Drawing.Size(113, 23)
        Button113.TabIndex = 19
        Button113.Text = "Exportar"
        Button113.UseVisualStyleBackColor = False
        TabPage2.Controls.Add(Me.Label155)
        TabPage2.Controls.Add(Me.Button114)
        TabPage2.Controls.Add(Me.GroupBox55)
        TabPage2.Controls.Add(Me.Button117)
        TabPage2.Controls.Add(Me.Button116)
        TabPage2.Location = New System.Drawing.Point(4, 22)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New System.Windows.Forms.Padding(3)
        TabPage2.Size = New System.Drawing.Size(631, 504)
        TabPage2.TabIndex = 3
        TabPage2.Text = "Importar Campos Adicionales"
        TabPage2.UseVisualStyleBackColor = True
        Label155.AutoSize = True
        Label155.ForeColor = System.Drawing.Color.Firebrick
        Label155.Location = New System.Drawing.Point(98, 298)
        Label155.Name = "Label155"
        Label155.Size = New System.Drawing.Size(16, 13)
        Label155.TabIndex = 45
        Label155.Text = "..."
        Button114.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Button114.Location = New System.Drawing.Point(456, 293)
        Button114.Name = "Button114"
        Button114.Size = New System.Drawing.Size(32, 23)
        Button114.TabIndex = 41
        Button114.Text = "?"
        Button114.UseVisualStyleBackColor = True
        GroupBox55.Controls.Add(Me.CheckBox59)
        GroupBox55.Controls.Add(Me.Label150)
        GroupBox55.Controls.Add(Me.ComboBox60)
        GroupBox55.Controls.Add(Me.TextBox88)
        GroupBox55.Controls.Add(Me.Button115)
        GroupBox55.Controls.Add(Me.Label154)
        GroupBox55.ForeColor = System.Drawing.Color.Firebrick
        GroupBox55.Location = New System.Drawing.Point(44, 35)
        GroupBox55.Name = "GroupBox55"
        GroupBox55.Size = New System.Drawing.Size(562, 236)
        GroupBox55.TabIndex = 1
        GroupBox55.TabStop = False
        GroupBox55.Text = "Importar"
        CheckBox59.AutoSize = True
        CheckBox59.Checked = True
        CheckBox59.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        CheckBox59.Location = New System.Drawing.Point(178, 163)
        CheckBox59.Name = "CheckBox59"
        CheckBox59.Size = New System.Drawing.Size(171, 17)
        CheckBox59.TabIndex = 42
        CheckBox59.Text = "Contiene títulos de los campos"
        CheckBox59.UseVisualStyleBackColor = True
        Label150.AutoSize = True
        Label150.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Label150.Location = New System.Drawing.Point(26, 109)
        Label150.Name = "Label150"
        Label150.Size = New System.Drawing.Size(132, 13)
        Label150.TabIndex = 40
        Label150.Text = "Selecciona hoja a importar"
        ComboBox60.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        ComboBox60.FormattingEnabled = True
        ComboBox60.Location = New System.Drawing.Point(178, 106)
        ComboBox60.Margin = New System.Windows.Forms.Padding(4)
        ComboBox60.Name = "ComboBox60"
        ComboBox60.Size = New System.Drawing.Size(169, 21)
        ComboBox60.TabIndex = 39
        TextBox88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        TextBox88.Location = New System.Drawing.Point(178, 44)
        TextBox88.Name = "TextBox88"
        TextBox88.Size = New System.Drawing.Size(331, 20)
        TextBox88.TabIndex = 38
        Button115.BackColor = System.Drawing.Color.NavajoWhite
        Button115.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Button115.Location = New System.Drawing.Point(515, 43)
        Button115.Name = "Button115"
        Button115.Size = New System.Drawing.Size(32, 23)
        Button115.TabIndex = 37
        Button115.Text = "..."
        Button115.UseVisualStyleBackColor = False
        Label154.AutoSize = True
        Label154.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Label154.Location = New System.Drawing.Point(26, 48)
        Label154.Name = "Label154"
        Label154.Size = New System.Drawing.Size(82, 13)
        Label154.TabIndex = 36
        Label154.Text = "Excel a importar"
        Button117.BackColor = System.Drawing.Color.NavajoWhite
        Button117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Button117.Location = New System.Drawing.Point(493, 293)
        Button117.Name = "Button117"
        Button117.Size = New System.Drawing.Size(113, 23)
        Button117.TabIndex = 43
        Button117.Text = "Importar"
        Button117.UseVisualStyleBackColor = False
        Button116.BackColor = System.Drawing.Color.NavajoWhite
        Button116.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Button116.Location = New System.Drawing.Point(337, 293)
        Button116.Name = "Button116"
        Button116.Size = New System.Drawing.Size(113, 23)
        Button116.TabIndex = 44
        Button116.Text = "Parar"
        Button116.UseVisualStyleBackColor = False
        ProcesosEspeciales.BackColor = System.Drawing.Color.Gainsboro
    End Sub

End Class
