Partial Class Form_inicio2
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_inicio2))
        Me.PanelLateralSideMenu = New System.Windows.Forms.Panel()
        Me.PanelLateral3 = New System.Windows.Forms.Panel()
        Me.PanelLateral2 = New System.Windows.Forms.Panel()
        Me.PanelLateral1 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnInfoLicencia = New System.Windows.Forms.Button()
        Me.PanelConectarSubmenu = New System.Windows.Forms.Panel()
        Me.btnConnectToGroup = New System.Windows.Forms.Button()
        Me.btnNewGroup = New System.Windows.Forms.Button()
        Me.btnConectar = New System.Windows.Forms.Button()
        Me.PanelLogo = New System.Windows.Forms.Panel()
        Me.btnMenuDropDown = New System.Windows.Forms.PictureBox()
        Me.PanelChildForm = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ConfiguracionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarEnRegistreriaWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrarAccionesEnObnovologToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogDelSQLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrarPerformanceSQLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearEstructurasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnyWhereToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescargarObnovoLatestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ACercaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelChildNuevaConexion = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextboxGrupoEmpresa = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel_s50 = New System.Windows.Forms.Panel()
        Me.MetroButton2 = New MetroFramework.Controls.MetroButton()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.MetroButton1 = New MetroFramework.Controls.MetroButton()
        Me.S50_catalog = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox_S50_userwindows = New System.Windows.Forms.CheckBox()
        Me.S50_userSQL = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.S50_ServerSQL = New System.Windows.Forms.TextBox()
        Me.S50_pwdSQL = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SyncTo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SyncFrom = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.PanelChildConnect = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_Grupos = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox_NombreTienda = New System.Windows.Forms.TextBox()
        Me.ButtonEntrar = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox_Tiendas = New System.Windows.Forms.ComboBox()
        Me.PanelChildInfoLicencia = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.WebBrowser_infoLic = New System.Windows.Forms.WebBrowser()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.timerSlow = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTipHome = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmOcultarMenu = New System.Windows.Forms.Timer(Me.components)
        Me.tmMostrarMenu = New System.Windows.Forms.Timer(Me.components)
        Me.PanelLateralSideMenu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelConectarSubmenu.SuspendLayout()
        Me.PanelLogo.SuspendLayout()
        CType(Me.btnMenuDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelChildForm.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelChildNuevaConexion.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel_s50.SuspendLayout()
        Me.PanelChildConnect.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.PanelChildInfoLicencia.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelLateralSideMenu
        '
        Me.PanelLateralSideMenu.AutoScroll = True
        Me.PanelLateralSideMenu.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.PanelLateralSideMenu.Controls.Add(Me.PanelLateral3)
        Me.PanelLateralSideMenu.Controls.Add(Me.PanelLateral2)
        Me.PanelLateralSideMenu.Controls.Add(Me.PanelLateral1)
        Me.PanelLateralSideMenu.Controls.Add(Me.Panel1)
        Me.PanelLateralSideMenu.Controls.Add(Me.btnSalir)
        Me.PanelLateralSideMenu.Controls.Add(Me.btnInfoLicencia)
        Me.PanelLateralSideMenu.Controls.Add(Me.PanelConectarSubmenu)
        Me.PanelLateralSideMenu.Controls.Add(Me.btnConectar)
        Me.PanelLateralSideMenu.Controls.Add(Me.PanelLogo)
        Me.PanelLateralSideMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelLateralSideMenu.Location = New System.Drawing.Point(0, 0)
        Me.PanelLateralSideMenu.Name = "PanelLateralSideMenu"
        Me.PanelLateralSideMenu.Size = New System.Drawing.Size(240, 561)
        Me.PanelLateralSideMenu.TabIndex = 0
        '
        'PanelLateral3
        '
        Me.PanelLateral3.BackColor = System.Drawing.SystemColors.Highlight
        Me.PanelLateral3.Location = New System.Drawing.Point(0, 218)
        Me.PanelLateral3.Name = "PanelLateral3"
        Me.PanelLateral3.Size = New System.Drawing.Size(5, 50)
        Me.PanelLateral3.TabIndex = 7
        '
        'PanelLateral2
        '
        Me.PanelLateral2.BackColor = System.Drawing.SystemColors.Highlight
        Me.PanelLateral2.Location = New System.Drawing.Point(0, 168)
        Me.PanelLateral2.Name = "PanelLateral2"
        Me.PanelLateral2.Size = New System.Drawing.Size(5, 50)
        Me.PanelLateral2.TabIndex = 7
        '
        'PanelLateral1
        '
        Me.PanelLateral1.BackColor = System.Drawing.SystemColors.Highlight
        Me.PanelLateral1.Location = New System.Drawing.Point(0, 33)
        Me.PanelLateral1.Name = "PanelLateral1"
        Me.PanelLateral1.Size = New System.Drawing.Size(5, 50)
        Me.PanelLateral1.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 434)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 127)
        Me.Panel1.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(222, 78)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalir.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSalir.FlatAppearance.BorderSize = 0
        Me.btnSalir.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.btnSalir.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.Image = CType(resources.GetObject("btnSalir.Image"), System.Drawing.Image)
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.Location = New System.Drawing.Point(0, 218)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.btnSalir.Size = New System.Drawing.Size(240, 50)
        Me.btnSalir.TabIndex = 4
        Me.btnSalir.Text = "Cerrar sesion"
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'btnInfoLicencia
        '
        Me.btnInfoLicencia.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnInfoLicencia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInfoLicencia.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnInfoLicencia.FlatAppearance.BorderSize = 0
        Me.btnInfoLicencia.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.btnInfoLicencia.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnInfoLicencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfoLicencia.Image = CType(resources.GetObject("btnInfoLicencia.Image"), System.Drawing.Image)
        Me.btnInfoLicencia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInfoLicencia.Location = New System.Drawing.Point(0, 168)
        Me.btnInfoLicencia.Name = "btnInfoLicencia"
        Me.btnInfoLicencia.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.btnInfoLicencia.Size = New System.Drawing.Size(240, 50)
        Me.btnInfoLicencia.TabIndex = 3
        Me.btnInfoLicencia.Text = "Información de licencia"
        Me.btnInfoLicencia.UseVisualStyleBackColor = False
        '
        'PanelConectarSubmenu
        '
        Me.PanelConectarSubmenu.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PanelConectarSubmenu.Controls.Add(Me.btnConnectToGroup)
        Me.PanelConectarSubmenu.Controls.Add(Me.btnNewGroup)
        Me.PanelConectarSubmenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelConectarSubmenu.Location = New System.Drawing.Point(0, 83)
        Me.PanelConectarSubmenu.Name = "PanelConectarSubmenu"
        Me.PanelConectarSubmenu.Size = New System.Drawing.Size(240, 85)
        Me.PanelConectarSubmenu.TabIndex = 2
        '
        'btnConnectToGroup
        '
        Me.btnConnectToGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnConnectToGroup.FlatAppearance.BorderSize = 0
        Me.btnConnectToGroup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnConnectToGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConnectToGroup.Location = New System.Drawing.Point(0, 40)
        Me.btnConnectToGroup.Name = "btnConnectToGroup"
        Me.btnConnectToGroup.Padding = New System.Windows.Forms.Padding(35, 0, 0, 0)
        Me.btnConnectToGroup.Size = New System.Drawing.Size(240, 40)
        Me.btnConnectToGroup.TabIndex = 1
        Me.btnConnectToGroup.Text = "Conectarse a un grupo"
        Me.btnConnectToGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConnectToGroup.UseVisualStyleBackColor = True
        '
        'btnNewGroup
        '
        Me.btnNewGroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnNewGroup.FlatAppearance.BorderSize = 0
        Me.btnNewGroup.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnNewGroup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.btnNewGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewGroup.Location = New System.Drawing.Point(0, 0)
        Me.btnNewGroup.Name = "btnNewGroup"
        Me.btnNewGroup.Padding = New System.Windows.Forms.Padding(35, 0, 0, 0)
        Me.btnNewGroup.Size = New System.Drawing.Size(240, 40)
        Me.btnNewGroup.TabIndex = 0
        Me.btnNewGroup.Text = "Nuevo grupo"
        Me.btnNewGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewGroup.UseVisualStyleBackColor = True
        '
        'btnConectar
        '
        Me.btnConectar.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnConectar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConectar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnConectar.FlatAppearance.BorderSize = 0
        Me.btnConectar.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.btnConectar.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnConectar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConectar.Image = CType(resources.GetObject("btnConectar.Image"), System.Drawing.Image)
        Me.btnConectar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConectar.Location = New System.Drawing.Point(0, 33)
        Me.btnConectar.Name = "btnConectar"
        Me.btnConectar.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.btnConectar.Size = New System.Drawing.Size(240, 50)
        Me.btnConectar.TabIndex = 1
        Me.btnConectar.Text = "Iniciar sesión"
        Me.btnConectar.UseVisualStyleBackColor = False
        '
        'PanelLogo
        '
        Me.PanelLogo.Controls.Add(Me.btnMenuDropDown)
        Me.PanelLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLogo.Location = New System.Drawing.Point(0, 0)
        Me.PanelLogo.Name = "PanelLogo"
        Me.PanelLogo.Size = New System.Drawing.Size(240, 33)
        Me.PanelLogo.TabIndex = 0
        '
        'btnMenuDropDown
        '
        Me.btnMenuDropDown.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnMenuDropDown.Image = CType(resources.GetObject("btnMenuDropDown.Image"), System.Drawing.Image)
        Me.btnMenuDropDown.Location = New System.Drawing.Point(0, 0)
        Me.btnMenuDropDown.Name = "btnMenuDropDown"
        Me.btnMenuDropDown.Size = New System.Drawing.Size(59, 33)
        Me.btnMenuDropDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnMenuDropDown.TabIndex = 6
        Me.btnMenuDropDown.TabStop = False
        '
        'PanelChildForm
        '
        Me.PanelChildForm.Controls.Add(Me.MenuStrip1)
        Me.PanelChildForm.Controls.Add(Me.PanelChildNuevaConexion)
        Me.PanelChildForm.Controls.Add(Me.PanelChildConnect)
        Me.PanelChildForm.Controls.Add(Me.PanelChildInfoLicencia)
        Me.PanelChildForm.Controls.Add(Me.PictureBox2)
        Me.PanelChildForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelChildForm.Location = New System.Drawing.Point(240, 0)
        Me.PanelChildForm.Name = "PanelChildForm"
        Me.PanelChildForm.Size = New System.Drawing.Size(694, 561)
        Me.PanelChildForm.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfiguracionToolStripMenuItem, Me.AyudaToolStripMenuItem, Me.ACercaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(694, 24)
        Me.MenuStrip1.TabIndex = 94
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ConfiguracionToolStripMenuItem
        '
        Me.ConfiguracionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuardarEnRegistreriaWindowsToolStripMenuItem, Me.LogsToolStripMenuItem, Me.CrearEstructurasToolStripMenuItem, Me.GuardarConfigToolStripMenuItem, Me.AnyWhereToolStripMenuItem, Me.DescargarObnovoLatestToolStripMenuItem, Me.SalirToolStripMenuItem})
        Me.ConfiguracionToolStripMenuItem.Name = "ConfiguracionToolStripMenuItem"
        Me.ConfiguracionToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.ConfiguracionToolStripMenuItem.Text = "Configuracion"
        '
        'GuardarEnRegistreriaWindowsToolStripMenuItem
        '
        Me.GuardarEnRegistreriaWindowsToolStripMenuItem.Checked = True
        Me.GuardarEnRegistreriaWindowsToolStripMenuItem.CheckOnClick = True
        Me.GuardarEnRegistreriaWindowsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.GuardarEnRegistreriaWindowsToolStripMenuItem.Name = "GuardarEnRegistreriaWindowsToolStripMenuItem"
        Me.GuardarEnRegistreriaWindowsToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.GuardarEnRegistreriaWindowsToolStripMenuItem.Text = "Guardar en registreria windows"
        '
        'LogsToolStripMenuItem
        '
        Me.LogsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrarAccionesEnObnovologToolStripMenuItem, Me.LogDelSQLToolStripMenuItem, Me.RegistrarPerformanceSQLToolStripMenuItem})
        Me.LogsToolStripMenuItem.Name = "LogsToolStripMenuItem"
        Me.LogsToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.LogsToolStripMenuItem.Text = "Logs"
        '
        'RegistrarAccionesEnObnovologToolStripMenuItem
        '
        Me.RegistrarAccionesEnObnovologToolStripMenuItem.Checked = True
        Me.RegistrarAccionesEnObnovologToolStripMenuItem.CheckOnClick = True
        Me.RegistrarAccionesEnObnovologToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RegistrarAccionesEnObnovologToolStripMenuItem.Name = "RegistrarAccionesEnObnovologToolStripMenuItem"
        Me.RegistrarAccionesEnObnovologToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.RegistrarAccionesEnObnovologToolStripMenuItem.Text = "Log acciones en obnovo.log"
        '
        'LogDelSQLToolStripMenuItem
        '
        Me.LogDelSQLToolStripMenuItem.CheckOnClick = True
        Me.LogDelSQLToolStripMenuItem.Name = "LogDelSQLToolStripMenuItem"
        Me.LogDelSQLToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.LogDelSQLToolStripMenuItem.Text = "Log SQL en obnovo.log"
        '
        'RegistrarPerformanceSQLToolStripMenuItem
        '
        Me.RegistrarPerformanceSQLToolStripMenuItem.CheckOnClick = True
        Me.RegistrarPerformanceSQLToolStripMenuItem.Name = "RegistrarPerformanceSQLToolStripMenuItem"
        Me.RegistrarPerformanceSQLToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.RegistrarPerformanceSQLToolStripMenuItem.Text = "Log performance del SQL"
        '
        'CrearEstructurasToolStripMenuItem
        '
        Me.CrearEstructurasToolStripMenuItem.Name = "CrearEstructurasToolStripMenuItem"
        Me.CrearEstructurasToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.CrearEstructurasToolStripMenuItem.Text = "Crear Estructuras"
        '
        'GuardarConfigToolStripMenuItem
        '
        Me.GuardarConfigToolStripMenuItem.Name = "GuardarConfigToolStripMenuItem"
        Me.GuardarConfigToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.GuardarConfigToolStripMenuItem.Text = "Guardar configuración"
        '
        'AnyWhereToolStripMenuItem
        '
        Me.AnyWhereToolStripMenuItem.Name = "AnyWhereToolStripMenuItem"
        Me.AnyWhereToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.AnyWhereToolStripMenuItem.Text = "AnyDesk"
        '
        'DescargarObnovoLatestToolStripMenuItem
        '
        Me.DescargarObnovoLatestToolStripMenuItem.Name = "DescargarObnovoLatestToolStripMenuItem"
        Me.DescargarObnovoLatestToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.DescargarObnovoLatestToolStripMenuItem.Text = "Descargar Obnovo_Latest"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'ACercaToolStripMenuItem
        '
        Me.ACercaToolStripMenuItem.Name = "ACercaToolStripMenuItem"
        Me.ACercaToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.ACercaToolStripMenuItem.Text = "A cerca de"
        '
        'PanelChildNuevaConexion
        '
        Me.PanelChildNuevaConexion.Controls.Add(Me.Button5)
        Me.PanelChildNuevaConexion.Controls.Add(Me.Button2)
        Me.PanelChildNuevaConexion.Controls.Add(Me.GroupBox1)
        Me.PanelChildNuevaConexion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelChildNuevaConexion.Location = New System.Drawing.Point(0, 0)
        Me.PanelChildNuevaConexion.Name = "PanelChildNuevaConexion"
        Me.PanelChildNuevaConexion.Size = New System.Drawing.Size(694, 561)
        Me.PanelChildNuevaConexion.TabIndex = 1
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.ImageKey = "salir.png"
        Me.Button5.Location = New System.Drawing.Point(543, 488)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(77, 39)
        Me.Button5.TabIndex = 48
        Me.Button5.Text = "Salir"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.ImageKey = "btn_save_hov.png"
        Me.Button2.Location = New System.Drawing.Point(354, 488)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(181, 39)
        Me.Button2.TabIndex = 47
        Me.Button2.Text = "Guardar Config"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.SyncTo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.SyncFrom)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox1.Location = New System.Drawing.Point(59, 58)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(565, 427)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configuración del grupo de tiendas seleccionado"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl1.Location = New System.Drawing.Point(4, 182)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(557, 241)
        Me.TabControl1.TabIndex = 88
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(549, 212)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Local"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.TextboxGrupoEmpresa)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(543, 206)
        Me.Panel3.TabIndex = 84
        '
        'Button3
        '
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(435, 14)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(37, 22)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextboxGrupoEmpresa
        '
        Me.TextboxGrupoEmpresa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextboxGrupoEmpresa.Location = New System.Drawing.Point(185, 55)
        Me.TextboxGrupoEmpresa.Margin = New System.Windows.Forms.Padding(4)
        Me.TextboxGrupoEmpresa.Name = "TextboxGrupoEmpresa"
        Me.TextboxGrupoEmpresa.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TextboxGrupoEmpresa.Size = New System.Drawing.Size(250, 22)
        Me.TextboxGrupoEmpresa.TabIndex = 83
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 14)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 16)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "Ruta terminal de EuroWin"
        '
        'TextBox1
        '
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(185, 14)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(250, 22)
        Me.TextBox1.TabIndex = 7
        '
        'TextBox3
        '
        Me.TextBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(185, 95)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox3.Size = New System.Drawing.Size(250, 22)
        Me.TextBox3.TabIndex = 10
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(13, 96)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(154, 16)
        Me.Label40.TabIndex = 67
        Me.Label40.Text = "Contraseña SQL (opcial)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(38, 55)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Grupo de empresas"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel_s50)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(549, 212)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Remoto"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel_s50
        '
        Me.Panel_s50.Controls.Add(Me.MetroButton2)
        Me.Panel_s50.Controls.Add(Me.Button4)
        Me.Panel_s50.Controls.Add(Me.MetroButton1)
        Me.Panel_s50.Controls.Add(Me.S50_catalog)
        Me.Panel_s50.Controls.Add(Me.Label11)
        Me.Panel_s50.Controls.Add(Me.CheckBox_S50_userwindows)
        Me.Panel_s50.Controls.Add(Me.S50_userSQL)
        Me.Panel_s50.Controls.Add(Me.Label8)
        Me.Panel_s50.Controls.Add(Me.S50_ServerSQL)
        Me.Panel_s50.Controls.Add(Me.S50_pwdSQL)
        Me.Panel_s50.Controls.Add(Me.Label9)
        Me.Panel_s50.Controls.Add(Me.Label10)
        Me.Panel_s50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_s50.Location = New System.Drawing.Point(3, 3)
        Me.Panel_s50.Name = "Panel_s50"
        Me.Panel_s50.Size = New System.Drawing.Size(543, 206)
        Me.Panel_s50.TabIndex = 85
        '
        'MetroButton2
        '
        Me.MetroButton2.Location = New System.Drawing.Point(410, 14)
        Me.MetroButton2.Name = "MetroButton2"
        Me.MetroButton2.Size = New System.Drawing.Size(75, 23)
        Me.MetroButton2.TabIndex = 92
        Me.MetroButton2.Text = ":::"
        Me.MetroButton2.UseSelectable = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Help
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.ImageIndex = 7
        Me.Button4.Location = New System.Drawing.Point(357, 134)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(21, 13)
        Me.Button4.TabIndex = 91
        Me.Button4.UseMnemonic = False
        Me.Button4.UseVisualStyleBackColor = True
        '
        'MetroButton1
        '
        Me.MetroButton1.Location = New System.Drawing.Point(410, 128)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(75, 23)
        Me.MetroButton1.TabIndex = 90
        Me.MetroButton1.Text = "TEST"
        Me.MetroButton1.UseSelectable = True
        '
        'S50_catalog
        '
        Me.S50_catalog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.S50_catalog.Location = New System.Drawing.Point(185, 44)
        Me.S50_catalog.Margin = New System.Windows.Forms.Padding(4)
        Me.S50_catalog.Name = "S50_catalog"
        Me.S50_catalog.Size = New System.Drawing.Size(203, 22)
        Me.S50_catalog.TabIndex = 89
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(8, 41)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 16)
        Me.Label11.TabIndex = 88
        Me.Label11.Text = "BBDD"
        '
        'CheckBox_S50_userwindows
        '
        Me.CheckBox_S50_userwindows.AutoSize = True
        Me.CheckBox_S50_userwindows.Checked = True
        Me.CheckBox_S50_userwindows.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_S50_userwindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_S50_userwindows.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.CheckBox_S50_userwindows.Location = New System.Drawing.Point(5, 84)
        Me.CheckBox_S50_userwindows.Name = "CheckBox_S50_userwindows"
        Me.CheckBox_S50_userwindows.Size = New System.Drawing.Size(134, 17)
        Me.CheckBox_S50_userwindows.TabIndex = 87
        Me.CheckBox_S50_userwindows.Text = "Usar Usuario Windows"
        Me.CheckBox_S50_userwindows.UseVisualStyleBackColor = True
        '
        'S50_userSQL
        '
        Me.S50_userSQL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.S50_userSQL.Location = New System.Drawing.Point(185, 99)
        Me.S50_userSQL.Margin = New System.Windows.Forms.Padding(4)
        Me.S50_userSQL.Name = "S50_userSQL"
        Me.S50_userSQL.Size = New System.Drawing.Size(203, 22)
        Me.S50_userSQL.TabIndex = 83
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 14)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Servidor SQL"
        '
        'S50_ServerSQL
        '
        Me.S50_ServerSQL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.S50_ServerSQL.Location = New System.Drawing.Point(185, 14)
        Me.S50_ServerSQL.Margin = New System.Windows.Forms.Padding(4)
        Me.S50_ServerSQL.Name = "S50_ServerSQL"
        Me.S50_ServerSQL.Size = New System.Drawing.Size(203, 22)
        Me.S50_ServerSQL.TabIndex = 7
        '
        'S50_pwdSQL
        '
        Me.S50_pwdSQL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.S50_pwdSQL.Location = New System.Drawing.Point(185, 129)
        Me.S50_pwdSQL.Margin = New System.Windows.Forms.Padding(4)
        Me.S50_pwdSQL.Name = "S50_pwdSQL"
        Me.S50_pwdSQL.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.S50_pwdSQL.Size = New System.Drawing.Size(203, 22)
        Me.S50_pwdSQL.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(13, 129)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 16)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Contraseña SQL "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(38, 99)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 16)
        Me.Label10.TabIndex = 78
        Me.Label10.Text = "Usuario SQL"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(235, 98)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 16)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "A"
        '
        'SyncTo
        '
        Me.SyncTo.DisplayMember = "nombre"
        Me.SyncTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SyncTo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SyncTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyncTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.SyncTo.FormattingEnabled = True
        Me.SyncTo.Items.AddRange(New Object() {"AliBay", "Amazon", "GoogleProducts", "PrestaShop 1.6", "PrestaShop 1.7", "WooCommerce"})
        Me.SyncTo.Location = New System.Drawing.Point(281, 95)
        Me.SyncTo.Margin = New System.Windows.Forms.Padding(4)
        Me.SyncTo.MaxDropDownItems = 13
        Me.SyncTo.Name = "SyncTo"
        Me.SyncTo.Size = New System.Drawing.Size(179, 24)
        Me.SyncTo.TabIndex = 81
        Me.SyncTo.ValueMember = "codigo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 95)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 16)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "De"
        '
        'SyncFrom
        '
        Me.SyncFrom.DisplayMember = "nombre"
        Me.SyncFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SyncFrom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SyncFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyncFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.SyncFrom.FormattingEnabled = True
        Me.SyncFrom.Items.AddRange(New Object() {"AhoraERP", "Axapta", "Eurowin", "S200", "S50", "Navision", "SAP", "Sap Business One"})
        Me.SyncFrom.Location = New System.Drawing.Point(57, 95)
        Me.SyncFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.SyncFrom.MaxDropDownItems = 13
        Me.SyncFrom.Name = "SyncFrom"
        Me.SyncFrom.Size = New System.Drawing.Size(168, 24)
        Me.SyncFrom.TabIndex = 79
        Me.SyncFrom.ValueMember = "codigo"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(8, 68)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(97, 16)
        Me.Label44.TabIndex = 65
        Me.Label44.Text = "Nombre Grupo"
        '
        'TextBox2
        '
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(156, 65)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(304, 22)
        Me.TextBox2.TabIndex = 9
        '
        'PanelChildConnect
        '
        Me.PanelChildConnect.Controls.Add(Me.GroupBox3)
        Me.PanelChildConnect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelChildConnect.Location = New System.Drawing.Point(0, 0)
        Me.PanelChildConnect.Name = "PanelChildConnect"
        Me.PanelChildConnect.Size = New System.Drawing.Size(694, 561)
        Me.PanelChildConnect.TabIndex = 89
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ComboBox_Grupos)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.TextBox_NombreTienda)
        Me.GroupBox3.Controls.Add(Me.ButtonEntrar)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.ComboBox_Tiendas)
        Me.GroupBox3.Location = New System.Drawing.Point(46, 110)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(585, 349)
        Me.GroupBox3.TabIndex = 93
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Connectarse a una tienda"
        '
        'ComboBox_Grupos
        '
        Me.ComboBox_Grupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Grupos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_Grupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Grupos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox_Grupos.FormattingEnabled = True
        Me.ComboBox_Grupos.Items.AddRange(New Object() {"Grupo prestashop 1", "Grupo prestashop 2", "Grupo prestashop 3", "Grupo prestashop 4"})
        Me.ComboBox_Grupos.Location = New System.Drawing.Point(108, 44)
        Me.ComboBox_Grupos.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_Grupos.Name = "ComboBox_Grupos"
        Me.ComboBox_Grupos.Size = New System.Drawing.Size(454, 24)
        Me.ComboBox_Grupos.TabIndex = 86
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(40, 195)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "Nombre Tienda"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(36, 52)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "Grupos"
        '
        'TextBox_NombreTienda
        '
        Me.TextBox_NombreTienda.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_NombreTienda.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.TextBox_NombreTienda.Location = New System.Drawing.Point(213, 196)
        Me.TextBox_NombreTienda.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_NombreTienda.Name = "TextBox_NombreTienda"
        Me.TextBox_NombreTienda.Size = New System.Drawing.Size(347, 21)
        Me.TextBox_NombreTienda.TabIndex = 92
        '
        'ButtonEntrar
        '
        Me.ButtonEntrar.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ButtonEntrar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ButtonEntrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonEntrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonEntrar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ButtonEntrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonEntrar.ImageKey = "btn_editar_push.png"
        Me.ButtonEntrar.Location = New System.Drawing.Point(410, 255)
        Me.ButtonEntrar.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEntrar.Name = "ButtonEntrar"
        Me.ButtonEntrar.Size = New System.Drawing.Size(150, 39)
        Me.ButtonEntrar.TabIndex = 89
        Me.ButtonEntrar.Text = "Ver Tienda"
        Me.ButtonEntrar.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(36, 140)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "Tiendas del grupo"
        '
        'ComboBox_Tiendas
        '
        Me.ComboBox_Tiendas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Tiendas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_Tiendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Tiendas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.ComboBox_Tiendas.FormattingEnabled = True
        Me.ComboBox_Tiendas.Items.AddRange(New Object() {"Tienda prestashop 0"})
        Me.ComboBox_Tiendas.Location = New System.Drawing.Point(213, 140)
        Me.ComboBox_Tiendas.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox_Tiendas.MaxDropDownItems = 13
        Me.ComboBox_Tiendas.Name = "ComboBox_Tiendas"
        Me.ComboBox_Tiendas.Size = New System.Drawing.Size(350, 23)
        Me.ComboBox_Tiendas.TabIndex = 88
        '
        'PanelChildInfoLicencia
        '
        Me.PanelChildInfoLicencia.Controls.Add(Me.GroupBox2)
        Me.PanelChildInfoLicencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelChildInfoLicencia.Location = New System.Drawing.Point(0, 0)
        Me.PanelChildInfoLicencia.Name = "PanelChildInfoLicencia"
        Me.PanelChildInfoLicencia.Size = New System.Drawing.Size(694, 561)
        Me.PanelChildInfoLicencia.TabIndex = 49
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.WebBrowser_infoLic)
        Me.GroupBox2.Location = New System.Drawing.Point(59, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(566, 342)
        Me.GroupBox2.TabIndex = 88
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informacion Licencia"
        '
        'Button8
        '
        Me.Button8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button8.Location = New System.Drawing.Point(28, 258)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(10, 22)
        Me.Button8.TabIndex = 90
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button7.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.ImageKey = "btn_editar_push.png"
        Me.Button7.Location = New System.Drawing.Point(426, 259)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(111, 39)
        Me.Button7.TabIndex = 88
        Me.Button7.Text = "Gestionar"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'WebBrowser_infoLic
        '
        Me.WebBrowser_infoLic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser_infoLic.Location = New System.Drawing.Point(3, 0)
        Me.WebBrowser_infoLic.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser_infoLic.Name = "WebBrowser_infoLic"
        Me.WebBrowser_infoLic.Size = New System.Drawing.Size(552, 224)
        Me.WebBrowser_infoLic.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox2.Image = My.Resources.Resources.SPLASH
        Me.PictureBox2.Location = New System.Drawing.Point(1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(693, 561)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'timerSlow
        '
        Me.timerSlow.Interval = 600000
        '
        'tmOcultarMenu
        '
        '
        'tmMostrarMenu
        '
        '
        'Form_inicio2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 561)
        Me.Controls.Add(Me.PanelChildForm)
        Me.Controls.Add(Me.PanelLateralSideMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(950, 600)
        Me.Name = "Form_inicio2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PanelLateralSideMenu.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelConectarSubmenu.ResumeLayout(False)
        Me.PanelLogo.ResumeLayout(False)
        CType(Me.btnMenuDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelChildForm.ResumeLayout(False)
        Me.PanelChildForm.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelChildNuevaConexion.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel_s50.ResumeLayout(False)
        Me.Panel_s50.PerformLayout()
        Me.PanelChildConnect.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.PanelChildInfoLicencia.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
