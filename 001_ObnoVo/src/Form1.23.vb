Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.Common
Imports MySql.Data.MySqlClient
Imports MetroFramework
Imports WinSCP
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.IO.Compression
Imports System.Net.Mail
Imports System.Security.Cryptography


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.ProcesosEspeciales.Controls.Add(Me.GroupBox40)
        Me.ProcesosEspeciales.Controls.Add(Me.GroupBox31)
        Me.ProcesosEspeciales.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ProcesosEspeciales.Location = New System.Drawing.Point(4, 22)
        Me.ProcesosEspeciales.Name = "ProcesosEspeciales"
        Me.ProcesosEspeciales.Size = New System.Drawing.Size(691, 548)
        Me.ProcesosEspeciales.TabIndex = 4
        Me.ProcesosEspeciales.Text = "Procesos especiales"
        '
        'GroupBox40
        '
        Me.GroupBox40.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox40.Controls.Add(Me.Label127)
        Me.GroupBox40.Controls.Add(Me.Label121)
        Me.GroupBox40.Controls.Add(Me.Label120)
        Me.GroupBox40.Controls.Add(Me.Button100)
        Me.GroupBox40.Controls.Add(Me.ComboBox46)
        Me.GroupBox40.Controls.Add(Me.CheckBox55)
        Me.GroupBox40.Controls.Add(Me.Label118)
        Me.GroupBox40.Controls.Add(Me.ComboBox45)
        Me.GroupBox40.Controls.Add(Me.TextBox68)
        Me.GroupBox40.Controls.Add(Me.Button101)
        Me.GroupBox40.Controls.Add(Me.Label119)
        Me.GroupBox40.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox40.Location = New System.Drawing.Point(70, 155)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(547, 150)
        Me.GroupBox40.TabIndex = 2
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Recodificar tallas-colores"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.ForeColor = System.Drawing.Color.Red
        Me.Label127.Location = New System.Drawing.Point(339, 132)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(16, 13)
        Me.Label127.TabIndex = 47
        Me.Label127.Text = "..."
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.ForeColor = System.Drawing.Color.Red
        Me.Label121.Location = New System.Drawing.Point(339, 93)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(16, 13)
        Me.Label121.TabIndex = 46
        Me.Label121.Text = "..."
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label120.Location = New System.Drawing.Point(27, 111)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(112, 13)
        Me.Label120.TabIndex = 45
        Me.Label120.Text = "Tipo de recodificación"
        '
        'Button100
        '
        Me.Button100.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button100.Location = New System.Drawing.Point(339, 106)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(178, 23)
        Me.Button100.TabIndex = 44
        Me.Button100.Text = "Recodificar"
        Me.Button100.UseVisualStyleBackColor = False
        '
        'ComboBox46
        '
        Me.ComboBox46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox46.FormattingEnabled = True
        Me.ComboBox46.Items.AddRange(New Object() {"", "Articulos", "Tallas", "Colores"})
        Me.ComboBox46.Location = New System.Drawing.Point(145, 108)
        Me.ComboBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox46.Name = "ComboBox46"
        Me.ComboBox46.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox46.TabIndex = 43
        '
        'CheckBox55
        '
        Me.CheckBox55.AutoSize = True
        Me.CheckBox55.Checked = True
        Me.CheckBox55.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.CheckBox55.Location = New System.Drawing.Point(339, 68)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(171, 17)
        Me.CheckBox55.TabIndex = 42
        Me.CheckBox55.Text = "Contiene títulos de los campos"
        Me.CheckBox55.UseVisualStyleBackColor = True
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label118.Location = New System.Drawing.Point(27, 68)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(83, 13)
        Me.Label118.TabIndex = 40
        Me.Label118.Text = "Selecciona hoja"
        '
        'ComboBox45
        '
        Me.ComboBox45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox45.FormattingEnabled = True
        Me.ComboBox45.Location = New System.Drawing.Point(145, 64)
        Me.ComboBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox45.Name = "ComboBox45"
        Me.ComboBox45.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox45.TabIndex = 39
        '
        'TextBox68
        '
        Me.TextBox68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox68.Location = New System.Drawing.Point(145, 29)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(336, 20)
        Me.TextBox68.TabIndex = 38
        '
        'Button101
        '
        Me.Button101.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button101.Location = New System.Drawing.Point(487, 27)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(32, 23)
        Me.Button101.TabIndex = 37
        Me.Button101.Text = "..."
        Me.Button101.UseVisualStyleBackColor = False
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label119.Location = New System.Drawing.Point(27, 33)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(86, 13)
        Me.Label119.TabIndex = 36
        Me.Label119.Text = "Excel a procesar"
        '
        'GroupBox31
        '
        Me.GroupBox31.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox31.Controls.Add(Me.RadioButton6)
        Me.GroupBox31.Controls.Add(Me.RadioButton5)
        Me.GroupBox31.Controls.Add(Me.Label97)
        Me.GroupBox31.Controls.Add(Me.TreeView_Articulos_ProcesosEspeciales)
        Me.GroupBox31.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox31.Location = New System.Drawing.Point(70, 27)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(550, 100)
        Me.GroupBox31.TabIndex = 1
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Baja o borrar artículos sin movimiento en los ejercicios seleccionados"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.RadioButton6.Location = New System.Drawing.Point(284, 63)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(109, 17)
        Me.RadioButton6.TabIndex = 4
        Me.RadioButton6.Text = "Borrado Completo"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.RadioButton5.Location = New System.Drawing.Point(145, 63)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton5.TabIndex = 3
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Dar de baja"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.ForeColor = System.Drawing.Color.Firebrick
        Me.Label97.Location = New System.Drawing.Point(134, 24)
        Me.Label97.MaximumSize = New System.Drawing.Size(270, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(269, 26)
        Me.Label97.TabIndex = 2
        Me.Label97.Text = "Solo borrará en el último ejercicio. Se recomienda hacer copia de seguridad de Eu" &
    "roWin Previamente."
        '
        'TreeView_Articulos_ProcesosEspeciales
        '
        Me.TreeView_Articulos_ProcesosEspeciales.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TreeView_Articulos_ProcesosEspeciales.CheckBoxes = True
        Me.TreeView_Articulos_ProcesosEspeciales.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TreeView_Articulos_ProcesosEspeciales.Location = New System.Drawing.Point(21, 24)
        Me.TreeView_Articulos_ProcesosEspeciales.Name = "TreeView_Articulos_ProcesosEspeciales"
        Me.TreeView_Articulos_ProcesosEspeciales.Size = New System.Drawing.Size(97, 61)
        Me.TreeView_Articulos_ProcesosEspeciales.TabIndex = 1
        '
        'Button59
        '
        Me.Button59.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button59.Location = New System.Drawing.Point(238, 34)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(85, 33)
        Me.Button59.TabIndex = 21
        Me.Button59.Text = "Recargar Categorías"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'TreeView_CategoriasArticulos
        '
        Me.TreeView_CategoriasArticulos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TreeView_CategoriasArticulos.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView_CategoriasArticulos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TreeView_CategoriasArticulos.HideSelection = False
        Me.TreeView_CategoriasArticulos.Location = New System.Drawing.Point(8, 34)
        Me.TreeView_CategoriasArticulos.Name = "TreeView_CategoriasArticulos"
        Me.TreeView_CategoriasArticulos.Size = New System.Drawing.Size(224, 208)
        Me.TreeView_CategoriasArticulos.TabIndex = 19
        '
        'TabPageClientes
        '
        Me.TabPageClientes.Controls.Add(Me.Panel15)
        Me.TabPageClientes.Controls.Add(Me.Panel14)
        Me.TabPageClientes.Controls.Add(Me.Panel13)
        Me.TabPageClientes.Controls.Add(Me.StatusStrip_clients)
        Me.TabPageClientes.ImageKey = "btn_clients_normal_v2.png"
        Me.TabPageClientes.Location = New System.Drawing.Point(4, 35)
        Me.TabPageClientes.Name = "TabPageClientes"
        Me.TabPageClientes.Size = New System.Drawing.Size(1088, 593)
        Me.TabPageClientes.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.TabPageClientes, "Clientes")
        Me.TabPageClientes.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.TabControl5)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(0, 34)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(1088, 518)
        Me.Panel15.TabIndex = 5
        '
        'TabControl5
        '
        Me.TabControl5.Controls.Add(Me.TabPage15)
        Me.TabControl5.Controls.Add(Me.TabPage16)
        Me.TabControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl5.Location = New System.Drawing.Point(0, 0)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(1088, 518)
        Me.TabControl5.TabIndex = 0
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Panel18)
        Me.TabPage15.Controls.Add(Me.Panel17)
        Me.TabPage15.Controls.Add(Me.Panel16)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(1080, 492)
        Me.TabPage15.TabIndex = 2
        Me.TabPage15.Text = "ecommerce"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.DataGridView1)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.Location = New System.Drawing.Point(0, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(1080, 268)
        Me.Panel18.TabIndex = 13
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.PowderBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Email, Me.NombreCliente, Me.FechaAlta, Me.NewsLetter, Me.TarifaWeb, Me.CodigoTarifaWeb, Me.codigoew, Me.TarifaEW, Me.Sel})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1080, 268)
        Me.DataGridView1.TabIndex = 0
        '
        'Id
        '
        Me.Id.DataPropertyName = "id"
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Id.DefaultCellStyle = DataGridViewCellStyle26
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        '
        'Email
        '
        Me.Email.DataPropertyName = "email"
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Email.DefaultCellStyle = DataGridViewCellStyle27
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        '
        'NombreCliente
        '
        Me.NombreCliente.DataPropertyName = "NombreCliente"
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NombreCliente.DefaultCellStyle = DataGridViewCellStyle28
        Me.NombreCliente.HeaderText = "Nombre-apellidos"
        Me.NombreCliente.Name = "NombreCliente"
        Me.NombreCliente.ReadOnly = True
        '
        'FechaAlta
        '
        Me.FechaAlta.DataPropertyName = "FechaAlta"
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FechaAlta.DefaultCellStyle = DataGridViewCellStyle29
        Me.FechaAlta.HeaderText = "Fecha Alta"
        Me.FechaAlta.Name = "FechaAlta"
        Me.FechaAlta.ReadOnly = True
        '
        'NewsLetter
        '
        Me.NewsLetter.DataPropertyName = "NewsLetter"
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewCellStyle30.NullValue = Nothing
        Me.NewsLetter.DefaultCellStyle = DataGridViewCellStyle30
        Me.NewsLetter.HeaderText = "NewsLetter"
        Me.NewsLetter.Name = "NewsLetter"
        Me.NewsLetter.ReadOnly = True
        '
        'TarifaWeb
        '
        Me.TarifaWeb.DataPropertyName = "TarifaWeb"
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.TarifaWeb.DefaultCellStyle = DataGridViewCellStyle31
        Me.TarifaWeb.HeaderText = "Tarifa-Web"
        Me.TarifaWeb.Name = "TarifaWeb"
        Me.TarifaWeb.ReadOnly = True
        '
        'CodigoTarifaWeb
        '
        Me.CodigoTarifaWeb.DataPropertyName = "CodigoTarifaWeb"
        Me.CodigoTarifaWeb.HeaderText = "CodigoTarifaWeb"
        Me.CodigoTarifaWeb.Name = "CodigoTarifaWeb"
        Me.CodigoTarifaWeb.ReadOnly = True
        Me.CodigoTarifaWeb.Visible = False
        '
        'codigoew
        '
        Me.codigoew.DataPropertyName = "codigoew"
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.codigoew.DefaultCellStyle = DataGridViewCellStyle32
        Me.codigoew.HeaderText = "Código_EW"
        Me.codigoew.Name = "codigoew"
        Me.codigoew.ReadOnly = True
        '
        'TarifaEW
        '
        Me.TarifaEW.DataPropertyName = "TarifaEW"
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.TarifaEW.DefaultCellStyle = DataGridViewCellStyle33
        Me.TarifaEW.HeaderText = "Tarifa_EW"
        Me.TarifaEW.Name = "TarifaEW"
        Me.TarifaEW.ReadOnly = True
        '
        'Sel
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewCellStyle34.NullValue = False
        Me.Sel.DefaultCellStyle = DataGridViewCellStyle34
        Me.Sel.HeaderText = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.ReadOnly = True
        Me.Sel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Button87)
        Me.Panel17.Controls.Add(Me.Button71)
        Me.Panel17.Controls.Add(Me.Button72)
        Me.Panel17.Controls.Add(Me.GroupBox23)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel17.Location = New System.Drawing.Point(0, 268)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(1080, 49)
        Me.Panel17.TabIndex = 12
        '
        'Button87
        '
        Me.Button87.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button87.Location = New System.Drawing.Point(652, 18)
        Me.Button87.Name = "Button87"
        Me.Button87.Size = New System.Drawing.Size(70, 21)
        Me.Button87.TabIndex = 0
        Me.Button87.Text = "Procesar"
        Me.Button87.UseVisualStyleBackColor = False
        '
        'Button71
        '
        Me.Button71.Location = New System.Drawing.Point(836, 18)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(107, 22)
        Me.Button71.TabIndex = 9
        Me.Button71.Text = "Desmarcar todo"
        Me.Button71.UseVisualStyleBackColor = True
        '
        'Button72
        '
        Me.Button72.Location = New System.Drawing.Point(728, 18)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(101, 21)
        Me.Button72.TabIndex = 8
        Me.Button72.Text = "Marcar todo"
        Me.Button72.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.ComboBox26)
        Me.GroupBox23.Controls.Add(Me.TextBox50)
        Me.GroupBox23.Controls.Add(Me.Button69)
        Me.GroupBox23.Controls.Add(Me.Button70)
        Me.GroupBox23.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox23.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(577, 47)
        Me.GroupBox23.TabIndex = 10
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Localizar en la lista por:"
        '
        'ComboBox26
        '
        Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Location = New System.Drawing.Point(32, 16)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(158, 21)
        Me.ComboBox26.TabIndex = 3
        '
        'TextBox50
        '
        Me.TextBox50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox50.Location = New System.Drawing.Point(208, 16)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(184, 20)
        Me.TextBox50.TabIndex = 4
        '
        'Button69
        '
        Me.Button69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button69.Location = New System.Drawing.Point(403, 15)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(75, 23)
        Me.Button69.TabIndex = 5
        Me.Button69.Text = "Siguiente"
        Me.Button69.UseVisualStyleBackColor = True
        '
        'Button70
        '
        Me.Button70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button70.Location = New System.Drawing.Point(487, 15)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(75, 23)
        Me.Button70.TabIndex = 6
        Me.Button70.Text = "Anterior"
        Me.Button70.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.TabControl6)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel16.Location = New System.Drawing.Point(0, 317)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(1080, 175)
        Me.Panel16.TabIndex = 11
        '
        'TabControl6
        '
        Me.TabControl6.Controls.Add(Me.TabPage17)
        Me.TabControl6.Controls.Add(Me.TabPage18)
        Me.TabControl6.Controls.Add(Me.TabPage19)
        Me.TabControl6.Controls.Add(Me.TabPage20)
        Me.TabControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl6.Location = New System.Drawing.Point(0, 0)
        Me.TabControl6.Name = "TabControl6"
        Me.TabControl6.SelectedIndex = 0
        Me.TabControl6.Size = New System.Drawing.Size(1080, 175)
        Me.TabControl6.TabIndex = 2
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.DataGridView2)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(1072, 149)
        Me.TabPage17.TabIndex = 0
        Me.TabPage17.Text = "Direcciones en la Web"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id_Direccion, Me.AliasDireccion, Me.Company, Me.Nombre, Me.Direccion, Me.CodPost, Me.Ciudad, Me.Provincia, Me.Pais, Me.Dni, Me.Telefono, Me.Mobil, Me.Otros})
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersWidth = 20
        Me.DataGridView2.Size = New System.Drawing.Size(1066, 143)
        Me.DataGridView2.TabIndex = 1
        '
        'Id_Direccion
        '
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Id_Direccion.DefaultCellStyle = DataGridViewCellStyle35
        Me.Id_Direccion.HeaderText = "Id_Dir"
        Me.Id_Direccion.Name = "Id_Direccion"
        Me.Id_Direccion.ReadOnly = True
        '
        'AliasDireccion
        '
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AliasDireccion.DefaultCellStyle = DataGridViewCellStyle36
        Me.AliasDireccion.HeaderText = "Alias"
        Me.AliasDireccion.Name = "AliasDireccion"
        Me.AliasDireccion.ReadOnly = True
        '
        'Company
        '
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Company.DefaultCellStyle = DataGridViewCellStyle37
        Me.Company.HeaderText = "Company"
        Me.Company.Name = "Company"
        Me.Company.ReadOnly = True
        '
        'Nombre
        '
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle38
        Me.Nombre.HeaderText = "Nombre-apellidos"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Direccion
        '
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Direccion.DefaultCellStyle = DataGridViewCellStyle39
        Me.Direccion.HeaderText = "Dirección"
        Me.Direccion.Name = "Direccion"
        Me.Direccion.ReadOnly = True
        '
        'CodPost
        '
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CodPost.DefaultCellStyle = DataGridViewCellStyle40
        Me.CodPost.HeaderText = "Cod.Post"
        Me.CodPost.Name = "CodPost"
        Me.CodPost.ReadOnly = True
        '
        'Ciudad
        '
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Ciudad.DefaultCellStyle = DataGridViewCellStyle41
        Me.Ciudad.HeaderText = "Ciudad"
        Me.Ciudad.Name = "Ciudad"
        Me.Ciudad.ReadOnly = True
        '
        'Provincia
        '
        Me.Provincia.HeaderText = "Provincia"
        Me.Provincia.Name = "Provincia"
        Me.Provincia.ReadOnly = True
        '
        'Pais
        '
        Me.Pais.HeaderText = "Pais"
        Me.Pais.Name = "Pais"
        Me.Pais.ReadOnly = True
        '
        'Dni
        '
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Dni.DefaultCellStyle = DataGridViewCellStyle42
        Me.Dni.HeaderText = "Dni"
        Me.Dni.Name = "Dni"
        Me.Dni.ReadOnly = True
        '
        'Telefono
        '
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Telefono.DefaultCellStyle = DataGridViewCellStyle43
        Me.Telefono.HeaderText = "Telefono"
        Me.Telefono.Name = "Telefono"
        Me.Telefono.ReadOnly = True
        '
        'Mobil
        '
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Mobil.DefaultCellStyle = DataGridViewCellStyle44
        Me.Mobil.HeaderText = "Mobil"
        Me.Mobil.Name = "Mobil"
        Me.Mobil.ReadOnly = True
        '
        'Otros
        '
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Otros.DefaultCellStyle = DataGridViewCellStyle45
        Me.Otros.HeaderText = "Otros"
        Me.Otros.Name = "Otros"
        Me.Otros.ReadOnly = True
        '
        'TabPage18
        '
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(1072, 149)
        Me.TabPage18.TabIndex = 1
        Me.TabPage18.Text = "Direcciones en EuroWin"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'TabPage19
        '
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(1072, 149)
        Me.TabPage19.TabIndex = 2
        Me.TabPage19.Text = "Pedidos en laWeb"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'TabPage20
        '
        Me.TabPage20.Location = New System.Drawing.Point(4, 22)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Size = New System.Drawing.Size(1072, 149)
        Me.TabPage20.TabIndex = 3
        Me.TabPage20.Text = "Pedidos en EuroWin"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Panel19)
        Me.TabPage16.Controls.Add(Me.Panel20)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(1080, 492)
        Me.TabPage16.TabIndex = 1
        Me.TabPage16.Text = "ERP"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.DataGridView3)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel19.Location = New System.Drawing.Point(3, 3)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(1074, 437)
        Me.Panel19.TabIndex = 14
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.PowderBlue
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle46
        Me.DataGridView3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigoew2, Me.Email2, Me.NombreEurowin, Me.Nombre2Eurowin, Me.NombreComercial, Me.Cif, Me.FechaAlta2, Me.Vendedor2, Me.TarifaEW2, Me.TarifaWeb2, Me.IdWeb2, Me.Sel2})
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView3.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView3.MultiSelect = False
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersWidth = 20
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(1074, 437)
        Me.DataGridView3.TabIndex = 1
        '
        'codigoew2
        '
        Me.codigoew2.DataPropertyName = "codigo"
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.codigoew2.DefaultCellStyle = DataGridViewCellStyle48
        Me.codigoew2.HeaderText = "Código_EW"
        Me.codigoew2.Name = "codigoew2"
        '
        'Email2
        '
        Me.Email2.DataPropertyName = "email"
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Email2.DefaultCellStyle = DataGridViewCellStyle49
        Me.Email2.HeaderText = "Email"
        Me.Email2.Name = "Email2"
        '
        'NombreEurowin
        '
        Me.NombreEurowin.DataPropertyName = "nombre"
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.NombreEurowin.DefaultCellStyle = DataGridViewCellStyle50
        Me.NombreEurowin.HeaderText = "Nombre"
        Me.NombreEurowin.Name = "NombreEurowin"
        '
        'Nombre2Eurowin
        '
        Me.Nombre2Eurowin.HeaderText = "Nombre 2"
        Me.Nombre2Eurowin.Name = "Nombre2Eurowin"
        Me.Nombre2Eurowin.Visible = False
        '
        'NombreComercial
        '
        Me.NombreComercial.DataPropertyName = "nombre2"
        Me.NombreComercial.HeaderText = "NombreComercial"
        Me.NombreComercial.Name = "NombreComercial"
        Me.NombreComercial.Visible = False
        '
        'Cif
        '
        Me.Cif.DataPropertyName = "cif"
        Me.Cif.HeaderText = "Cif"
        Me.Cif.Name = "Cif"
        Me.Cif.ReadOnly = True
        '
        'FechaAlta2
        '
        Me.FechaAlta2.DataPropertyName = "f_alta"
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FechaAlta2.DefaultCellStyle = DataGridViewCellStyle51
        Me.FechaAlta2.HeaderText = "Fecha_Alta"
        Me.FechaAlta2.Name = "FechaAlta2"
        '
        'Vendedor2
        '
        Me.Vendedor2.DataPropertyName = "vendedor"
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewCellStyle52.Format = "d"
        DataGridViewCellStyle52.NullValue = Nothing
        Me.Vendedor2.DefaultCellStyle = DataGridViewCellStyle52
        Me.Vendedor2.HeaderText = "Vendedor"
        Me.Vendedor2.Name = "Vendedor2"
        '
        'TarifaEW2
        '
        Me.TarifaEW2.DataPropertyName = "tarifaew"
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.TarifaEW2.DefaultCellStyle = DataGridViewCellStyle53
        Me.TarifaEW2.HeaderText = "Tarifa_EW"
        Me.TarifaEW2.Name = "TarifaEW2"
        '
        'TarifaWeb2
        '
        Me.TarifaWeb2.DataPropertyName = "TarifaWeb2"
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.TarifaWeb2.DefaultCellStyle = DataGridViewCellStyle54
        Me.TarifaWeb2.HeaderText = "Tarifa_Web"
        Me.TarifaWeb2.Name = "TarifaWeb2"
        '
        'IdWeb2
        '
        Me.IdWeb2.DataPropertyName = "IdWeb2"
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdWeb2.DefaultCellStyle = DataGridViewCellStyle55
        Me.IdWeb2.HeaderText = "Id_Web"
        Me.IdWeb2.Name = "IdWeb2"
        '
        'Sel2
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewCellStyle56.NullValue = False
        Me.Sel2.DefaultCellStyle = DataGridViewCellStyle56
        Me.Sel2.HeaderText = "Sel"
        Me.Sel2.Name = "Sel2"
        Me.Sel2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sel2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.Button75)
        Me.Panel20.Controls.Add(Me.Button76)
        Me.Panel20.Controls.Add(Me.GroupBox24)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel20.Location = New System.Drawing.Point(3, 440)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(1074, 49)
        Me.Panel20.TabIndex = 15
        '
        'Button75
        '
        Me.Button75.Location = New System.Drawing.Point(646, 16)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(75, 23)
        Me.Button75.TabIndex = 12
        Me.Button75.Text = "Desmarcar todo"
        Me.Button75.UseVisualStyleBackColor = True
        '
        'Button76
        '
        Me.Button76.Location = New System.Drawing.Point(727, 16)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(75, 23)
        Me.Button76.TabIndex = 11
        Me.Button76.Text = "Marcar todo"
        Me.Button76.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.ComboBox27)
        Me.GroupBox24.Controls.Add(Me.TextBox51)
        Me.GroupBox24.Controls.Add(Me.Button73)
        Me.GroupBox24.Controls.Add(Me.Button74)
        Me.GroupBox24.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(577, 47)
        Me.GroupBox24.TabIndex = 13
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Localizar en la lista por:"
        '
        'ComboBox27
        '
        Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Location = New System.Drawing.Point(32, 16)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(158, 21)
        Me.ComboBox27.TabIndex = 3
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(208, 16)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(184, 20)
        Me.TextBox51.TabIndex = 4
        '
        'Button73
        '
        Me.Button73.Location = New System.Drawing.Point(403, 15)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(75, 23)
        Me.Button73.TabIndex = 5
        Me.Button73.Text = "Siguiente"
        Me.Button73.UseVisualStyleBackColor = True
        '
        'Button74
        '
        Me.Button74.Location = New System.Drawing.Point(487, 15)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(75, 23)
        Me.Button74.TabIndex = 6
        Me.Button74.Text = "Anterior"
        Me.Button74.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel14.Location = New System.Drawing.Point(0, 552)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(1088, 11)
        Me.Panel14.TabIndex = 4
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Azure
        Me.Panel13.Controls.Add(Me.Label54)
        Me.Panel13.Controls.Add(Me.Button53)
        Me.Panel13.Controls.Add(Me.ComboBox13)
        Me.Panel13.Controls.Add(Me.Button54)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1088, 34)
        Me.Panel13.TabIndex = 3
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(17, 12)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(74, 20)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "Clientes"
        '
        'Button53
        '
        Me.Button53.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Button53.Location = New System.Drawing.Point(132, 8)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(137, 22)
        Me.Button53.TabIndex = 4
        Me.Button53.Text = "Recargar datos de la web"
        Me.Button53.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button53.UseVisualStyleBackColor = False
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Items.AddRange(New Object() {"Actualizar en la Web la tarifa-grupo de los clientes seleccionados.", "Establecer en la Web la tarifa principal (1) a los clientes selecc.", "Descargar a EuroWin datos de los clientes seleccionados.", "Subir a la Web datos de los clientes seleccionados.", "Descargar opcion de contacto de Newsletter de todos.", "Restablecer contraseña de los clientes seleccionados"})
        Me.ComboBox13.Location = New System.Drawing.Point(592, 5)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(299, 23)
        Me.ComboBox13.TabIndex = 3
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(892, 6)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(102, 22)
        Me.Button54.TabIndex = 1
        Me.Button54.Text = "Ejecutar proceso"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'StatusStrip_clients
        '
        Me.StatusStrip_clients.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip_clients.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar_clients, Me.ToolStripStatusLabel_clients})
        Me.StatusStrip_clients.Location = New System.Drawing.Point(0, 563)
        Me.StatusStrip_clients.Name = "StatusStrip_clients"
        Me.StatusStrip_clients.Size = New System.Drawing.Size(1088, 30)
        Me.StatusStrip_clients.TabIndex = 2
        Me.StatusStrip_clients.Text = "StatusStrip2"
        '
        'ToolStripProgressBar_clients
        '
        Me.ToolStripProgressBar_clients.Name = "ToolStripProgressBar_clients"
        Me.ToolStripProgressBar_clients.Size = New System.Drawing.Size(100, 24)
        '
        'ToolStripStatusLabel_clients
        '
        Me.ToolStripStatusLabel_clients.Name = "ToolStripStatusLabel_clients"
        Me.ToolStripStatusLabel_clients.Size = New System.Drawing.Size(32, 25)
        Me.ToolStripStatusLabel_clients.Text = "Listo"
        '
        'TabPagePedidos
        '
        Me.TabPagePedidos.Controls.Add(Me.Panel11)
        Me.TabPagePedidos.Controls.Add(Me.Panel10)
        Me.TabPagePedidos.Controls.Add(Me.Panel12)
        Me.TabPagePedidos.Controls.Add(Me.StatusStrip2)
        Me.TabPagePedidos.ImageIndex = 31
        Me.TabPagePedidos.Location = New System.Drawing.Point(4, 35)
        Me.TabPagePedidos.Name = "TabPagePedidos"
        Me.TabPagePedidos.Size = New System.Drawing.Size(1088, 593)
        Me.TabPagePedidos.TabIndex = 8
        Me.TabPagePedidos.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.DataGridView25)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 34)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1088, 475)
        Me.Panel11.TabIndex = 10
        '
        'DataGridView25
        '
        Me.DataGridView25.AllowUserToAddRows = False
        Me.DataGridView25.AllowUserToDeleteRows = False
        Me.DataGridView25.AllowUserToOrderColumns = True
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.PowderBlue
        Me.DataGridView25.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle57
        Me.DataGridView25.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView25.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView25.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.numeropedido, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50, Me.FechaSincronizacion, Me.DataGridViewTextBoxColumn52, Me.SelPedido})
        Me.DataGridView25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView25.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView25.MultiSelect = False
        Me.DataGridView25.Name = "DataGridView25"
        Me.DataGridView25.RowHeadersWidth = 20
        Me.DataGridView25.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView25.Size = New System.Drawing.Size(1088, 475)
        Me.DataGridView25.TabIndex = 1
        '
        'numeropedido
        '
        Me.numeropedido.DataPropertyName = "numero"
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeropedido.DefaultCellStyle = DataGridViewCellStyle58
        Me.numeropedido.HeaderText = "Número"
        Me.numeropedido.Name = "numeropedido"
        Me.numeropedido.Width = 50
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.DataPropertyName = "email"
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DataGridViewTextBoxColumn45.DefaultCellStyle = DataGridViewCellStyle59
        Me.DataGridViewTextBoxColumn45.HeaderText = "Email"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.Width = 130
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.DataPropertyName = "NombreCliente"
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DataGridViewTextBoxColumn46.DefaultCellStyle = DataGridViewCellStyle60
        Me.DataGridViewTextBoxColumn46.HeaderText = "Nombre-apellidos"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.Width = 125
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.DataPropertyName = "DireccionPedido"
        Me.DataGridViewTextBoxColumn47.HeaderText = "Dirección"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.Width = 150
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.DataPropertyName = "PoblacionPedido"
        Me.DataGridViewTextBoxColumn48.HeaderText = "Población"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.DataPropertyName = "ProvinciaPedido"
        Me.DataGridViewTextBoxColumn49.HeaderText = "Provincia"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.Width = 80
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.DataPropertyName = "FechaPedido"
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DataGridViewTextBoxColumn50.DefaultCellStyle = DataGridViewCellStyle61
        Me.DataGridViewTextBoxColumn50.HeaderText = "Fecha pedido"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        '
        'FechaSincronizacion
        '
        Me.FechaSincronizacion.DataPropertyName = "FechaSincronizacion"
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FechaSincronizacion.DefaultCellStyle = DataGridViewCellStyle62
        Me.FechaSincronizacion.HeaderText = "Fecha sincro."
        Me.FechaSincronizacion.Name = "FechaSincronizacion"
        Me.FechaSincronizacion.ReadOnly = True
        '
        'DataGridViewTextBoxColumn52
        '
        Me.DataGridViewTextBoxColumn52.DataPropertyName = "Valid"
        Me.DataGridViewTextBoxColumn52.HeaderText = "Valido"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        Me.DataGridViewTextBoxColumn52.Width = 40
        '
        'SelPedido
        '
        Me.SelPedido.DataPropertyName = "sel"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewCellStyle63.NullValue = False
        Me.SelPedido.DefaultCellStyle = DataGridViewCellStyle63
        Me.SelPedido.HeaderText = "Sel"
        Me.SelPedido.Name = "SelPedido"
        Me.SelPedido.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SelPedido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.SelPedido.Width = 30
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Button152)
        Me.Panel10.Controls.Add(Me.Button156)
        Me.Panel10.Controls.Add(Me.Button153)
        Me.Panel10.Controls.Add(Me.Button155)
        Me.Panel10.Controls.Add(Me.Label50)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 509)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1088, 54)
        Me.Panel10.TabIndex = 4
        '
        'Button152
        '
        Me.Button152.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button152.Location = New System.Drawing.Point(128, 6)
        Me.Button152.Name = "Button152"
        Me.Button152.Size = New System.Drawing.Size(100, 30)
        Me.Button152.TabIndex = 8
        Me.Button152.Text = "Desmarcar todos"
        Me.Button152.UseVisualStyleBackColor = True
        '
        'Button156
        '
        Me.Button156.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button156.Location = New System.Drawing.Point(789, 6)
        Me.Button156.Name = "Button156"
        Me.Button156.Size = New System.Drawing.Size(185, 30)
        Me.Button156.TabIndex = 2
        Me.Button156.Text = "Anular descarga seleccionados"
        Me.Button156.UseVisualStyleBackColor = True
        '
        'Button153
        '
        Me.Button153.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button153.Location = New System.Drawing.Point(30, 6)
        Me.Button153.Name = "Button153"
        Me.Button153.Size = New System.Drawing.Size(92, 30)
        Me.Button153.TabIndex = 7
        Me.Button153.Text = "Marcar todos"
        Me.Button153.UseVisualStyleBackColor = True
        '
        'Button155
        '
        Me.Button155.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button155.Location = New System.Drawing.Point(597, 6)
        Me.Button155.Name = "Button155"
        Me.Button155.Size = New System.Drawing.Size(185, 30)
        Me.Button155.TabIndex = 3
        Me.Button155.Text = "Volver a descargar seleccionados"
        Me.Button155.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(596, 39)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(211, 13)
        Me.Label50.TabIndex = 6
        Me.Label50.Text = "Se descargará en la próxima sincronización"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Azure
        Me.Panel12.Controls.Add(Me.Button154)
        Me.Panel12.Controls.Add(Me.Label53)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1088, 34)
        Me.Panel12.TabIndex = 5
        '
        'Button154
        '
        Me.Button154.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button154.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button154.Location = New System.Drawing.Point(139, 3)
        Me.Button154.Name = "Button154"
        Me.Button154.Size = New System.Drawing.Size(185, 25)
        Me.Button154.TabIndex = 4
        Me.Button154.Text = "Listar pedidos de la web"
        Me.Button154.UseVisualStyleBackColor = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(21, 6)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(73, 20)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Pedidos"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar_pedidos, Me.ToolStripStatusLabel_pedidos})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 563)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(1088, 30)
        Me.StatusStrip2.TabIndex = 3
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripProgressBar_pedidos
        '
        Me.ToolStripProgressBar_pedidos.Name = "ToolStripProgressBar_pedidos"
        Me.ToolStripProgressBar_pedidos.Size = New System.Drawing.Size(100, 24)
        '
        'ToolStripStatusLabel_pedidos
        '
        Me.ToolStripStatusLabel_pedidos.Name = "ToolStripStatusLabel_pedidos"
        Me.ToolStripStatusLabel_pedidos.Size = New System.Drawing.Size(32, 25)
        Me.ToolStripStatusLabel_pedidos.Text = "Listo"
        '
        'TabPageIce
        '
        Me.TabPageIce.Controls.Add(Me.TabControl2)
        Me.TabPageIce.ImageIndex = 45
        Me.TabPageIce.Location = New System.Drawing.Point(4, 35)
        Me.TabPageIce.Name = "TabPageIce"
        Me.TabPageIce.Size = New System.Drawing.Size(1088, 593)
        Me.TabPageIce.TabIndex = 10
        Me.TabPageIce.Text = "icecat"
        Me.TabPageIce.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1088, 593)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox22)
        Me.TabPage6.Controls.Add(Me.GroupBox21)
        Me.TabPage6.Controls.Add(Me.GroupBox7)
        Me.TabPage6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1080, 567)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Familias de caracteristicas"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label35)
        Me.GroupBox22.Controls.Add(Me.Label39)
        Me.GroupBox22.Controls.Add(Me.Label38)
        Me.GroupBox22.Controls.Add(Me.TextBox21)
        Me.GroupBox22.Controls.Add(Me.Label37)
        Me.GroupBox22.Controls.Add(Me.Panel1)
        Me.GroupBox22.Controls.Add(Me.Label36)
        Me.GroupBox22.Controls.Add(Me.TextBox20)
        Me.GroupBox22.Controls.Add(Me.TextBox19)
        Me.GroupBox22.Controls.Add(Me.TreeView3)
        Me.GroupBox22.Controls.Add(Me.TreeView7)
        Me.GroupBox22.Controls.Add(Me.Button38)
        Me.GroupBox22.Controls.Add(Me.Button36)
        Me.GroupBox22.Controls.Add(Me.Button31)
        Me.GroupBox22.Controls.Add(Me.TreeView6)
        Me.GroupBox22.Controls.Add(Me.TreeView4)
        Me.GroupBox22.Controls.Add(Me.Button37)
        Me.GroupBox22.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox22.Location = New System.Drawing.Point(20, 69)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(938, 316)
        Me.GroupBox22.TabIndex = 47
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Categorizacion de carácteristicas en Icecat"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label35.Location = New System.Drawing.Point(20, 26)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(145, 13)
        Me.Label35.TabIndex = 32
        Me.Label35.Text = "Categorias de características"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label39.Location = New System.Drawing.Point(611, 201)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(212, 13)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "Caracteristicas a subir de las seleccionadas"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label38.Location = New System.Drawing.Point(329, 201)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(114, 13)
        Me.Label38.TabIndex = 35
        Me.Label38.Text = "Grupos Seleccionados"
        '
        'TextBox21
        '
        Me.TextBox21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox21.Location = New System.Drawing.Point(614, 40)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(243, 20)
        Me.TextBox21.TabIndex = 53
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label37.Location = New System.Drawing.Point(610, 26)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(78, 13)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "Características"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TreeView5)
        Me.Panel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(614, 63)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(299, 136)
        Me.Panel1.TabIndex = 39
        '
        'TreeView5
        '
        Me.TreeView5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TreeView5.CheckBoxes = True
        Me.TreeView5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.TreeView5.HideSelection = False
        Me.TreeView5.Location = New System.Drawing.Point(-1, -1)
        Me.TreeView5.Name = "TreeView5"
        Me.TreeView5.Size = New System.Drawing.Size(299, 136)
        Me.TreeView5.TabIndex = 24
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label36.Location = New System.Drawing.Point(328, 26)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(130, 13)
        Me.Label36.TabIndex = 33
        Me.Label36.Text = "Grupos de Características"
        '
        'TextBox20
        '
        Me.TextBox20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox20.Location = New System.Drawing.Point(332, 40)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(220, 20)
        Me.TextBox20.TabIndex = 52
        '
        'TextBox19
        '
        Me.TextBox19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TextBox19.Location = New System.Drawing.Point(23, 40)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(245, 20)
        Me.TextBox19.TabIndex = 48
        '
        'TreeView3
        '
        Me.TreeView3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TreeView3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TreeView3.HideSelection = False
        Me.TreeView3.Location = New System.Drawing.Point(23, 63)
        Me.TreeView3.Name = "TreeView3"
        Me.TreeView3.Size = New System.Drawing.Size(300, 246)
        Me.TreeView3.TabIndex = 21
        '
        'TreeView7
        '
        Me.TreeView7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TreeView7.CheckBoxes = True
        Me.TreeView7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TreeView7.FullRowSelect = True
        Me.TreeView7.HideSelection = False
        Me.TreeView7.Location = New System.Drawing.Point(614, 214)
        Me.TreeView7.Name = "TreeView7"
        Me.TreeView7.Size = New System.Drawing.Size(299, 95)
        Me.TreeView7.TabIndex = 31
    End Sub

End Class
