Partial Class Form_Eurowin_Amazon
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Eurowin_Amazon))
    Me.TabControl1 = New System.Windows.Forms.TabControl()
    Me.Home = New System.Windows.Forms.TabPage()
    Me.Panel_free = New System.Windows.Forms.Panel()
    Me.Label40 = New System.Windows.Forms.Label()
    Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
    Me.PanelControlServicio = New System.Windows.Forms.GroupBox()
    Me.Button3 = New System.Windows.Forms.Button()
    Me.RefrescarServicio = New System.Windows.Forms.Button()
    Me.LabelEstadoServicio = New System.Windows.Forms.Label()
    Me.EstadoServicio = New System.Windows.Forms.Label()
    Me.DetenerServicioAmazon = New System.Windows.Forms.Button()
    Me.Imagenes_44_31 = New System.Windows.Forms.ImageList(Me.components)
    Me.Button2 = New System.Windows.Forms.Button()
    Me.Button146 = New System.Windows.Forms.Button()
    Me.Label203 = New System.Windows.Forms.Label()
    Me.PictureBox21 = New System.Windows.Forms.PictureBox()
    Me.Tab_Amazon = New System.Windows.Forms.TabPage()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Button_preparaTablaProductos = New System.Windows.Forms.Button()
    Me.Button14 = New System.Windows.Forms.Button()
    Me.Button10 = New System.Windows.Forms.Button()
    Me.PanelConfiguracionParametros = New System.Windows.Forms.GroupBox()
    Me.TextBox_miIva = New System.Windows.Forms.TextBox()
    Me.Label27 = New System.Windows.Forms.Label()
    Me.TextBox_StockMin = New System.Windows.Forms.TextBox()
    Me.Label26 = New System.Windows.Forms.Label()
    Me.TextBox_miPrecioMinimo = New System.Windows.Forms.TextBox()
    Me.Label25 = New System.Windows.Forms.Label()
    Me.TextBox_miMargen = New System.Windows.Forms.TextBox()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Button11 = New System.Windows.Forms.Button()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.ListBox2 = New System.Windows.Forms.ListBox()
    Me.ListBox1 = New System.Windows.Forms.ListBox()
    Me.CheckBox86 = New System.Windows.Forms.CheckBox()
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
    Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ButtonRefresh = New System.Windows.Forms.Button()
    Me.Tab_Config = New System.Windows.Forms.TabPage()
    Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid()
    Me.Tab_Dropship = New System.Windows.Forms.TabPage()
    Me.TabControl15 = New System.Windows.Forms.TabControl()
    Me.TabPage_ERP = New System.Windows.Forms.TabPage()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.Label24 = New System.Windows.Forms.Label()
    Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
    Me.ComboBox1 = New System.Windows.Forms.ComboBox()
    Me.TabPage_Infortisa = New System.Windows.Forms.TabPage()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.ComboBox_Activo_Infortisa = New System.Windows.Forms.ComboBox()
    Me.Button9 = New System.Windows.Forms.Button()
    Me.TextBox_ficheroinfortisa = New System.Windows.Forms.TextBox()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.TextBox4 = New System.Windows.Forms.TextBox()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.TextBox_Infortisa_rutaFicheroWeb = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.TextBox3 = New System.Windows.Forms.TextBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.TextBox_infortisa_margen = New System.Windows.Forms.TextBox()
    Me.TextBox_infortisa_iva = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TabPage_Techdata = New System.Windows.Forms.TabPage()
    Me.Panel10 = New System.Windows.Forms.Panel()
    Me.ComboBox_Prices = New System.Windows.Forms.ComboBox()
    Me.Button13 = New System.Windows.Forms.Button()
    Me.TextBox_Prices = New System.Windows.Forms.TextBox()
    Me.Label23 = New System.Windows.Forms.Label()
    Me.TextBox13 = New System.Windows.Forms.TextBox()
    Me.Label22 = New System.Windows.Forms.Label()
    Me.Button12 = New System.Windows.Forms.Button()
    Me.TextBox12 = New System.Windows.Forms.TextBox()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.TextBox11 = New System.Windows.Forms.TextBox()
    Me.Label20 = New System.Windows.Forms.Label()
    Me.TextBox10 = New System.Windows.Forms.TextBox()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.ComboBox_Activo_TechData = New System.Windows.Forms.ComboBox()
    Me.Button8 = New System.Windows.Forms.Button()
    Me.ComboBox_Product = New System.Windows.Forms.ComboBox()
    Me.Button7 = New System.Windows.Forms.Button()
    Me.TextBox_Product = New System.Windows.Forms.TextBox()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.ComboBox_Mapping = New System.Windows.Forms.ComboBox()
    Me.Button6 = New System.Windows.Forms.Button()
    Me.TextBox_Mapping = New System.Windows.Forms.TextBox()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.ComboBox_PricesQB = New System.Windows.Forms.ComboBox()
    Me.Button5 = New System.Windows.Forms.Button()
    Me.TextBox_PricesQb = New System.Windows.Forms.TextBox()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.ComboBox_minQty = New System.Windows.Forms.ComboBox()
    Me.Button4 = New System.Windows.Forms.Button()
    Me.TextBox_MinQty = New System.Windows.Forms.TextBox()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.ComboBox_ficherokit = New System.Windows.Forms.ComboBox()
    Me.Button_fileKit = New System.Windows.Forms.Button()
    Me.TextBox_ficheroKit = New System.Windows.Forms.TextBox()
    Me.Label212 = New System.Windows.Forms.Label()
    Me.TabPage_IngramMicro = New System.Windows.Forms.TabPage()
    Me.ComboBox_Activo_Ingram = New System.Windows.Forms.ComboBox()
    Me.TabPage_Filtros = New System.Windows.Forms.TabPage()
    Me.Panel3 = New System.Windows.Forms.Panel()
    Me.DataGridView_Filtros = New System.Windows.Forms.DataGridView()
    Me.tab_productos = New System.Windows.Forms.TabPage()
    Me.Panel6 = New System.Windows.Forms.Panel()
    Me.Panel13 = New System.Windows.Forms.Panel()
    Me.DataGridView_products = New System.Windows.Forms.DataGridView()
    Me.Panel12 = New System.Windows.Forms.Panel()
    Me.categoryFIlter = New System.Windows.Forms.ComboBox()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.selectedFilterBox = New System.Windows.Forms.ComboBox()
    Me.txtGridSearch = New System.Windows.Forms.TextBox()
    Me.Panel5 = New System.Windows.Forms.Panel()
    Me.btnSelectAllRows = New System.Windows.Forms.Button()
    Me.btnZoomGrid = New System.Windows.Forms.Button()
    Me.Button_export = New System.Windows.Forms.Button()
    Me.Button15 = New System.Windows.Forms.Button()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.Panel11 = New System.Windows.Forms.Panel()
    Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
    Me.Panel8 = New System.Windows.Forms.Panel()
    Me.Panel9 = New System.Windows.Forms.Panel()
    Me.Panel7 = New System.Windows.Forms.Panel()
    Me.selectedProductImg = New System.Windows.Forms.PictureBox()
    Me.TabPage1 = New System.Windows.Forms.TabPage()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
    Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
    Me.Imagenes_56_28 = New System.Windows.Forms.ImageList(Me.components)
    Me.ServiceController_SQL = New System.ServiceProcess.ServiceController()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
    Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
    Me.ToolStripProgressBar2 = New System.Windows.Forms.ToolStripProgressBar()
    Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
    Me.stadisticsPanel1 = New System.Windows.Forms.Panel()
    Me.stadisticsPanel2 = New System.Windows.Forms.Panel()
    Me.stadisticsPanel3 = New System.Windows.Forms.Panel()
    Me.stadisticsPanel4 = New System.Windows.Forms.Panel()
    Me.titolPreuMig = New System.Windows.Forms.Label()
    Me.preuPromigLabel = New System.Windows.Forms.Label()
    Me.totalPtoductesLbl = New System.Windows.Forms.Label()
    Me.totalProductes = New System.Windows.Forms.Label()
    Me.productesGuanyPositiuLabel = New System.Windows.Forms.Label()
    Me.TabControl1.SuspendLayout()
    Me.Home.SuspendLayout()
    Me.Panel_free.SuspendLayout()
    Me.PanelControlServicio.SuspendLayout()
    CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Tab_Amazon.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.PanelConfiguracionParametros.SuspendLayout()
    Me.StatusStrip1.SuspendLayout()
    Me.Tab_Config.SuspendLayout()
    Me.Tab_Dropship.SuspendLayout()
    Me.TabControl15.SuspendLayout()
    Me.TabPage_ERP.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.TabPage_Infortisa.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.TabPage_Techdata.SuspendLayout()
    Me.Panel10.SuspendLayout()
    Me.TabPage_IngramMicro.SuspendLayout()
    Me.TabPage_Filtros.SuspendLayout()
    Me.Panel3.SuspendLayout()
    CType(Me.DataGridView_Filtros, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tab_productos.SuspendLayout()
    Me.Panel6.SuspendLayout()
    Me.Panel13.SuspendLayout()
    CType(Me.DataGridView_products, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel12.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel5.SuspendLayout()
    Me.Panel4.SuspendLayout()
    Me.Panel11.SuspendLayout()
    Me.Panel7.SuspendLayout()
    CType(Me.selectedProductImg, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage1.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.StatusStrip2.SuspendLayout()
    Me.stadisticsPanel1.SuspendLayout()
    Me.stadisticsPanel3.SuspendLayout()
    Me.SuspendLayout()
    '
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.Home)
    Me.TabControl1.Controls.Add(Me.Tab_Amazon)
    Me.TabControl1.Controls.Add(Me.Tab_Config)
    Me.TabControl1.Controls.Add(Me.Tab_Dropship)
    Me.TabControl1.Controls.Add(Me.tab_productos)
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TabControl1.ImageList = Me.Imagenes_44_31
    Me.TabControl1.Location = New System.Drawing.Point(0, 0)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(1019, 640)
    Me.TabControl1.TabIndex = 0
    '
    'Home
    '
    Me.Home.Controls.Add(Me.Panel_free)
    Me.Home.Controls.Add(Me.PanelControlServicio)
    Me.Home.Controls.Add(Me.Label203)
    Me.Home.Controls.Add(Me.PictureBox21)
    Me.Home.ImageIndex = 21
    Me.Home.Location = New System.Drawing.Point(4, 38)
    Me.Home.Name = "Home"
    Me.Home.Padding = New System.Windows.Forms.Padding(3)
    Me.Home.Size = New System.Drawing.Size(1011, 598)
    Me.Home.TabIndex = 0
    Me.Home.Text = "Home"
    Me.Home.ToolTipText = "Inicio"
    Me.Home.UseVisualStyleBackColor = True
    '
    'Panel_free
    '
    Me.Panel_free.Controls.Add(Me.Label40)
    Me.Panel_free.Controls.Add(Me.LinkLabel1)
    Me.Panel_free.Location = New System.Drawing.Point(8, 6)
    Me.Panel_free.Name = "Panel_free"
    Me.Panel_free.Size = New System.Drawing.Size(348, 100)
    Me.Panel_free.TabIndex = 55
    Me.Panel_free.Visible = False
    '
    'Label40
    '
    Me.Label40.AutoSize = True
    Me.Label40.Font = New System.Drawing.Font("Ravie", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label40.ForeColor = System.Drawing.Color.Maroon
    Me.Label40.Location = New System.Drawing.Point(14, 16)
    Me.Label40.Name = "Label40"
    Me.Label40.Size = New System.Drawing.Size(496, 76)
    Me.Label40.TabIndex = 54
    Me.Label40.Text = "Sin Licencia"
    '
    'LinkLabel1
    '
    Me.LinkLabel1.AutoSize = True
    Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LinkLabel1.Location = New System.Drawing.Point(63, 70)
    Me.LinkLabel1.Name = "LinkLabel1"
    Me.LinkLabel1.Size = New System.Drawing.Size(341, 29)
    Me.LinkLabel1.TabIndex = 53
    Me.LinkLabel1.TabStop = True
    Me.LinkLabel1.Text = "Actualiza en http://vendor.example"
    '
    'PanelControlServicio
    '
    Me.PanelControlServicio.Controls.Add(Me.Button3)
    Me.PanelControlServicio.Controls.Add(Me.RefrescarServicio)
    Me.PanelControlServicio.Controls.Add(Me.LabelEstadoServicio)
    Me.PanelControlServicio.Controls.Add(Me.EstadoServicio)
    Me.PanelControlServicio.Controls.Add(Me.DetenerServicioAmazon)
    Me.PanelControlServicio.Controls.Add(Me.Button2)
    Me.PanelControlServicio.Controls.Add(Me.Button146)
    Me.PanelControlServicio.Dock = System.Windows.Forms.DockStyle.Right
    Me.PanelControlServicio.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.PanelControlServicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.6!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PanelControlServicio.Location = New System.Drawing.Point(787, 3)
    Me.PanelControlServicio.Name = "PanelControlServicio"
    Me.PanelControlServicio.Size = New System.Drawing.Size(221, 592)
    Me.PanelControlServicio.TabIndex = 54
    Me.PanelControlServicio.TabStop = False
    Me.PanelControlServicio.Text = "Control del Servicio"
    '
    'Button3
    '
    Me.Button3.Location = New System.Drawing.Point(34, 241)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(97, 44)
    Me.Button3.TabIndex = 2
    Me.Button3.Text = "Salir"
    Me.Button3.UseVisualStyleBackColor = True
    '
    'RefrescarServicio
    '
    Me.RefrescarServicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RefrescarServicio.Location = New System.Drawing.Point(22, 147)
    Me.RefrescarServicio.Name = "RefrescarServicio"
    Me.RefrescarServicio.Size = New System.Drawing.Size(181, 32)
    Me.RefrescarServicio.TabIndex = 26
    Me.RefrescarServicio.Text = "Refrescar Estado Servicio"
    Me.RefrescarServicio.UseVisualStyleBackColor = True
    '
    'LabelEstadoServicio
    '
    Me.LabelEstadoServicio.AutoSize = True
    Me.LabelEstadoServicio.Location = New System.Drawing.Point(19, 140)
    Me.LabelEstadoServicio.Name = "LabelEstadoServicio"
    Me.LabelEstadoServicio.Size = New System.Drawing.Size(0, 22)
    Me.LabelEstadoServicio.TabIndex = 25
    '
    'EstadoServicio
    '
    Me.EstadoServicio.AutoSize = True
    Me.EstadoServicio.Location = New System.Drawing.Point(6, 150)
    Me.EstadoServicio.Name = "EstadoServicio"
    Me.EstadoServicio.Size = New System.Drawing.Size(0, 22)
    Me.EstadoServicio.TabIndex = 24
    '
    'DetenerServicioAmazon
    '
    Me.DetenerServicioAmazon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DetenerServicioAmazon.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.DetenerServicioAmazon.ImageKey = "btn_clients_normal_v2.png"
    Me.DetenerServicioAmazon.ImageList = Me.Imagenes_44_31
    Me.DetenerServicioAmazon.Location = New System.Drawing.Point(22, 69)
    Me.DetenerServicioAmazon.Name = "DetenerServicioAmazon"
    Me.DetenerServicioAmazon.Size = New System.Drawing.Size(181, 31)
    Me.DetenerServicioAmazon.TabIndex = 23
    Me.DetenerServicioAmazon.Text = "Parar Servicio"
    Me.DetenerServicioAmazon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.DetenerServicioAmazon.UseVisualStyleBackColor = True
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
    '
    'Button2
    '
    Me.Button2.Location = New System.Drawing.Point(34, 191)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(97, 44)
    Me.Button2.TabIndex = 1
    Me.Button2.Text = "Volver"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'Button146
    '
    Me.Button146.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button146.Location = New System.Drawing.Point(22, 107)
    Me.Button146.Name = "Button146"
    Me.Button146.Size = New System.Drawing.Size(181, 30)
    Me.Button146.TabIndex = 22
    Me.Button146.Text = "Iniciar Servicio"
    Me.Button146.UseVisualStyleBackColor = True
    '
    'Label203
    '
    Me.Label203.AutoSize = True
    Me.Label203.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label203.ForeColor = System.Drawing.Color.LightGreen
    Me.Label203.Location = New System.Drawing.Point(905, 21)
    Me.Label203.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label203.Name = "Label203"
    Me.Label203.Size = New System.Drawing.Size(251, 37)
    Me.Label203.TabIndex = 53
    Me.Label203.Text = "Obnovo 2020"
    Me.Label203.Visible = False
    '
    'PictureBox21
    '
    Me.PictureBox21.BackgroundImage = Global.ObnoVo.My.Resources.Resources.SPLASH
    Me.PictureBox21.Dock = System.Windows.Forms.DockStyle.Left
    Me.PictureBox21.Location = New System.Drawing.Point(3, 3)
    Me.PictureBox21.Name = "PictureBox21"
    Me.PictureBox21.Size = New System.Drawing.Size(934, 592)
    Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox21.TabIndex = 1
    Me.PictureBox21.TabStop = False
    '
    'Tab_Amazon
    '
    Me.Tab_Amazon.Controls.Add(Me.GroupBox1)
    Me.Tab_Amazon.Controls.Add(Me.PanelConfiguracionParametros)
    Me.Tab_Amazon.Controls.Add(Me.StatusStrip1)
    Me.Tab_Amazon.Controls.Add(Me.ButtonRefresh)
    Me.Tab_Amazon.ImageIndex = 32
    Me.Tab_Amazon.Location = New System.Drawing.Point(4, 38)
    Me.Tab_Amazon.Name = "Tab_Amazon"
    Me.Tab_Amazon.Padding = New System.Windows.Forms.Padding(3)
    Me.Tab_Amazon.Size = New System.Drawing.Size(1011, 598)
    Me.Tab_Amazon.TabIndex = 1
    Me.Tab_Amazon.Text = "Amazon"
    Me.Tab_Amazon.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Button_preparaTablaProductos)
    Me.GroupBox1.Controls.Add(Me.Button14)
    Me.GroupBox1.Controls.Add(Me.Button10)
    Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Right
    Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.GroupBox1.Location = New System.Drawing.Point(830, 3)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(178, 564)
    Me.GroupBox1.TabIndex = 53
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Acciones"
    '
    'Button_preparaTablaProductos
    '
    Me.Button_preparaTablaProductos.Location = New System.Drawing.Point(6, 29)
    Me.Button_preparaTablaProductos.Name = "Button_preparaTablaProductos"
    Me.Button_preparaTablaProductos.Size = New System.Drawing.Size(167, 44)
    Me.Button_preparaTablaProductos.TabIndex = 56
    Me.Button_preparaTablaProductos.Text = "PREPARAR TABLA"
    Me.Button_preparaTablaProductos.UseVisualStyleBackColor = True
    '
    'Button14
    '
    Me.Button14.Font = New System.Drawing.Font("Arial Unicode MS", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button14.Location = New System.Drawing.Point(6, 79)
    Me.Button14.Name = "Button14"
    Me.Button14.Size = New System.Drawing.Size(166, 46)
    Me.Button14.TabIndex = 57
    Me.Button14.Text = "Crear Fichero Amazon"
    Me.Button14.UseVisualStyleBackColor = True
    '
    'Button10
    '
    Me.Button10.Location = New System.Drawing.Point(7, 131)
    Me.Button10.Name = "Button10"
    Me.Button10.Size = New System.Drawing.Size(166, 44)
    Me.Button10.TabIndex = 53
    Me.Button10.Text = "SUBIR PRODUCTOS"
    Me.Button10.UseVisualStyleBackColor = True
    '
    'PanelConfiguracionParametros
    '
    Me.PanelConfiguracionParametros.Controls.Add(Me.TextBox_miIva)
    Me.PanelConfiguracionParametros.Controls.Add(Me.Label27)
    Me.PanelConfiguracionParametros.Controls.Add(Me.TextBox_StockMin)
    Me.PanelConfiguracionParametros.Controls.Add(Me.Label26)
    Me.PanelConfiguracionParametros.Controls.Add(Me.TextBox_miPrecioMinimo)
    Me.PanelConfiguracionParametros.Controls.Add(Me.Label25)
    Me.PanelConfiguracionParametros.Controls.Add(Me.TextBox_miMargen)
    Me.PanelConfiguracionParametros.Controls.Add(Me.Label12)
    Me.PanelConfiguracionParametros.Controls.Add(Me.Label18)
    Me.PanelConfiguracionParametros.Controls.Add(Me.Button11)
    Me.PanelConfiguracionParametros.Controls.Add(Me.Label17)
    Me.PanelConfiguracionParametros.Controls.Add(Me.ListBox2)
    Me.PanelConfiguracionParametros.Controls.Add(Me.ListBox1)
    Me.PanelConfiguracionParametros.Controls.Add(Me.CheckBox86)
    Me.PanelConfiguracionParametros.Dock = System.Windows.Forms.DockStyle.Left
    Me.PanelConfiguracionParametros.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PanelConfiguracionParametros.Location = New System.Drawing.Point(3, 3)
    Me.PanelConfiguracionParametros.Name = "PanelConfiguracionParametros"
    Me.PanelConfiguracionParametros.Size = New System.Drawing.Size(753, 564)
    Me.PanelConfiguracionParametros.TabIndex = 22
    Me.PanelConfiguracionParametros.TabStop = False
    Me.PanelConfiguracionParametros.Text = "Configuración"
    '
    'TextBox_miIva
    '
    Me.TextBox_miIva.Location = New System.Drawing.Point(236, 345)
    Me.TextBox_miIva.Name = "TextBox_miIva"
    Me.TextBox_miIva.Size = New System.Drawing.Size(59, 28)
    Me.TextBox_miIva.TabIndex = 65
    Me.TextBox_miIva.Text = "1.21"
    '
    'Label27
    '
    Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label27.Location = New System.Drawing.Point(134, 345)
    Me.Label27.Name = "Label27"
    Me.Label27.Size = New System.Drawing.Size(96, 28)
    Me.Label27.TabIndex = 64
    Me.Label27.Text = "IVA"
    Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TextBox_StockMin
    '
    Me.TextBox_StockMin.Location = New System.Drawing.Point(236, 410)
    Me.TextBox_StockMin.Name = "TextBox_StockMin"
    Me.TextBox_StockMin.Size = New System.Drawing.Size(59, 28)
    Me.TextBox_StockMin.TabIndex = 63
    Me.TextBox_StockMin.Text = "5"
    '
    'Label26
    '
    Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label26.Location = New System.Drawing.Point(134, 410)
    Me.Label26.Name = "Label26"
    Me.Label26.Size = New System.Drawing.Size(96, 28)
    Me.Label26.TabIndex = 62
    Me.Label26.Text = "Stock Min"
    Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TextBox_miPrecioMinimo
    '
    Me.TextBox_miPrecioMinimo.Location = New System.Drawing.Point(236, 376)
    Me.TextBox_miPrecioMinimo.Name = "TextBox_miPrecioMinimo"
    Me.TextBox_miPrecioMinimo.Size = New System.Drawing.Size(59, 28)
    Me.TextBox_miPrecioMinimo.TabIndex = 61
    Me.TextBox_miPrecioMinimo.Text = "5"
    '
    'Label25
    '
    Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label25.Location = New System.Drawing.Point(130, 376)
    Me.Label25.Name = "Label25"
    Me.Label25.Size = New System.Drawing.Size(100, 28)
    Me.Label25.TabIndex = 60
    Me.Label25.Text = "Precio Min"
    Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'TextBox_miMargen
    '
    Me.TextBox_miMargen.Location = New System.Drawing.Point(236, 311)
    Me.TextBox_miMargen.Name = "TextBox_miMargen"
    Me.TextBox_miMargen.Size = New System.Drawing.Size(59, 28)
    Me.TextBox_miMargen.TabIndex = 59
    Me.TextBox_miMargen.Text = "1.21"
    '
    'Label12
    '
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.Location = New System.Drawing.Point(134, 311)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(96, 28)
    Me.Label12.TabIndex = 58
    Me.Label12.Text = "Margen"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label18.Location = New System.Drawing.Point(2, 258)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(179, 28)
    Me.Label18.TabIndex = 55
    Me.Label18.Text = "Fuentes de datos"
    Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Button11
    '
    Me.Button11.Location = New System.Drawing.Point(662, 440)
    Me.Button11.Name = "Button11"
    Me.Button11.Size = New System.Drawing.Size(74, 33)
    Me.Button11.TabIndex = 52
    Me.Button11.Text = "Refrescar"
    Me.Button11.UseVisualStyleBackColor = True
    '
    'Label17
    '
    Me.Label17.AutoSize = True
    Me.Label17.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label17.Location = New System.Drawing.Point(243, 258)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(386, 28)
    Me.Label17.TabIndex = 51
    Me.Label17.Text = "Tareas en cola de Amazon (ultimas 10)"
    Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'ListBox2
    '
    Me.ListBox2.FormattingEnabled = True
    Me.ListBox2.ItemHeight = 22
    Me.ListBox2.Location = New System.Drawing.Point(6, 280)
    Me.ListBox2.Name = "ListBox2"
    Me.ListBox2.Size = New System.Drawing.Size(122, 136)
    Me.ListBox2.TabIndex = 54
    '
    'ListBox1
    '
    Me.ListBox1.FormattingEnabled = True
    Me.ListBox1.HorizontalScrollbar = True
    Me.ListBox1.ItemHeight = 22
    Me.ListBox1.Location = New System.Drawing.Point(301, 280)
    Me.ListBox1.Name = "ListBox1"
    Me.ListBox1.Size = New System.Drawing.Size(435, 136)
    Me.ListBox1.TabIndex = 50
    '
    'CheckBox86
    '
    Me.CheckBox86.AutoSize = True
    Me.CheckBox86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckBox86.Location = New System.Drawing.Point(28, 218)
    Me.CheckBox86.Name = "CheckBox86"
    Me.CheckBox86.Size = New System.Drawing.Size(370, 26)
    Me.CheckBox86.TabIndex = 23
    Me.CheckBox86.Text = "Activar facturación automática de Amazon"
    Me.CheckBox86.UseVisualStyleBackColor = True
    '
    'StatusStrip1
    '
    Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.ToolStripStatusLabel1})
    Me.StatusStrip1.Location = New System.Drawing.Point(3, 567)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(1005, 28)
    Me.StatusStrip1.TabIndex = 44
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'ToolStripProgressBar1
    '
    Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
    Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 22)
    '
    'ToolStripStatusLabel1
    '
    Me.ToolStripStatusLabel1.AutoSize = False
    Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
    Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(410, 23)
    Me.ToolStripStatusLabel1.Text = "."
    Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
    '
    'ButtonRefresh
    '
    Me.ButtonRefresh.AccessibleRole = System.Windows.Forms.AccessibleRole.None
    Me.ButtonRefresh.Enabled = False
    Me.ButtonRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ButtonRefresh.Location = New System.Drawing.Point(31, 582)
    Me.ButtonRefresh.Name = "ButtonRefresh"
    Me.ButtonRefresh.Size = New System.Drawing.Size(199, 32)
    Me.ButtonRefresh.TabIndex = 43
    Me.ButtonRefresh.Text = "Actualizar Tabla Facturas"
    Me.ButtonRefresh.UseVisualStyleBackColor = True
    '
    'Tab_Config
    '
    Me.Tab_Config.Controls.Add(Me.PropertyGrid1)
    Me.Tab_Config.ImageIndex = 3
    Me.Tab_Config.Location = New System.Drawing.Point(4, 38)
    Me.Tab_Config.Name = "Tab_Config"
    Me.Tab_Config.Size = New System.Drawing.Size(1011, 598)
    Me.Tab_Config.TabIndex = 3
    Me.Tab_Config.Text = "Config"
    Me.Tab_Config.UseVisualStyleBackColor = True
    '
    'PropertyGrid1
    '
    Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PropertyGrid1.Location = New System.Drawing.Point(0, 0)
    Me.PropertyGrid1.Name = "PropertyGrid1"
    Me.PropertyGrid1.Size = New System.Drawing.Size(1011, 598)
    Me.PropertyGrid1.TabIndex = 0
    '
    'Tab_Dropship
    '
    Me.Tab_Dropship.Controls.Add(Me.TabControl15)
    Me.Tab_Dropship.ImageKey = "btn_product_normal_v2.png"
    Me.Tab_Dropship.Location = New System.Drawing.Point(4, 38)
    Me.Tab_Dropship.Name = "Tab_Dropship"
    Me.Tab_Dropship.Size = New System.Drawing.Size(1011, 598)
    Me.Tab_Dropship.TabIndex = 2
    Me.Tab_Dropship.Text = "DropShip"
    Me.Tab_Dropship.ToolTipText = "Dropship elements"
    Me.Tab_Dropship.UseVisualStyleBackColor = True
    '
    'TabControl15
    '
    Me.TabControl15.Controls.Add(Me.TabPage_ERP)
    Me.TabControl15.Controls.Add(Me.TabPage_Infortisa)
    Me.TabControl15.Controls.Add(Me.TabPage_Techdata)
    Me.TabControl15.Controls.Add(Me.TabPage_IngramMicro)
    Me.TabControl15.Controls.Add(Me.TabPage_Filtros)
    Me.ComboBox_Activo_TechData.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "Amazon_Activo_TechData", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TabControl15.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TabControl15.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TabControl15.ItemSize = New System.Drawing.Size(83, 21)
    Me.TabControl15.Location = New System.Drawing.Point(0, 0)
    Me.TabControl15.Name = "TabControl15"
    Me.TabControl15.SelectedIndex = 0
    Me.TabControl15.Size = New System.Drawing.Size(1011, 598)
    Me.TabControl15.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
    Me.TabControl15.TabIndex = 2
    Me.TabControl15.Text = Global.ObnoVo.My.MySettings.Default.Amazon_Activo_TechData
    '
    'TabPage_ERP
    '
    Me.TabPage_ERP.Controls.Add(Me.Panel2)
    Me.TabPage_ERP.Location = New System.Drawing.Point(4, 25)
    Me.TabPage_ERP.Name = "TabPage_ERP"
    Me.TabPage_ERP.Size = New System.Drawing.Size(1003, 569)
    Me.TabPage_ERP.TabIndex = 4
    Me.TabPage_ERP.Text = "ERP"
    Me.TabPage_ERP.UseVisualStyleBackColor = True
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.Label24)
    Me.Panel2.Controls.Add(Me.CheckedListBox1)
    Me.Panel2.Controls.Add(Me.ComboBox1)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel2.Location = New System.Drawing.Point(0, 0)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(1003, 569)
    Me.Panel2.TabIndex = 0
    '
    'Label24
    '
    Me.Label24.AutoSize = True
    Me.Label24.Location = New System.Drawing.Point(17, 70)
    Me.Label24.Name = "Label24"
    Me.Label24.Size = New System.Drawing.Size(92, 23)
    Me.Label24.TabIndex = 22
    Me.Label24.Text = "Almacenes"
    '
    'CheckedListBox1
    '
    Me.CheckedListBox1.FormattingEnabled = True
    Me.CheckedListBox1.Location = New System.Drawing.Point(21, 110)
    Me.CheckedListBox1.Name = "CheckedListBox1"
    Me.CheckedListBox1.Size = New System.Drawing.Size(271, 329)
    Me.CheckedListBox1.TabIndex = 21
    '
    'ComboBox1
    '
    Me.ComboBox1.BackColor = System.Drawing.Color.Gainsboro
    Me.ComboBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "Amazon_Activo_ERP", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.ComboBox1.ForeColor = System.Drawing.Color.ForestGreen
    Me.ComboBox1.FormattingEnabled = True
    Me.ComboBox1.Items.AddRange(New Object() {"Activo", "Inactivo"})
    Me.ComboBox1.Location = New System.Drawing.Point(21, 25)
    Me.ComboBox1.Name = "ComboBox1"
    Me.ComboBox1.Size = New System.Drawing.Size(77, 31)
    Me.ComboBox1.TabIndex = 20
    Me.ComboBox1.Text = Global.ObnoVo.My.MySettings.Default.Amazon_Activo_ERP
    '
    'TabPage_Infortisa
    '
    Me.TabPage_Infortisa.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.TabPage_Infortisa.Controls.Add(Me.Panel1)
    Me.TabPage_Infortisa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
    Me.TabPage_Infortisa.Location = New System.Drawing.Point(4, 25)
    Me.TabPage_Infortisa.Name = "TabPage_Infortisa"
    Me.TabPage_Infortisa.Size = New System.Drawing.Size(1003, 569)
    Me.TabPage_Infortisa.TabIndex = 2
    Me.TabPage_Infortisa.Text = "Infortisa"
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
    Me.Panel1.Controls.Add(Me.ComboBox_Activo_Infortisa)
    Me.Panel1.Controls.Add(Me.Button9)
    Me.Panel1.Controls.Add(Me.TextBox_ficheroinfortisa)
    Me.Panel1.Controls.Add(Me.Label11)
    Me.Panel1.Controls.Add(Me.TextBox4)
    Me.Panel1.Controls.Add(Me.Label10)
    Me.Panel1.Controls.Add(Me.TextBox_Infortisa_rutaFicheroWeb)
    Me.Panel1.Controls.Add(Me.Label2)
    Me.Panel1.Controls.Add(Me.TextBox3)
    Me.Panel1.Controls.Add(Me.Label9)
    Me.Panel1.Controls.Add(Me.Label8)
    Me.Panel1.Controls.Add(Me.TextBox_infortisa_margen)
    Me.Panel1.Controls.Add(Me.TextBox_infortisa_iva)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(1003, 569)
    Me.Panel1.TabIndex = 0
    '
    'ComboBox_Activo_Infortisa
    '
    Me.ComboBox_Activo_Infortisa.BackColor = System.Drawing.Color.Gainsboro
    Me.ComboBox_Activo_Infortisa.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "Amazon_Activo_Infortisa", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.ComboBox_Activo_Infortisa.ForeColor = System.Drawing.Color.ForestGreen
    Me.ComboBox_Activo_Infortisa.FormattingEnabled = True
    Me.ComboBox_Activo_Infortisa.Items.AddRange(New Object() {"Activo", "Inactivo"})
    Me.ComboBox_Activo_Infortisa.Location = New System.Drawing.Point(14, 19)
    Me.ComboBox_Activo_Infortisa.Name = "ComboBox_Activo_Infortisa"
    Me.ComboBox_Activo_Infortisa.Size = New System.Drawing.Size(77, 31)
    Me.ComboBox_Activo_Infortisa.TabIndex = 19
    Me.ComboBox_Activo_Infortisa.Text = Global.ObnoVo.My.MySettings.Default.Amazon_Activo_Infortisa
    '
    'Button9
    '
    Me.Button9.Font = New System.Drawing.Font("Arial Unicode MS", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button9.Location = New System.Drawing.Point(709, 45)
    Me.Button9.Name = "Button9"
    Me.Button9.Size = New System.Drawing.Size(98, 36)
    Me.Button9.TabIndex = 18
    Me.Button9.Text = "Cargar"
    Me.Button9.UseVisualStyleBackColor = True
    '
    'TextBox_ficheroinfortisa
    '
    Me.TextBox_ficheroinfortisa.Location = New System.Drawing.Point(180, 73)
    Me.TextBox_ficheroinfortisa.Name = "TextBox_ficheroinfortisa"
    Me.TextBox_ficheroinfortisa.Size = New System.Drawing.Size(362, 30)
    Me.TextBox_ficheroinfortisa.TabIndex = 17
    Me.TextBox_ficheroinfortisa.Text = Global.ObnoVo.My.MySettings.Default.Infortisa_rutaFicheroLocal
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(79, 73)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(138, 28)
    Me.Label11.TabIndex = 16
    Me.Label11.Text = "Fichero local:"
    '
    'TextBox4
    '
    Me.TextBox4.Location = New System.Drawing.Point(180, 101)
    Me.TextBox4.Name = "TextBox4"
    Me.TextBox4.Size = New System.Drawing.Size(362, 30)
    Me.TextBox4.TabIndex = 15
    Me.TextBox4.Text = Global.ObnoVo.My.MySettings.Default.Infortisa_bridge_http
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.Location = New System.Drawing.Point(61, 101)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(161, 28)
    Me.Label10.TabIndex = 14
    Me.Label10.Text = "Bridge Infortisa:"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'TextBox_Infortisa_rutaFicheroWeb
    '
    Me.TextBox_Infortisa_rutaFicheroWeb.Location = New System.Drawing.Point(180, 45)
    Me.TextBox_Infortisa_rutaFicheroWeb.Name = "TextBox_Infortisa_rutaFicheroWeb"
    Me.TextBox_Infortisa_rutaFicheroWeb.Size = New System.Drawing.Size(362, 30)
    Me.TextBox_Infortisa_rutaFicheroWeb.TabIndex = 13
    Me.TextBox_Infortisa_rutaFicheroWeb.Text = Global.ObnoVo.My.MySettings.Default.Infortisa_rutaFichero
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(29, 45)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(217, 28)
    Me.Label2.TabIndex = 12
    Me.Label2.Text = "Rutas Fichero Stock :"
    '
    'TextBox3
    '
    Me.TextBox3.AcceptsReturn = True
    Me.TextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "infortisa_margen_amazon", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TextBox3.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox3.Location = New System.Drawing.Point(521, 182)
    Me.TextBox3.Name = "TextBox3"
    Me.TextBox3.Size = New System.Drawing.Size(42, 34)
    Me.TextBox3.TabIndex = 11
    Me.TextBox3.Text = Global.ObnoVo.My.MySettings.Default.infortisa_margen_amazon
    Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(373, 185)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(142, 24)
    Me.Label9.TabIndex = 10
    Me.Label9.Text = "Margen Amazon"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(103, 185)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(71, 24)
    Me.Label8.TabIndex = 9
    Me.Label8.Text = "Margen"
    '
    'TextBox_infortisa_margen
    '
    Me.TextBox_infortisa_margen.Location = New System.Drawing.Point(194, 186)
    Me.TextBox_infortisa_margen.Name = "TextBox_infortisa_margen"
    Me.TextBox_infortisa_margen.Size = New System.Drawing.Size(43, 30)
    Me.TextBox_infortisa_margen.TabIndex = 3
    Me.TextBox_infortisa_margen.Text = Global.ObnoVo.My.MySettings.Default.Infortisa_margen
    '
    'TextBox_infortisa_iva
    '
    Me.TextBox_infortisa_iva.AcceptsReturn = True
    Me.TextBox_infortisa_iva.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox_infortisa_iva.Location = New System.Drawing.Point(300, 183)
    Me.TextBox_infortisa_iva.Name = "TextBox_infortisa_iva"
    Me.TextBox_infortisa_iva.Size = New System.Drawing.Size(42, 34)
    Me.TextBox_infortisa_iva.TabIndex = 4
    Me.TextBox_infortisa_iva.Text = Global.ObnoVo.My.MySettings.Default.infortisa_iva
    Me.TextBox_infortisa_iva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(267, 185)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(33, 24)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Iva"
    '
    'TabPage_Techdata
    '
    Me.TabPage_Techdata.BackColor = System.Drawing.SystemColors.ButtonHighlight
    Me.TabPage_Techdata.Controls.Add(Me.Panel10)
    Me.TabPage_Techdata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
    Me.TabPage_Techdata.Location = New System.Drawing.Point(4, 25)
    Me.TabPage_Techdata.Name = "TabPage_Techdata"
    Me.TabPage_Techdata.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage_Techdata.Size = New System.Drawing.Size(1003, 569)
    Me.TabPage_Techdata.TabIndex = 0
    Me.TabPage_Techdata.Text = "TechData"
    '
    'Panel10
    '
    Me.Panel10.BackColor = System.Drawing.Color.WhiteSmoke
    Me.Panel10.Controls.Add(Me.ComboBox_Prices)
    Me.Panel10.Controls.Add(Me.Button13)
    Me.Panel10.Controls.Add(Me.TextBox_Prices)
    Me.Panel10.Controls.Add(Me.Label23)
    Me.Panel10.Controls.Add(Me.TextBox13)
    Me.Panel10.Controls.Add(Me.Label22)
    Me.Panel10.Controls.Add(Me.Button12)
    Me.Panel10.Controls.Add(Me.TextBox12)
    Me.Panel10.Controls.Add(Me.Label21)
    Me.Panel10.Controls.Add(Me.TextBox11)
    Me.Panel10.Controls.Add(Me.Label20)
    Me.Panel10.Controls.Add(Me.TextBox10)
    Me.Panel10.Controls.Add(Me.Label19)
    Me.Panel10.Controls.Add(Me.ComboBox_Activo_TechData)
    Me.Panel10.Controls.Add(Me.Button8)
    Me.Panel10.Controls.Add(Me.ComboBox_Product)
    Me.Panel10.Controls.Add(Me.Button7)
    Me.Panel10.Controls.Add(Me.TextBox_Product)
    Me.Panel10.Controls.Add(Me.Label16)
    Me.Panel10.Controls.Add(Me.ComboBox_Mapping)
    Me.Panel10.Controls.Add(Me.Button6)
    Me.Panel10.Controls.Add(Me.TextBox_Mapping)
    Me.Panel10.Controls.Add(Me.Label15)
    Me.Panel10.Controls.Add(Me.ComboBox_PricesQB)
    Me.Panel10.Controls.Add(Me.Button5)
    Me.Panel10.Controls.Add(Me.TextBox_PricesQb)
    Me.Panel10.Controls.Add(Me.Label14)
    Me.Panel10.Controls.Add(Me.ComboBox_minQty)
    Me.Panel10.Controls.Add(Me.Button4)
    Me.Panel10.Controls.Add(Me.TextBox_MinQty)
    Me.Panel10.Controls.Add(Me.Label13)
    Me.Panel10.Controls.Add(Me.ComboBox_ficherokit)
    Me.Panel10.Controls.Add(Me.Button_fileKit)
    Me.Panel10.Controls.Add(Me.TextBox_ficheroKit)
    Me.Panel10.Controls.Add(Me.Label212)
    Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel10.Location = New System.Drawing.Point(3, 3)
    Me.Panel10.Name = "Panel10"
    Me.Panel10.Size = New System.Drawing.Size(997, 563)
    Me.Panel10.TabIndex = 108
    '
    'ComboBox_Prices
    '
    Me.ComboBox_Prices.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_prices_separador", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.ComboBox_Prices.FormattingEnabled = True
    Me.ComboBox_Prices.Items.AddRange(New Object() {"PuntoComa", "Coma", "Tab"})
    Me.ComboBox_Prices.Location = New System.Drawing.Point(689, 237)
    Me.ComboBox_Prices.Name = "ComboBox_Prices"
    Me.ComboBox_Prices.Size = New System.Drawing.Size(121, 31)
    Me.ComboBox_Prices.TabIndex = 46
    Me.ComboBox_Prices.Text = Global.ObnoVo.My.MySettings.Default.techdata_prices_separador
    '
    'Button13
    '
    Me.Button13.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button13.Location = New System.Drawing.Point(622, 236)
    Me.Button13.Name = "Button13"
    Me.Button13.Size = New System.Drawing.Size(44, 29)
    Me.Button13.TabIndex = 45
    Me.Button13.Text = "..."
    Me.Button13.UseVisualStyleBackColor = True
    '
    'TextBox_Prices
    '
    Me.TextBox_Prices.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_FicheroPrices", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TextBox_Prices.Location = New System.Drawing.Point(202, 236)
    Me.TextBox_Prices.Name = "TextBox_Prices"
    Me.TextBox_Prices.Size = New System.Drawing.Size(423, 30)
    Me.TextBox_Prices.TabIndex = 43
    Me.TextBox_Prices.Text = Global.ObnoVo.My.MySettings.Default.techdata_FicheroPrices
    '
    'Label23
    '
    Me.Label23.AutoSize = True
    Me.Label23.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label23.Location = New System.Drawing.Point(50, 238)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(130, 24)
    Me.Label23.TabIndex = 44
    Me.Label23.Text = "Fichero Prices:"
    '
    'TextBox13
    '
    Me.TextBox13.Location = New System.Drawing.Point(214, 444)
    Me.TextBox13.Name = "TextBox13"
    Me.TextBox13.Size = New System.Drawing.Size(228, 30)
    Me.TextBox13.TabIndex = 42
    Me.TextBox13.Tag = "techdata_folder"
    Me.TextBox13.Text = "C:\Obnovo\TechData\"
    '
    'Label22
    '
    Me.Label22.AutoSize = True
    Me.Label22.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label22.Location = New System.Drawing.Point(66, 444)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(116, 24)
    Me.Label22.TabIndex = 41
    Me.Label22.Text = "Carpeta local"
    '
    'Button12
    '
    Me.Button12.Font = New System.Drawing.Font("Arial Unicode MS", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button12.Location = New System.Drawing.Point(448, 439)
    Me.Button12.Name = "Button12"
    Me.Button12.Size = New System.Drawing.Size(116, 36)
    Me.Button12.TabIndex = 40
    Me.Button12.Text = "Download"
    Me.Button12.UseVisualStyleBackColor = True
    '
    'TextBox12
    '
    Me.TextBox12.Location = New System.Drawing.Point(214, 418)
    Me.TextBox12.Name = "TextBox12"
    Me.TextBox12.Size = New System.Drawing.Size(228, 30)
    Me.TextBox12.TabIndex = 39
    Me.TextBox12.Tag = "techdata_pwd"
    Me.TextBox12.Text = "TECHDATA_PASSWORD"
    '
    'Label21
    '
    Me.Label21.AutoSize = True
    Me.Label21.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label21.Location = New System.Drawing.Point(66, 418)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(103, 24)
    Me.Label21.TabIndex = 38
    Me.Label21.Text = "Contraseña"
    '
    'TextBox11
    '
    Me.TextBox11.Location = New System.Drawing.Point(214, 387)
    Me.TextBox11.Name = "TextBox11"
    Me.TextBox11.Size = New System.Drawing.Size(228, 30)
    Me.TextBox11.TabIndex = 37
    Me.TextBox11.Tag = "techdata_usuario"
    Me.TextBox11.Text = "TECHDATA_USER"
    '
    'Label20
    '
    Me.Label20.AutoSize = True
    Me.Label20.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label20.Location = New System.Drawing.Point(66, 387)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(72, 24)
    Me.Label20.TabIndex = 36
    Me.Label20.Text = "Usuario"
    '
    'TextBox10
    '
    Me.TextBox10.Location = New System.Drawing.Point(214, 360)
    Me.TextBox10.Name = "TextBox10"
    Me.TextBox10.Size = New System.Drawing.Size(228, 30)
    Me.TextBox10.TabIndex = 35
    Me.TextBox10.Tag = "techdata_servidor"
    Me.TextBox10.Text = "ftp2.techdata-it-emea.com"
    '
    'Label19
    '
    Me.Label19.AutoSize = True
    Me.Label19.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label19.Location = New System.Drawing.Point(66, 360)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(77, 24)
    Me.Label19.TabIndex = 34
    Me.Label19.Text = "Servidor"
    '
    'ComboBox_Activo_TechData
    '
    Me.ComboBox_Activo_TechData.BackColor = System.Drawing.Color.Gainsboro
    Me.ComboBox_Activo_TechData.ForeColor = System.Drawing.Color.ForestGreen
    Me.ComboBox_Activo_TechData.FormattingEnabled = True
    Me.ComboBox_Activo_TechData.Items.AddRange(New Object() {"Activo", "Inactivo"})
    Me.ComboBox_Activo_TechData.Location = New System.Drawing.Point(20, 12)
    Me.ComboBox_Activo_TechData.Name = "ComboBox_Activo_TechData"
    Me.ComboBox_Activo_TechData.Size = New System.Drawing.Size(75, 31)
    Me.ComboBox_Activo_TechData.TabIndex = 33
    Me.ComboBox_Activo_TechData.Text = Global.ObnoVo.My.MySettings.Default.Amazon_Activo_TechData
    '
    'Button8
    '
    Me.Button8.Font = New System.Drawing.Font("Arial Unicode MS", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button8.Location = New System.Drawing.Point(734, 309)
    Me.Button8.Name = "Button8"
    Me.Button8.Size = New System.Drawing.Size(116, 36)
    Me.Button8.TabIndex = 32
    Me.Button8.Text = "Cargar"
    Me.Button8.UseVisualStyleBackColor = True
    '
    'ComboBox_Product
    '
    Me.ComboBox_Product.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_ficheroProduct_separador", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.ComboBox_Product.FormattingEnabled = True
    Me.ComboBox_Product.Items.AddRange(New Object() {"PuntoComa", "Coma", "Tab"})
    Me.ComboBox_Product.Location = New System.Drawing.Point(689, 201)
    Me.ComboBox_Product.Name = "ComboBox_Product"
    Me.ComboBox_Product.Size = New System.Drawing.Size(121, 31)
    Me.ComboBox_Product.TabIndex = 31
    Me.ComboBox_Product.Text = Global.ObnoVo.My.MySettings.Default.techdata_ficheroProduct_separador
    '
    'Button7
    '
    Me.Button7.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button7.Location = New System.Drawing.Point(622, 200)
    Me.Button7.Name = "Button7"
    Me.Button7.Size = New System.Drawing.Size(44, 29)
    Me.Button7.TabIndex = 30
    Me.Button7.Text = "..."
    Me.Button7.UseVisualStyleBackColor = True
    '
    'TextBox_Product
    '
    Me.TextBox_Product.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_ficheroProduct", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TextBox_Product.Location = New System.Drawing.Point(202, 200)
    Me.TextBox_Product.Name = "TextBox_Product"
    Me.TextBox_Product.Size = New System.Drawing.Size(423, 30)
    Me.TextBox_Product.TabIndex = 28
    Me.TextBox_Product.Text = Global.ObnoVo.My.MySettings.Default.techdata_ficheroProduct
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label16.Location = New System.Drawing.Point(50, 202)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(142, 24)
    Me.Label16.TabIndex = 29
    Me.Label16.Text = "Fichero Product:"
    '
    'ComboBox_Mapping
    '
    Me.ComboBox_Mapping.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_ficheroMapping_separador", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.ComboBox_Mapping.FormattingEnabled = True
    Me.ComboBox_Mapping.Items.AddRange(New Object() {"PuntoComa", "Coma", "Tab"})
    Me.ComboBox_Mapping.Location = New System.Drawing.Point(689, 165)
    Me.ComboBox_Mapping.Name = "ComboBox_Mapping"
    Me.ComboBox_Mapping.Size = New System.Drawing.Size(121, 31)
    Me.ComboBox_Mapping.TabIndex = 27
    Me.ComboBox_Mapping.Text = Global.ObnoVo.My.MySettings.Default.techdata_ficheroMapping_separador
    '
    'Button6
    '
    Me.Button6.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button6.Location = New System.Drawing.Point(622, 164)
    Me.Button6.Name = "Button6"
    Me.Button6.Size = New System.Drawing.Size(44, 29)
    Me.Button6.TabIndex = 26
    Me.Button6.Text = "..."
    Me.Button6.UseVisualStyleBackColor = True
    '
    'TextBox_Mapping
    '
    Me.TextBox_Mapping.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_ficheroMapping", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TextBox_Mapping.Location = New System.Drawing.Point(202, 164)
    Me.TextBox_Mapping.Name = "TextBox_Mapping"
    Me.TextBox_Mapping.Size = New System.Drawing.Size(423, 30)
    Me.TextBox_Mapping.TabIndex = 24
    Me.TextBox_Mapping.Text = Global.ObnoVo.My.MySettings.Default.techdata_ficheroMapping
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.Location = New System.Drawing.Point(50, 166)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(149, 24)
    Me.Label15.TabIndex = 25
    Me.Label15.Text = "Fichero Mapping:"
    '
    'ComboBox_PricesQB
    '
    Me.ComboBox_PricesQB.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_ficheroPricesQb_separador", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.ComboBox_PricesQB.FormattingEnabled = True
    Me.ComboBox_PricesQB.Items.AddRange(New Object() {"PuntoComa", "Coma", "Tab"})
    Me.ComboBox_PricesQB.Location = New System.Drawing.Point(689, 129)
    Me.ComboBox_PricesQB.Name = "ComboBox_PricesQB"
    Me.ComboBox_PricesQB.Size = New System.Drawing.Size(121, 31)
    Me.ComboBox_PricesQB.TabIndex = 23
    Me.ComboBox_PricesQB.Text = Global.ObnoVo.My.MySettings.Default.techdata_ficheroPricesQb_separador
    '
    'Button5
    '
    Me.Button5.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button5.Location = New System.Drawing.Point(622, 128)
    Me.Button5.Name = "Button5"
    Me.Button5.Size = New System.Drawing.Size(44, 31)
    Me.Button5.TabIndex = 22
    Me.Button5.Text = "..."
    Me.Button5.UseVisualStyleBackColor = True
    '
    'TextBox_PricesQb
    '
    Me.TextBox_PricesQb.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_ficheroPricesQb", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TextBox_PricesQb.Location = New System.Drawing.Point(202, 128)
    Me.TextBox_PricesQb.Name = "TextBox_PricesQb"
    Me.TextBox_PricesQb.Size = New System.Drawing.Size(423, 30)
    Me.TextBox_PricesQb.TabIndex = 20
    Me.TextBox_PricesQb.Text = Global.ObnoVo.My.MySettings.Default.techdata_ficheroPricesQb
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label14.Location = New System.Drawing.Point(29, 131)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(165, 24)
    Me.Label14.TabIndex = 21
    Me.Label14.Text = "Fichero Prices_QB:"
    '
    'ComboBox_minQty
    '
    Me.ComboBox_minQty.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_ficheroMinQty_separador", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.ComboBox_minQty.FormattingEnabled = True
    Me.ComboBox_minQty.Items.AddRange(New Object() {"Coma", "PuntoComa", "Tab"})
    Me.ComboBox_minQty.Location = New System.Drawing.Point(689, 93)
    Me.ComboBox_minQty.Name = "ComboBox_minQty"
    Me.ComboBox_minQty.Size = New System.Drawing.Size(121, 31)
    Me.ComboBox_minQty.TabIndex = 19
    Me.ComboBox_minQty.Text = Global.ObnoVo.My.MySettings.Default.techdata_ficheroMinQty_separador
    '
    'Button4
    '
    Me.Button4.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button4.Location = New System.Drawing.Point(622, 92)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(44, 29)
    Me.Button4.TabIndex = 18
    Me.Button4.Text = "..."
    Me.Button4.UseVisualStyleBackColor = True
    '
    'TextBox_MinQty
    '
    Me.TextBox_MinQty.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_ficheroMinQty", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TextBox_MinQty.Location = New System.Drawing.Point(202, 92)
    Me.TextBox_MinQty.Name = "TextBox_MinQty"
    Me.TextBox_MinQty.Size = New System.Drawing.Size(423, 30)
    Me.TextBox_MinQty.TabIndex = 16
    Me.TextBox_MinQty.Text = Global.ObnoVo.My.MySettings.Default.techdata_ficheroMinQty
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.Location = New System.Drawing.Point(50, 93)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(138, 24)
    Me.Label13.TabIndex = 17
    Me.Label13.Text = "Fichero Minqtyt:"
    '
    'ComboBox_ficherokit
    '
    Me.ComboBox_ficherokit.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_rutaficheroKit_separador", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.ComboBox_ficherokit.FormattingEnabled = True
    Me.ComboBox_ficherokit.Items.AddRange(New Object() {"PuntoComa", "Coma", "Tab"})
    Me.ComboBox_ficherokit.Location = New System.Drawing.Point(689, 57)
    Me.ComboBox_ficherokit.Name = "ComboBox_ficherokit"
    Me.ComboBox_ficherokit.Size = New System.Drawing.Size(121, 31)
    Me.ComboBox_ficherokit.TabIndex = 15
    Me.ComboBox_ficherokit.Text = Global.ObnoVo.My.MySettings.Default.techdata_rutaficheroKit_separador
    '
    'Button_fileKit
    '
    Me.Button_fileKit.Font = New System.Drawing.Font("Arial Unicode MS", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_fileKit.Location = New System.Drawing.Point(622, 56)
    Me.Button_fileKit.Name = "Button_fileKit"
    Me.Button_fileKit.Size = New System.Drawing.Size(44, 29)
    Me.Button_fileKit.TabIndex = 10
    Me.Button_fileKit.Text = "..."
    Me.Button_fileKit.UseVisualStyleBackColor = True
    '
    'TextBox_ficheroKit
    '
    Me.TextBox_ficheroKit.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "techdata_rutaficheroKit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TextBox_ficheroKit.Location = New System.Drawing.Point(202, 56)
    Me.TextBox_ficheroKit.Name = "TextBox_ficheroKit"
    Me.TextBox_ficheroKit.Size = New System.Drawing.Size(423, 30)
    Me.TextBox_ficheroKit.TabIndex = 1
    Me.TextBox_ficheroKit.Text = Global.ObnoVo.My.MySettings.Default.techdata_rutaficheroKit
    '
    'Label212
    '
    Me.Label212.AutoSize = True
    Me.Label212.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label212.Location = New System.Drawing.Point(50, 58)
    Me.Label212.Name = "Label212"
    Me.Label212.Size = New System.Drawing.Size(144, 24)
    Me.Label212.TabIndex = 6
    Me.Label212.Text = "Ruta Fichero Kit:"
    '
    'TabPage_IngramMicro
    '
    Me.TabPage_IngramMicro.Controls.Add(Me.ComboBox_Activo_Ingram)
    Me.TabPage_IngramMicro.Location = New System.Drawing.Point(4, 25)
    Me.TabPage_IngramMicro.Name = "TabPage_IngramMicro"
    Me.TabPage_IngramMicro.Size = New System.Drawing.Size(1003, 569)
    Me.TabPage_IngramMicro.TabIndex = 3
    Me.TabPage_IngramMicro.Text = "Ingram Micro"
    Me.TabPage_IngramMicro.UseVisualStyleBackColor = True
    '
    'ComboBox_Activo_Ingram
    '
    Me.ComboBox_Activo_Ingram.BackColor = System.Drawing.Color.Gainsboro
    Me.ComboBox_Activo_Ingram.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.ObnoVo.My.MySettings.Default, "Amazon_Activo_Ingram", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.ComboBox_Activo_Ingram.ForeColor = System.Drawing.Color.Firebrick
    Me.ComboBox_Activo_Ingram.FormattingEnabled = True
    Me.ComboBox_Activo_Ingram.Items.AddRange(New Object() {"Activo", "Inactivo"})
    Me.ComboBox_Activo_Ingram.Location = New System.Drawing.Point(18, 24)
    Me.ComboBox_Activo_Ingram.Name = "ComboBox_Activo_Ingram"
    Me.ComboBox_Activo_Ingram.Size = New System.Drawing.Size(81, 31)
    Me.ComboBox_Activo_Ingram.TabIndex = 34
    Me.ComboBox_Activo_Ingram.Text = Global.ObnoVo.My.MySettings.Default.Amazon_Activo_Ingram
    '
    'TabPage_Filtros
    '
    Me.TabPage_Filtros.Controls.Add(Me.Panel3)
    Me.TabPage_Filtros.Location = New System.Drawing.Point(4, 25)
    Me.TabPage_Filtros.Name = "TabPage_Filtros"
    Me.TabPage_Filtros.Size = New System.Drawing.Size(1003, 569)
    Me.TabPage_Filtros.TabIndex = 5
    Me.TabPage_Filtros.Text = "Filtros"
    Me.TabPage_Filtros.UseVisualStyleBackColor = True
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.DataGridView_Filtros)
    Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel3.Location = New System.Drawing.Point(0, 0)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(1003, 569)
    Me.Panel3.TabIndex = 0
    '
    'DataGridView_Filtros
    '
    Me.DataGridView_Filtros.AllowUserToOrderColumns = True
    Me.DataGridView_Filtros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DataGridView_Filtros.Dock = System.Windows.Forms.DockStyle.Fill
    Me.DataGridView_Filtros.Location = New System.Drawing.Point(0, 0)
    Me.DataGridView_Filtros.Name = "DataGridView_Filtros"
    Me.DataGridView_Filtros.Size = New System.Drawing.Size(1003, 569)
    Me.DataGridView_Filtros.TabIndex = 0
    '
    'tab_productos
    '
    Me.tab_productos.Controls.Add(Me.Panel6)
    Me.tab_productos.Controls.Add(Me.Panel5)
    Me.tab_productos.Controls.Add(Me.Panel4)
    Me.tab_productos.ImageIndex = 9
    Me.tab_productos.Location = New System.Drawing.Point(4, 38)
    Me.tab_productos.Name = "tab_productos"
    Me.tab_productos.Size = New System.Drawing.Size(1011, 598)
    Me.tab_productos.TabIndex = 4
    Me.tab_productos.Text = "Productos"
    Me.tab_productos.UseVisualStyleBackColor = True
    '
    'Panel6
    '
    Me.Panel6.Controls.Add(Me.Panel13)
    Me.Panel6.Controls.Add(Me.Panel12)
    Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel6.Location = New System.Drawing.Point(116, 0)
    Me.Panel6.Name = "Panel6"
    Me.Panel6.Size = New System.Drawing.Size(895, 356)
    Me.Panel6.TabIndex = 2
    '
    'Panel13
    '
    Me.Panel13.Controls.Add(Me.DataGridView_products)
    Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel13.Location = New System.Drawing.Point(0, 39)
    Me.Panel13.Name = "Panel13"
    Me.Panel13.Size = New System.Drawing.Size(895, 317)
    Me.Panel13.TabIndex = 5
    '
    'DataGridView_products
    '
    Me.DataGridView_products.AllowUserToAddRows = False
    Me.DataGridView_products.AllowUserToDeleteRows = False
    Me.DataGridView_products.AllowUserToResizeRows = False
    Me.DataGridView_products.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.DataGridView_products.Dock = System.Windows.Forms.DockStyle.Fill
    Me.DataGridView_products.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.DataGridView_products.EnableHeadersVisualStyles = False
    Me.DataGridView_products.Location = New System.Drawing.Point(0, 0)
    Me.DataGridView_products.Name = "DataGridView_products"
    Me.DataGridView_products.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DataGridView_products.ShowCellToolTips = False
    Me.DataGridView_products.ShowEditingIcon = False
    Me.DataGridView_products.Size = New System.Drawing.Size(895, 317)
    Me.DataGridView_products.TabIndex = 1
    '
    'Panel12
    '
    Me.Panel12.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.Panel12.Controls.Add(Me.categoryFIlter)
    Me.Panel12.Controls.Add(Me.PictureBox1)
    Me.Panel12.Controls.Add(Me.Label3)
    Me.Panel12.Controls.Add(Me.selectedFilterBox)
    Me.Panel12.Controls.Add(Me.txtGridSearch)
    Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel12.Location = New System.Drawing.Point(0, 0)
    Me.Panel12.Name = "Panel12"
    Me.Panel12.Size = New System.Drawing.Size(895, 39)
    Me.Panel12.TabIndex = 4
    '
    'categoryFIlter
    '
    Me.categoryFIlter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.categoryFIlter.FormattingEnabled = True
    Me.categoryFIlter.Items.AddRange(New Object() {"Marcar files amb guanys positius"})
    Me.categoryFIlter.Location = New System.Drawing.Point(358, 9)
    Me.categoryFIlter.Name = "categoryFIlter"
    Me.categoryFIlter.Size = New System.Drawing.Size(205, 21)
    Me.categoryFIlter.TabIndex = 5
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(274, 9)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(30, 20)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox1.TabIndex = 4
    Me.PictureBox1.TabStop = False
    '
    'Label3
    '
    Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(616, 12)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(61, 13)
    Me.Label3.TabIndex = 3
    Me.Label3.Text = "Buscar por:"
    '
    'selectedFilterBox
    '
    Me.selectedFilterBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.selectedFilterBox.FormattingEnabled = True
    Me.selectedFilterBox.Items.AddRange(New Object() {"Guanys < 15%", "Guanys < 35%", "Guanys < 50%", "Guanys < 100%", "Més de 6 unitats", "Preu de cost superior a 5€", "Precios competidor"})
    Me.selectedFilterBox.Location = New System.Drawing.Point(678, 9)
    Me.selectedFilterBox.Name = "selectedFilterBox"
    Me.selectedFilterBox.Size = New System.Drawing.Size(209, 21)
    Me.selectedFilterBox.TabIndex = 2
    '
    'txtGridSearch
    '
    Me.txtGridSearch.Location = New System.Drawing.Point(1, 9)
    Me.txtGridSearch.Name = "txtGridSearch"
    Me.txtGridSearch.Size = New System.Drawing.Size(272, 20)
    Me.txtGridSearch.TabIndex = 0
    '
    'Panel5
    '
    Me.Panel5.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.Panel5.Controls.Add(Me.btnSelectAllRows)
    Me.Panel5.Controls.Add(Me.btnZoomGrid)
    Me.Panel5.Controls.Add(Me.Button_export)
    Me.Panel5.Controls.Add(Me.Button15)
    Me.Panel5.Controls.Add(Me.Button1)
    Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
    Me.Panel5.Location = New System.Drawing.Point(0, 0)
    Me.Panel5.Name = "Panel5"
    Me.Panel5.Size = New System.Drawing.Size(116, 356)
    Me.Panel5.TabIndex = 0
    '
    'btnSelectAllRows
    '
    Me.btnSelectAllRows.Location = New System.Drawing.Point(19, 119)
    Me.btnSelectAllRows.Name = "btnSelectAllRows"
    Me.btnSelectAllRows.Size = New System.Drawing.Size(75, 23)
    Me.btnSelectAllRows.TabIndex = 4
    Me.btnSelectAllRows.Text = "Select All"
    Me.btnSelectAllRows.UseVisualStyleBackColor = True
    '
    'btnZoomGrid
    '
    Me.btnZoomGrid.Location = New System.Drawing.Point(19, 160)
    Me.btnZoomGrid.Name = "btnZoomGrid"
    Me.btnZoomGrid.Size = New System.Drawing.Size(75, 23)
    Me.btnZoomGrid.TabIndex = 3
    Me.btnZoomGrid.Text = "Zoom tabla"
    Me.btnZoomGrid.UseVisualStyleBackColor = True
    '
    'Button_export
    '
    Me.Button_export.Location = New System.Drawing.Point(19, 327)
    Me.Button_export.Name = "Button_export"
    Me.Button_export.Size = New System.Drawing.Size(75, 23)
    Me.Button_export.TabIndex = 2
    Me.Button_export.Text = "Export"
    Me.Button_export.UseVisualStyleBackColor = True
    '
    'Button15
    '
    Me.Button15.Location = New System.Drawing.Point(19, 78)
    Me.Button15.Name = "Button15"
    Me.Button15.Size = New System.Drawing.Size(75, 23)
    Me.Button15.TabIndex = 1
    Me.Button15.Text = "Cargar"
    Me.Button15.UseVisualStyleBackColor = True
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(19, 39)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(75, 23)
    Me.Button1.TabIndex = 0
    Me.Button1.Text = "Reload"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'Panel4
    '
    Me.Panel4.Controls.Add(Me.Panel11)
    Me.Panel4.Controls.Add(Me.Panel9)
    Me.Panel4.Controls.Add(Me.Panel7)
    Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel4.Location = New System.Drawing.Point(0, 356)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(1011, 242)
    Me.Panel4.TabIndex = 1
    '
    'Panel11
    '
    Me.Panel11.Controls.Add(Me.RichTextBox1)
    Me.Panel11.Controls.Add(Me.Panel8)
    Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel11.Location = New System.Drawing.Point(116, 0)
    Me.Panel11.Name = "Panel11"
    Me.Panel11.Size = New System.Drawing.Size(665, 242)
    Me.Panel11.TabIndex = 3
    '
    'RichTextBox1
    '
    Me.RichTextBox1.BackColor = System.Drawing.SystemColors.ControlLight
    Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Left
    Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
    Me.RichTextBox1.Name = "RichTextBox1"
    Me.RichTextBox1.Size = New System.Drawing.Size(590, 213)
    Me.RichTextBox1.TabIndex = 4
    Me.RichTextBox1.Text = ""
    '
    'Panel8
    '
    Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel8.Location = New System.Drawing.Point(0, 213)
    Me.Panel8.Name = "Panel8"
    Me.Panel8.Size = New System.Drawing.Size(665, 29)
    Me.Panel8.TabIndex = 3
    '
    'Panel9
    '
    Me.Panel9.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
    Me.Panel9.Location = New System.Drawing.Point(0, 0)
    Me.Panel9.Name = "Panel9"
    Me.Panel9.Size = New System.Drawing.Size(116, 242)
    Me.Panel9.TabIndex = 2
    '
    'Panel7
    '
    Me.Panel7.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.Panel7.Controls.Add(Me.selectedProductImg)
    Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
    Me.Panel7.Location = New System.Drawing.Point(781, 0)
    Me.Panel7.Name = "Panel7"
    Me.Panel7.Size = New System.Drawing.Size(230, 242)
    Me.Panel7.TabIndex = 1
    '
    'selectedProductImg
    '
    Me.selectedProductImg.BackColor = System.Drawing.SystemColors.Window
    Me.selectedProductImg.Dock = System.Windows.Forms.DockStyle.Fill
    Me.selectedProductImg.Location = New System.Drawing.Point(0, 0)
    Me.selectedProductImg.Name = "selectedProductImg"
    Me.selectedProductImg.Size = New System.Drawing.Size(230, 242)
    Me.selectedProductImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.selectedProductImg.TabIndex = 0
    Me.selectedProductImg.TabStop = False
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
    Me.TabPage1.Location = New System.Drawing.Point(4, 38)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage1.Size = New System.Drawing.Size(1011, 598)
    Me.TabPage1.TabIndex = 5
    Me.TabPage1.Text = "Estadistics"
    Me.TabPage1.UseVisualStyleBackColor = True
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 2
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.stadisticsPanel1, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.stadisticsPanel2, 1, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.stadisticsPanel3, 0, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.stadisticsPanel4, 1, 1)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 2
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(1005, 592)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Black
    Me.ImageList1.Images.SetKeyName(0, "ico_store.ico")
    Me.ImageList1.Images.SetKeyName(1, "icono2.bmp")
    Me.ImageList1.Images.SetKeyName(2, "icono.bmp")
    Me.ImageList1.Images.SetKeyName(3, "icono.ico")
    Me.ImageList1.Images.SetKeyName(4, "logo.jpg")
    Me.ImageList1.Images.SetKeyName(5, "mundo.bmp")
    Me.ImageList1.Images.SetKeyName(6, "IconoEW.bmp")
    Me.ImageList1.Images.SetKeyName(7, "Stop1NormalRed.png")
    Me.ImageList1.Images.SetKeyName(8, "StepForwardPressed.png")
    Me.ImageList1.Images.SetKeyName(9, "StepForwardNormalBlue.png")
    Me.ImageList1.Images.SetKeyName(10, "Crystal_Clear_app_package_network.png")
    Me.ImageList1.Images.SetKeyName(11, "Crystal_Clear_action_reload.png")
    Me.ImageList1.Images.SetKeyName(12, "AdminOrders.gif")
    Me.ImageList1.Images.SetKeyName(13, "carrito.JPG")
    Me.ImageList1.Images.SetKeyName(14, "icecat.png")
    Me.ImageList1.Images.SetKeyName(15, "guardar.png")
    Me.ImageList1.Images.SetKeyName(16, "Crystal_Clear_kdm_user_female.png")
    Me.ImageList1.Images.SetKeyName(17, "Crystal_Clear_app_package.png")
    Me.ImageList1.Images.SetKeyName(18, "16961530772135287349.png")
    Me.ImageList1.Images.SetKeyName(19, "12398810161831274493.png")
    Me.ImageList1.Images.SetKeyName(20, "magnifier.png")
    '
    'ImageList2
    '
    Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList2.Images.SetKeyName(0, "Misc13.ico")
    Me.ImageList2.Images.SetKeyName(1, "disabled.gif")
    '
    'ImageList3
    '
    Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList3.Images.SetKeyName(0, "sinlogo.jpg")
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
    '
    'ServiceController_SQL
    '
    Try : Me.ServiceController_SQL.ServiceName = "SQLAgent$SQLEXPRESS" : Catch ex As NotImplementedException : End Try
    '
    'OpenFileDialog1
    '
    Me.OpenFileDialog1.FileName = "OpenFileDialog1"
    '
    'StatusStrip2
    '
    Me.StatusStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
    Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar2, Me.ToolStripStatusLabel2})
    Me.StatusStrip2.Location = New System.Drawing.Point(0, 610)
    Me.StatusStrip2.Name = "StatusStrip2"
    Me.StatusStrip2.Size = New System.Drawing.Size(1019, 30)
    Me.StatusStrip2.TabIndex = 1
    Me.StatusStrip2.Text = "StatusStrip2"
    '
    'ToolStripProgressBar2
    '
    Me.ToolStripProgressBar2.AutoSize = False
    Me.ToolStripProgressBar2.Name = "ToolStripProgressBar2"
    Me.ToolStripProgressBar2.Size = New System.Drawing.Size(300, 24)
    '
    'ToolStripStatusLabel2
    '
    Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
    Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(17, 25)
    Me.ToolStripStatusLabel2.Text = " "
    '
    'stadisticsPanel1
    '
    Me.stadisticsPanel1.Controls.Add(Me.totalProductes)
    Me.stadisticsPanel1.Controls.Add(Me.totalPtoductesLbl)
    Me.stadisticsPanel1.Controls.Add(Me.preuPromigLabel)
    Me.stadisticsPanel1.Controls.Add(Me.titolPreuMig)
    Me.stadisticsPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.stadisticsPanel1.Location = New System.Drawing.Point(3, 3)
    Me.stadisticsPanel1.Name = "stadisticsPanel1"
    Me.stadisticsPanel1.Size = New System.Drawing.Size(496, 290)
    Me.stadisticsPanel1.TabIndex = 0
    '
    'stadisticsPanel2
    '
    Me.stadisticsPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.stadisticsPanel2.Location = New System.Drawing.Point(505, 3)
    Me.stadisticsPanel2.Name = "stadisticsPanel2"
    Me.stadisticsPanel2.Size = New System.Drawing.Size(497, 290)
    Me.stadisticsPanel2.TabIndex = 1
    '
    'stadisticsPanel3
    '
    Me.stadisticsPanel3.Controls.Add(Me.productesGuanyPositiuLabel)
    Me.stadisticsPanel3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.stadisticsPanel3.Location = New System.Drawing.Point(3, 299)
    Me.stadisticsPanel3.Name = "stadisticsPanel3"
    Me.stadisticsPanel3.Size = New System.Drawing.Size(496, 290)
    Me.stadisticsPanel3.TabIndex = 2
    '
    'stadisticsPanel4
    '
    Me.stadisticsPanel4.Dock = System.Windows.Forms.DockStyle.Fill
    Me.stadisticsPanel4.Location = New System.Drawing.Point(505, 299)
    Me.stadisticsPanel4.Name = "stadisticsPanel4"
    Me.stadisticsPanel4.Size = New System.Drawing.Size(497, 290)
    Me.stadisticsPanel4.TabIndex = 3
    '
    'titolPreuMig
    '
    Me.titolPreuMig.AutoSize = True
    Me.titolPreuMig.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.titolPreuMig.Location = New System.Drawing.Point(17, 21)
    Me.titolPreuMig.Name = "titolPreuMig"
    Me.titolPreuMig.Size = New System.Drawing.Size(269, 25)
    Me.titolPreuMig.TabIndex = 0
    Me.titolPreuMig.Text = "Guany mig dels productes:"
    '
    'preuPromigLabel
    '
    Me.preuPromigLabel.AutoSize = True
    Me.preuPromigLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.preuPromigLabel.Location = New System.Drawing.Point(292, 21)
    Me.preuPromigLabel.Name = "preuPromigLabel"
    Me.preuPromigLabel.Size = New System.Drawing.Size(26, 25)
    Me.preuPromigLabel.TabIndex = 1
    Me.preuPromigLabel.Text = "X"
    '
    'totalPtoductesLbl
    '
    Me.totalPtoductesLbl.AutoSize = True
    Me.totalPtoductesLbl.Location = New System.Drawing.Point(19, 57)
    Me.totalPtoductesLbl.Name = "totalPtoductesLbl"
    Me.totalPtoductesLbl.Size = New System.Drawing.Size(61, 13)
    Me.totalPtoductesLbl.TabIndex = 2
    Me.totalPtoductesLbl.Text = "Prodcutes: "
    '
    'totalProductes
    '
    Me.totalProductes.AutoSize = True
    Me.totalProductes.Location = New System.Drawing.Point(86, 57)
    Me.totalProductes.Name = "totalProductes"
    Me.totalProductes.Size = New System.Drawing.Size(14, 13)
    Me.totalProductes.TabIndex = 3
    Me.totalProductes.Text = "X"
    '
    'productesGuanyPositiuLabel
    '
    Me.productesGuanyPositiuLabel.AutoSize = True
    Me.productesGuanyPositiuLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.productesGuanyPositiuLabel.Location = New System.Drawing.Point(22, 26)
    Me.productesGuanyPositiuLabel.Name = "productesGuanyPositiuLabel"
    Me.productesGuanyPositiuLabel.Size = New System.Drawing.Size(354, 25)
    Me.productesGuanyPositiuLabel.TabIndex = 0
    Me.productesGuanyPositiuLabel.Text = "Nº de productes amb guany positiu:"
    '
    'Form_Eurowin_Amazon
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1019, 640)
    Me.Controls.Add(Me.StatusStrip2)
    Me.Controls.Add(Me.TabControl1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "Form_Eurowin_Amazon"
    Me.Text = "Obnovo"
    Me.TabControl1.ResumeLayout(False)
    Me.Home.ResumeLayout(False)
    Me.Home.PerformLayout()
    Me.Panel_free.ResumeLayout(False)
    Me.Panel_free.PerformLayout()
    Me.PanelControlServicio.ResumeLayout(False)
    Me.PanelControlServicio.PerformLayout()
    CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Tab_Amazon.ResumeLayout(False)
    Me.Tab_Amazon.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.PanelConfiguracionParametros.ResumeLayout(False)
    Me.PanelConfiguracionParametros.PerformLayout()
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.Tab_Config.ResumeLayout(False)
    Me.Tab_Dropship.ResumeLayout(False)
    Me.TabControl15.ResumeLayout(False)
    Me.TabPage_ERP.ResumeLayout(False)
    Me.Panel2.ResumeLayout(False)
    Me.Panel2.PerformLayout()
    Me.TabPage_Infortisa.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.TabPage_Techdata.ResumeLayout(False)
    Me.Panel10.ResumeLayout(False)
    Me.Panel10.PerformLayout()
    Me.TabPage_IngramMicro.ResumeLayout(False)
    Me.TabPage_Filtros.ResumeLayout(False)
    Me.Panel3.ResumeLayout(False)
    CType(Me.DataGridView_Filtros, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tab_productos.ResumeLayout(False)
    Me.Panel6.ResumeLayout(False)
    Me.Panel13.ResumeLayout(False)
    CType(Me.DataGridView_products, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel12.ResumeLayout(False)
    Me.Panel12.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel5.ResumeLayout(False)
    Me.Panel4.ResumeLayout(False)
    Me.Panel11.ResumeLayout(False)
    Me.Panel7.ResumeLayout(False)
    CType(Me.selectedProductImg, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage1.ResumeLayout(False)
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.StatusStrip2.ResumeLayout(False)
    Me.StatusStrip2.PerformLayout()
    Me.stadisticsPanel1.ResumeLayout(False)
    Me.stadisticsPanel1.PerformLayout()
    Me.stadisticsPanel3.ResumeLayout(False)
    Me.stadisticsPanel3.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub

End Class
