Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl7.Controls.Add(Me.TabPage24)
        Me.TabControl7.Controls.Add(Me.Ofertas)
        Me.TabControl7.Controls.Add(Me.TabPage38)
        Me.TabControl7.Controls.Add(Me.TabPage3)
        Me.TabControl7.Location = New System.Drawing.Point(8, 32)
        Me.TabControl7.Name = "TabControl7"
        Me.TabControl7.SelectedIndex = 0
        Me.TabControl7.Size = New System.Drawing.Size(493, 510)
        Me.TabControl7.TabIndex = 22
        '
        'TabPage23
        '
        Me.TabPage23.Controls.Add(Me.Button80)
        Me.TabPage23.Controls.Add(Me.ComboBox20)
        Me.TabPage23.Controls.Add(Me.ComboBox19)
        Me.TabPage23.Controls.Add(Me.ComboBox18)
        Me.TabPage23.Controls.Add(Me.ComboBox17)
        Me.TabPage23.Controls.Add(Me.ComboBox16)
        Me.TabPage23.Controls.Add(Me.TextBox41)
        Me.TabPage23.Controls.Add(Me.TextBox40)
        Me.TabPage23.Controls.Add(Me.Label162)
        Me.TabPage23.Controls.Add(Me.Label161)
        Me.TabPage23.Controls.Add(Me.Label160)
        Me.TabPage23.Controls.Add(Me.Label159)
        Me.TabPage23.Controls.Add(Me.Label158)
        Me.TabPage23.Controls.Add(Me.Label157)
        Me.TabPage23.Controls.Add(Me.Label156)
        Me.TabPage23.Controls.Add(Me.DataGridView7)
        Me.TabPage23.Controls.Add(Me.DataGridView6)
        Me.TabPage23.Controls.Add(Me.DataGridView8)
        Me.TabPage23.Location = New System.Drawing.Point(4, 22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage23.Size = New System.Drawing.Size(485, 484)
        Me.TabPage23.TabIndex = 0
        Me.TabPage23.Text = "Datos generales"
        Me.TabPage23.UseVisualStyleBackColor = True
        '
        'Button80
        '
        Me.Button80.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button80.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button80.Location = New System.Drawing.Point(450, 465)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(19, 17)
        Me.Button80.TabIndex = 33
        Me.Button80.Text = "..."
        Me.Button80.UseVisualStyleBackColor = False
        '
        'ComboBox20
        '
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.ComboBox20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(14, 130)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(205, 20)
        Me.ComboBox20.TabIndex = 18
        '
        'ComboBox19
        '
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.ComboBox19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(14, 101)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(205, 20)
        Me.ComboBox19.TabIndex = 17
        '
        'ComboBox18
        '
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.ComboBox18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(14, 72)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(205, 20)
        Me.ComboBox18.TabIndex = 13
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.ComboBox17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(14, 43)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(205, 20)
        Me.ComboBox17.TabIndex = 12
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.ComboBox16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(14, 14)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(205, 20)
        Me.ComboBox16.TabIndex = 11
        '
        'TextBox41
        '
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox41.Location = New System.Drawing.Point(14, 312)
        Me.TextBox41.Multiline = True
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox41.Size = New System.Drawing.Size(456, 155)
        Me.TextBox41.TabIndex = 8
        '
        'TextBox40
        '
        Me.TextBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.TextBox40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox40.Location = New System.Drawing.Point(14, 159)
        Me.TextBox40.Multiline = True
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox40.Size = New System.Drawing.Size(205, 143)
        Me.TextBox40.TabIndex = 7
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.ForeColor = System.Drawing.Color.Firebrick
        Me.Label162.Location = New System.Drawing.Point(13, 301)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(76, 12)
        Me.Label162.TabIndex = 40
        Me.Label162.Text = "Descripción larga"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.ForeColor = System.Drawing.Color.Firebrick
        Me.Label161.Location = New System.Drawing.Point(13, 148)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(77, 12)
        Me.Label161.TabIndex = 39
        Me.Label161.Text = "Descripción corta"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.ForeColor = System.Drawing.Color.Firebrick
        Me.Label160.Location = New System.Drawing.Point(13, 3)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(35, 12)
        Me.Label160.TabIndex = 38
        Me.Label160.Text = "Familia"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.ForeColor = System.Drawing.Color.Firebrick
        Me.Label159.Location = New System.Drawing.Point(13, 32)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(48, 12)
        Me.Label159.TabIndex = 37
        Me.Label159.Text = "Subfamilia"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.ForeColor = System.Drawing.Color.Firebrick
        Me.Label158.Location = New System.Drawing.Point(13, 62)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(32, 12)
        Me.Label158.TabIndex = 36
        Me.Label158.Text = "Marca"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.ForeColor = System.Drawing.Color.Firebrick
        Me.Label157.Location = New System.Drawing.Point(13, 90)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(63, 12)
        Me.Label157.TabIndex = 35
        Me.Label157.Text = "Característica"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.ForeColor = System.Drawing.Color.Firebrick
        Me.Label156.Location = New System.Drawing.Point(13, 119)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(38, 12)
        Me.Label156.TabIndex = 34
        Me.Label156.Text = "Tipo Iva"
        '
        'DataGridView7
        '
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.DataGridView7.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridView7.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView7.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Barras, Me.Unibarras, Me.Borrar})
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView7.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridView7.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DataGridView7.Location = New System.Drawing.Point(225, 242)
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.RowHeadersWidth = 10
        Me.DataGridView7.RowTemplate.Height = 17
        Me.DataGridView7.Size = New System.Drawing.Size(245, 60)
        Me.DataGridView7.TabIndex = 19
        '
        'Barras
        '
        Me.Barras.HeaderText = "Código de Barras"
        Me.Barras.Name = "Barras"
        Me.Barras.Width = 130
        '
        'Unibarras
        '
        DataGridViewCellStyle32.NullValue = "     "
        Me.Unibarras.DefaultCellStyle = DataGridViewCellStyle32
        Me.Unibarras.HeaderText = "Unidad"
        Me.Unibarras.Name = "Unibarras"
        Me.Unibarras.Width = 45
        '
        'Borrar
        '
        Me.Borrar.HeaderText = "Borrar"
        Me.Borrar.Name = "Borrar"
        Me.Borrar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Borrar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Borrar.Text = "Borrar"
        Me.Borrar.Width = 40
        '
        'DataGridView6
        '
        Me.DataGridView6.AllowUserToAddRows = False
        Me.DataGridView6.AllowUserToDeleteRows = False
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.DataGridView6.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridView6.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoTarifa, Me.Tarifa, Me.Precio})
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView6.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridView6.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DataGridView6.Location = New System.Drawing.Point(225, 14)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.RowHeadersWidth = 10
        Me.DataGridView6.RowTemplate.Height = 17
        Me.DataGridView6.Size = New System.Drawing.Size(245, 139)
        Me.DataGridView6.TabIndex = 10
        '
        'CodigoTarifa
        '
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.CodigoTarifa.DefaultCellStyle = DataGridViewCellStyle36
        Me.CodigoTarifa.HeaderText = "CodigoTarifa"
        Me.CodigoTarifa.Name = "CodigoTarifa"
        Me.CodigoTarifa.Visible = False
        '
        'Tarifa
        '
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Tarifa.DefaultCellStyle = DataGridViewCellStyle37
        Me.Tarifa.HeaderText = "Tarifa"
        Me.Tarifa.Name = "Tarifa"
        Me.Tarifa.ReadOnly = True
        Me.Tarifa.Width = 150
        '
        'Precio
        '
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        DataGridViewCellStyle38.Format = "N2"
        DataGridViewCellStyle38.NullValue = "0"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle38
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.Width = 65
        '
        'DataGridView8
        '
        Me.DataGridView8.AllowUserToAddRows = False
        Me.DataGridView8.AllowUserToDeleteRows = False
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.DataGridView8.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridView8.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView8.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView8.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoAlmacen, Me.Almacen, Me.Stock})
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView8.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridView8.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DataGridView8.Location = New System.Drawing.Point(225, 159)
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.RowHeadersWidth = 10
        Me.DataGridView8.RowTemplate.Height = 17
        Me.DataGridView8.Size = New System.Drawing.Size(245, 80)
        Me.DataGridView8.TabIndex = 15
        '
        'CodigoAlmacen
        '
        Me.CodigoAlmacen.HeaderText = "CodigoAlmacen"
        Me.CodigoAlmacen.Name = "CodigoAlmacen"
        Me.CodigoAlmacen.Visible = False
        '
        'Almacen
        '
        Me.Almacen.HeaderText = "Almacén"
        Me.Almacen.Name = "Almacen"
        Me.Almacen.ReadOnly = True
        Me.Almacen.Width = 150
        '
        'Stock
        '
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.Format = "N2"
        DataGridViewCellStyle42.NullValue = "0"
        Me.Stock.DefaultCellStyle = DataGridViewCellStyle42
        Me.Stock.HeaderText = "Stock"
        Me.Stock.Name = "Stock"
        Me.Stock.Width = 65
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.CheckBox32)
        Me.TabPage25.Controls.Add(Me.DataGridView11)
        Me.TabPage25.Controls.Add(Me.DataGridView10)
        Me.TabPage25.Controls.Add(Me.DataGridView9)
        Me.TabPage25.Controls.Add(Me.Talla)
        Me.TabPage25.Controls.Add(Me.GroupBox14)
        Me.TabPage25.Controls.Add(Me.GroupBox25)
        Me.TabPage25.Location = New System.Drawing.Point(4, 22)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Size = New System.Drawing.Size(485, 484)
        Me.TabPage25.TabIndex = 2
        Me.TabPage25.Text = "Tallas y colores"
        Me.TabPage25.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Location = New System.Drawing.Point(19, 13)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(156, 17)
        Me.CheckBox32.TabIndex = 19
        Me.CheckBox32.Text = "Artículo con tallas y colores"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'DataGridView11
        '
        Me.DataGridView11.AllowUserToAddRows = False
        Me.DataGridView11.AllowUserToDeleteRows = False
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGridView11.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridView11.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView11.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.DataGridView11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView11.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoAlmacenStockTC, Me.CodigoTallaStock, Me.CodigoColorStock, Me.AlmacenStockTC, Me.NombreTallaStock, Me.NombreColorStock, Me.StockTC})
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView11.DefaultCellStyle = DataGridViewCellStyle45
        Me.DataGridView11.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DataGridView11.Location = New System.Drawing.Point(36, 209)
        Me.DataGridView11.Name = "DataGridView11"
        Me.DataGridView11.RowHeadersWidth = 10
        Me.DataGridView11.RowTemplate.Height = 17
        Me.DataGridView11.Size = New System.Drawing.Size(418, 249)
        Me.DataGridView11.TabIndex = 18
        '
        'CodigoAlmacenStockTC
        '
        Me.CodigoAlmacenStockTC.HeaderText = "CodigoAlmacenStockTC"
        Me.CodigoAlmacenStockTC.Name = "CodigoAlmacenStockTC"
        Me.CodigoAlmacenStockTC.ReadOnly = True
        Me.CodigoAlmacenStockTC.Visible = False
        '
        'CodigoTallaStock
        '
        Me.CodigoTallaStock.HeaderText = "CodigoTalla"
        Me.CodigoTallaStock.Name = "CodigoTallaStock"
        Me.CodigoTallaStock.ReadOnly = True
        Me.CodigoTallaStock.Visible = False
        Me.CodigoTallaStock.Width = 45
        '
        'CodigoColorStock
        '
        Me.CodigoColorStock.HeaderText = "CodigoColorStock"
        Me.CodigoColorStock.Name = "CodigoColorStock"
        Me.CodigoColorStock.ReadOnly = True
        Me.CodigoColorStock.Visible = False
        '
        'AlmacenStockTC
        '
        Me.AlmacenStockTC.HeaderText = "Almacen"
        Me.AlmacenStockTC.Name = "AlmacenStockTC"
        Me.AlmacenStockTC.ReadOnly = True
        Me.AlmacenStockTC.Width = 115
        '
        'NombreTallaStock
        '
        Me.NombreTallaStock.HeaderText = "Talla"
        Me.NombreTallaStock.Name = "NombreTallaStock"
        Me.NombreTallaStock.ReadOnly = True
        '
        'NombreColorStock
        '
        Me.NombreColorStock.HeaderText = "Color"
        Me.NombreColorStock.Name = "NombreColorStock"
        Me.NombreColorStock.ReadOnly = True
        '
        'StockTC
        '
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.StockTC.DefaultCellStyle = DataGridViewCellStyle46
        Me.StockTC.HeaderText = "StockTC"
        Me.StockTC.Name = "StockTC"
        Me.StockTC.Width = 70
        '
        'DataGridView10
        '
        Me.DataGridView10.AllowUserToOrderColumns = True
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGridView10.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridView10.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView10.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridView10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView10.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoColor, Me.NombreColor})
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView10.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridView10.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DataGridView10.Location = New System.Drawing.Point(264, 58)
        Me.DataGridView10.Name = "DataGridView10"
        Me.DataGridView10.ReadOnly = True
        Me.DataGridView10.RowHeadersWidth = 10
        Me.DataGridView10.RowTemplate.Height = 17
        Me.DataGridView10.Size = New System.Drawing.Size(194, 104)
        Me.DataGridView10.TabIndex = 17
        '
        'CodigoColor
        '
        Me.CodigoColor.HeaderText = "Codigo"
        Me.CodigoColor.Name = "CodigoColor"
        Me.CodigoColor.ReadOnly = True
        Me.CodigoColor.Width = 45
        '
        'NombreColor
        '
        Me.NombreColor.HeaderText = "Color"
        Me.NombreColor.Name = "NombreColor"
        Me.NombreColor.ReadOnly = True
        Me.NombreColor.Width = 120
        '
        'DataGridView9
        '
        Me.DataGridView9.AllowUserToOrderColumns = True
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGridView9.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridView9.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView9.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.DataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView9.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoTalla, Me.NombreTalla})
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView9.DefaultCellStyle = DataGridViewCellStyle52
        Me.DataGridView9.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DataGridView9.Location = New System.Drawing.Point(32, 58)
        Me.DataGridView9.Name = "DataGridView9"
        Me.DataGridView9.ReadOnly = True
        Me.DataGridView9.RowHeadersWidth = 10
        Me.DataGridView9.RowTemplate.Height = 17
        Me.DataGridView9.Size = New System.Drawing.Size(194, 106)
        Me.DataGridView9.TabIndex = 16
        '
        'CodigoTalla
        '
        Me.CodigoTalla.HeaderText = "Codigo"
        Me.CodigoTalla.Name = "CodigoTalla"
        Me.CodigoTalla.ReadOnly = True
        Me.CodigoTalla.Width = 45
        '
        'NombreTalla
        '
        Me.NombreTalla.HeaderText = "Talla"
        Me.NombreTalla.Name = "NombreTalla"
        Me.NombreTalla.ReadOnly = True
        Me.NombreTalla.Width = 120
        '
        'Talla
        '
        Me.Talla.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Talla.ForeColor = System.Drawing.Color.YellowGreen
        Me.Talla.Location = New System.Drawing.Point(17, 36)
        Me.Talla.Name = "Talla"
        Me.Talla.Size = New System.Drawing.Size(224, 139)
        Me.Talla.TabIndex = 20
        Me.Talla.TabStop = False
        Me.Talla.Text = "Talla"
        '
        'GroupBox14
        '
        Me.GroupBox14.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.Color.YellowGreen
        Me.GroupBox14.Location = New System.Drawing.Point(249, 38)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(224, 139)
        Me.GroupBox14.TabIndex = 21
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Color"
        '
        'GroupBox25
        '
        Me.GroupBox25.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.ForeColor = System.Drawing.Color.YellowGreen
        Me.GroupBox25.Location = New System.Drawing.Point(17, 185)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(456, 285)
        Me.GroupBox25.TabIndex = 22
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Titulo Stock"
        '
        'TabPage24
        '
        Me.TabPage24.Controls.Add(Me.Panel2)
        Me.TabPage24.Location = New System.Drawing.Point(4, 22)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage24.Size = New System.Drawing.Size(485, 484)
        Me.TabPage24.TabIndex = 1
        Me.TabPage24.Text = "Campos adicionales"
        Me.TabPage24.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.DataGridView_multicam)
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(473, 456)
        Me.Panel2.TabIndex = 10
        '
        'DataGridView_multicam
        '
        Me.DataGridView_multicam.AllowUserToAddRows = False
        Me.DataGridView_multicam.AllowUserToDeleteRows = False
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_multicam.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle53
        Me.DataGridView_multicam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_multicam.DefaultCellStyle = DataGridViewCellStyle54
        Me.DataGridView_multicam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_multicam.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView_multicam.Name = "DataGridView_multicam"
        Me.DataGridView_multicam.Size = New System.Drawing.Size(473, 456)
        Me.DataGridView_multicam.TabIndex = 0
        '
        'Ofertas
        '
        Me.Ofertas.Controls.Add(Me.SplitContainer1)
        Me.Ofertas.Location = New System.Drawing.Point(4, 22)
        Me.Ofertas.Name = "Ofertas"
        Me.Ofertas.Padding = New System.Windows.Forms.Padding(3)
        Me.Ofertas.Size = New System.Drawing.Size(485, 484)
        Me.Ofertas.TabIndex = 3
        Me.Ofertas.Text = "Ofertas y Dtos"
        Me.Ofertas.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView13)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView5)
        Me.SplitContainer1.Size = New System.Drawing.Size(479, 478)
        Me.SplitContainer1.SplitterDistance = 217
        Me.SplitContainer1.TabIndex = 22
        '
        'DataGridView13
        '
        Me.DataGridView13.AllowUserToAddRows = False
        Me.DataGridView13.AllowUserToDeleteRows = False
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.DataGridView13.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle55
        Me.DataGridView13.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView13.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView13.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle56
        Me.DataGridView13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView13.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView13.DefaultCellStyle = DataGridViewCellStyle57
        Me.DataGridView13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView13.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DataGridView13.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView13.Name = "DataGridView13"
        Me.DataGridView13.RowHeadersWidth = 10
        Me.DataGridView13.RowTemplate.Height = 17
        Me.DataGridView13.Size = New System.Drawing.Size(479, 217)
        Me.DataGridView13.TabIndex = 19
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tarifa"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle58.Format = "d"
        DataGridViewCellStyle58.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle58
        Me.DataGridViewTextBoxColumn2.HeaderText = "F.desde"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle59.Format = "d"
        DataGridViewCellStyle59.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle59
        Me.DataGridViewTextBoxColumn3.HeaderText = "F.hasta"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle60.Format = "N2"
        DataGridViewCellStyle60.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle60
        Me.DataGridViewTextBoxColumn4.HeaderText = "U.desde"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle61.Format = "N2"
        DataGridViewCellStyle61.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle61
        Me.DataGridViewTextBoxColumn5.HeaderText = "U.hasta"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle62.Format = "N2"
        DataGridViewCellStyle62.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle62
        Me.DataGridViewTextBoxColumn6.HeaderText = "Precio"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        DataGridViewCellStyle63.Format = "N2"
        DataGridViewCellStyle63.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle63
        Me.DataGridViewTextBoxColumn7.HeaderText = "Dto."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridView5
        '
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle64.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle64
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle65.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle65.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView5.DefaultCellStyle = DataGridViewCellStyle65
        Me.DataGridView5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView5.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.Size = New System.Drawing.Size(479, 257)
        Me.DataGridView5.TabIndex = 0
        '
        'TabPage38
        '
        Me.TabPage38.Controls.Add(Me.GroupBox52)
        Me.TabPage38.Controls.Add(Me.GroupBox53)
        Me.TabPage38.Location = New System.Drawing.Point(4, 22)
        Me.TabPage38.Name = "TabPage38"
        Me.TabPage38.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage38.Size = New System.Drawing.Size(485, 484)
        Me.TabPage38.TabIndex = 4
        Me.TabPage38.Text = "Otros idiomas"
        Me.TabPage38.UseVisualStyleBackColor = True
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.Label149)
        Me.GroupBox52.Controls.Add(Me.TextBox87)
        Me.GroupBox52.Controls.Add(Me.Label143)
        Me.GroupBox52.Controls.Add(Me.TextBox82)
        Me.GroupBox52.Controls.Add(Me.Label144)
        Me.GroupBox52.Controls.Add(Me.TextBox83)
        Me.GroupBox52.Controls.Add(Me.TextBox84)
        Me.GroupBox52.Controls.Add(Me.Label145)
        Me.GroupBox52.Controls.Add(Me.Label146)
        Me.GroupBox52.Controls.Add(Me.Label147)
        Me.GroupBox52.Controls.Add(Me.TextBox85)
        Me.GroupBox52.Controls.Add(Me.TextBox86)
        Me.GroupBox52.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox52.Location = New System.Drawing.Point(9, 74)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(470, 388)
        Me.GroupBox52.TabIndex = 80
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "Textos"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label149.Location = New System.Drawing.Point(6, 140)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(89, 13)
        Me.Label149.TabIndex = 76
        Me.Label149.Text = "Descripción larga"
        '
        'TextBox87
        '
        Me.TextBox87.Location = New System.Drawing.Point(97, 139)
        Me.TextBox87.Multiline = True
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(353, 104)
        Me.TextBox87.TabIndex = 75
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label143.Location = New System.Drawing.Point(5, 61)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(90, 13)
        Me.Label143.TabIndex = 74
        Me.Label143.Text = "Descripción corta"
        '
        'TextBox82
        '
        Me.TextBox82.Location = New System.Drawing.Point(97, 62)
        Me.TextBox82.Multiline = True
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(353, 57)
        Me.TextBox82.TabIndex = 73
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label144.Location = New System.Drawing.Point(10, 302)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(85, 13)
        Me.Label144.TabIndex = 70
        Me.Label144.Text = "Meta description"
        '
        'TextBox83
        '
        Me.TextBox83.Location = New System.Drawing.Point(97, 25)
        Me.TextBox83.MaxLength = 128
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(353, 20)
        Me.TextBox83.TabIndex = 71
        '
        'TextBox84
        '
        Me.TextBox84.Location = New System.Drawing.Point(97, 341)
        Me.TextBox84.MaxLength = 255
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(353, 20)
        Me.TextBox84.TabIndex = 67
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label145.Location = New System.Drawing.Point(51, 28)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(44, 13)
        Me.Label145.TabIndex = 72
        Me.Label145.Text = "Nombre"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label146.Location = New System.Drawing.Point(16, 343)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(79, 13)
        Me.Label146.TabIndex = 68
        Me.Label146.Text = "Meta keywords"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label147.Location = New System.Drawing.Point(37, 262)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(58, 13)
        Me.Label147.TabIndex = 66
        Me.Label147.Text = "Meta título"
        '
        'TextBox85
        '
        Me.TextBox85.Location = New System.Drawing.Point(97, 260)
        Me.TextBox85.MaxLength = 128
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(353, 20)
        Me.TextBox85.TabIndex = 65
        '
        'TextBox86
        '
        Me.TextBox86.Location = New System.Drawing.Point(97, 301)
        Me.TextBox86.MaxLength = 255
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(353, 20)
        Me.TextBox86.TabIndex = 69
        '
        'GroupBox53
        '
        Me.GroupBox53.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox53.Controls.Add(Me.Label148)
        Me.GroupBox53.Controls.Add(Me.ComboBox55)
        Me.GroupBox53.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox53.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(470, 55)
        Me.GroupBox53.TabIndex = 79
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "Escoje idioma"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label148.Location = New System.Drawing.Point(57, 24)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(38, 13)
        Me.Label148.TabIndex = 76
        Me.Label148.Text = "Idioma"
        '
        'ComboBox55
        '
        Me.ComboBox55.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox55.FormattingEnabled = True
        Me.ComboBox55.Location = New System.Drawing.Point(97, 21)
        Me.ComboBox55.Name = "ComboBox55"
        Me.ComboBox55.Size = New System.Drawing.Size(353, 21)
        Me.ComboBox55.TabIndex = 75
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox101)
        Me.TabPage3.Controls.Add(Me.TextBox57)
        Me.TabPage3.Controls.Add(Me.Label180)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(485, 484)
        Me.TabPage3.TabIndex = 5
        Me.TabPage3.Text = "Otros"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TextBox101
        '
        Me.TextBox101.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox101.Location = New System.Drawing.Point(15, 74)
        Me.TextBox101.Multiline = True
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox101.Size = New System.Drawing.Size(456, 370)
        Me.TextBox101.TabIndex = 75
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(139, 29)
        Me.TextBox57.MaxLength = 128
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(67, 20)
        Me.TextBox57.TabIndex = 73
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Label180.Location = New System.Drawing.Point(31, 32)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(97, 13)
        Me.Label180.TabIndex = 74
        Me.Label180.Text = "RAEE-Punto verde"
        '
        'Button61
        '
        Me.Button61.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button61.Location = New System.Drawing.Point(448, 7)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(55, 21)
        Me.Button61.TabIndex = 31
        Me.Button61.Text = "Guardar"
        Me.Button61.UseVisualStyleBackColor = False
        '
        'TextBox39
        '
        Me.TextBox39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox39.Location = New System.Drawing.Point(8, 7)
        Me.TextBox39.MaxLength = 22
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.ReadOnly = True
        Me.TextBox39.Size = New System.Drawing.Size(103, 20)
        Me.TextBox39.TabIndex = 6
        '
        'TextBox38
        '
        Me.TextBox38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox38.Location = New System.Drawing.Point(117, 7)
        Me.TextBox38.MaxLength = 75
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(325, 20)
        Me.TextBox38.TabIndex = 5
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.White
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox10.Location = New System.Drawing.Point(507, 64)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(156, 117)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox10.TabIndex = 6
        Me.PictureBox10.TabStop = False
        '
        'MantenimientoConceptos
        '
        Me.MantenimientoConceptos.BackColor = System.Drawing.Color.Gainsboro
        Me.MantenimientoConceptos.Controls.Add(Me.TabControl9)
        Me.MantenimientoConceptos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.MantenimientoConceptos.Location = New System.Drawing.Point(4, 22)
        Me.MantenimientoConceptos.Name = "MantenimientoConceptos"
        Me.MantenimientoConceptos.Padding = New System.Windows.Forms.Padding(3)
        Me.MantenimientoConceptos.Size = New System.Drawing.Size(691, 548)
        Me.MantenimientoConceptos.TabIndex = 1
        Me.MantenimientoConceptos.Text = "Mantenimiento de conceptos"
        '
        'TabControl9
        '
        Me.TabControl9.Controls.Add(Me.TabPage27)
        Me.TabControl9.Controls.Add(Me.TabPage28)
        Me.TabControl9.Location = New System.Drawing.Point(11, 12)
        Me.TabControl9.Name = "TabControl9"
        Me.TabControl9.SelectedIndex = 0
        Me.TabControl9.Size = New System.Drawing.Size(651, 514)
        Me.TabControl9.TabIndex = 0
        '
        'TabPage27
        '
        Me.TabPage27.Controls.Add(Me.GroupBox20)
        Me.TabPage27.Location = New System.Drawing.Point(4, 22)
        Me.TabPage27.Name = "TabPage27"
        Me.TabPage27.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage27.Size = New System.Drawing.Size(643, 488)
        Me.TabPage27.TabIndex = 0
        Me.TabPage27.Text = "Familias-Marcas"
        Me.TabPage27.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.CheckBox68)
        Me.GroupBox20.Controls.Add(Me.Button64)
        Me.GroupBox20.Controls.Add(Me.Label79)
        Me.GroupBox20.Controls.Add(Me.Label78)
        Me.GroupBox20.Controls.Add(Me.Label77)
        Me.GroupBox20.Controls.Add(Me.Label76)
        Me.GroupBox20.Controls.Add(Me.Button63)
        Me.GroupBox20.Controls.Add(Me.TextBox48)
        Me.GroupBox20.Controls.Add(Me.TextBox47)
        Me.GroupBox20.Controls.Add(Me.TextBox46)
        Me.GroupBox20.Controls.Add(Me.ComboBox25)
        Me.GroupBox20.Controls.Add(Me.PictureBox11)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox20.Location = New System.Drawing.Point(25, 21)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(583, 204)
        Me.GroupBox20.TabIndex = 0
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Marcas"
        '
        'CheckBox68
        '
        Me.CheckBox68.AutoSize = True
        Me.CheckBox68.Location = New System.Drawing.Point(79, 174)
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.Size = New System.Drawing.Size(188, 17)
        Me.CheckBox68.TabIndex = 12
        Me.CheckBox68.Text = "No mostrar en el listado de marcas"
        Me.CheckBox68.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button64.Location = New System.Drawing.Point(198, 66)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(60, 22)
        Me.Button64.TabIndex = 10
        Me.Button64.Text = "Guardar"
        Me.Button64.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label79.Location = New System.Drawing.Point(25, 139)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(42, 13)
        Me.Label79.TabIndex = 9
        Me.Label79.Text = "Imagen"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label78.Location = New System.Drawing.Point(25, 105)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(44, 13)
        Me.Label78.TabIndex = 8
        Me.Label78.Text = "Nombre"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label77.Location = New System.Drawing.Point(25, 71)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(40, 13)
        Me.Label77.TabIndex = 7
        Me.Label77.Text = "Código"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label76.Location = New System.Drawing.Point(25, 36)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(42, 13)
        Me.Label76.TabIndex = 6
        Me.Label76.Text = "Marcas"
        '
        'Button63
        '
        Me.Button63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button63.Location = New System.Drawing.Point(531, 134)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(27, 23)
        Me.Button63.TabIndex = 5
        Me.Button63.Text = "..."
        Me.Button63.UseVisualStyleBackColor = True
        '
        'TextBox48
        '
        Me.TextBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox48.Location = New System.Drawing.Point(79, 136)
        Me.TextBox48.MaxLength = 50
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(446, 20)
        Me.TextBox48.TabIndex = 4
        '
        'TextBox47
        '
        Me.TextBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox47.Location = New System.Drawing.Point(79, 102)
        Me.TextBox47.MaxLength = 50
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(342, 20)
    End Sub

End Class
