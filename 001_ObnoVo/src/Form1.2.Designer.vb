Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.

    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DescargarPedidos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Salir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarEcommerce As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPageCategorias As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TreeView_Categorias As System.Windows.Forms.TreeView
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl10 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage31 As System.Windows.Forms.TabPage
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Button125 As System.Windows.Forms.Button
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents Button95 As System.Windows.Forms.Button
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Button94 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Button93 As System.Windows.Forms.Button
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage32 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents ComboBox53 As System.Windows.Forms.ComboBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents ComboBox52 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox51 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox50 As System.Windows.Forms.ComboBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents ComboBox49 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox48 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TabPage35 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox43 As System.Windows.Forms.GroupBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents ComboBox54 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPageExcluirCategorias As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView21 As System.Windows.Forms.DataGridView
    Friend WithEvents CodigoTarifaExcuir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreTarifaExcuir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SelTarifaExcuir As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents PararProcesos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Imagenes_28_28 As System.Windows.Forms.ImageList
    Friend WithEvents Label206 As System.Windows.Forms.Label
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents Label204 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel23.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl10.SuspendLayout()
        Me.TabPage31.SuspendLayout()
        Me.TabPage32.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage35.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.TabPageExcluirCategorias.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.DataGridView21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel25.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.TabPageConfigurar.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPageServidores.SuspendLayout()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPageGenerales.SuspendLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MetroPanel4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.MetroPanel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel_Dropship.SuspendLayout()
        Me.MetroPanel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.MetroPanel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPageTarifas.SuspendLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MetroPanel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPageEmail.SuspendLayout()
        Me.TabControl11.SuspendLayout()
        Me.TabPage33.SuspendLayout()
        Me.TabPage34.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPageAdicionales.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.DataGridView15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox27.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageIdiomas.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        CType(Me.DataGridView14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCron.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        CType(Me.DataGridView16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageExportacion.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.DataGridView22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageProgramacion.SuspendLayout()
        Me.TabPageImagenes.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox38.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox37.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox36.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOpciones.SuspendLayout()
        Me.TabPageTextos.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.DataGridView12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSincronizar.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPageInicio.SuspendLayout()
        Me.Panel_free.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageArticulos.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabControl8.SuspendLayout()
        Me.FichaProducto.SuspendLayout()
        CType(Me.DataGridView17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl7.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage25.SuspendLayout()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage24.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView_multicam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ofertas.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataGridView13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage38.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MantenimientoConceptos.SuspendLayout()
        Me.TabControl9.SuspendLayout()
        Me.TabPage27.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage28.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage29.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.TabControl13.SuspendLayout()
        Me.TabPage41.SuspendLayout()
        CType(Me.DataGridView19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Exportación.SuspendLayout()
        Me.TabControl12.SuspendLayout()
        Me.TabPage39.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.TabPage40.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        CType(Me.DataGridView18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox56.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.ProcesosEspeciales.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.TabPageClientes.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Panel18.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.TabControl6.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        Me.Panel19.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel20.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.StatusStrip_clients.SuspendLayout()
        Me.TabPagePedidos.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.DataGridView25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.TabPageIce.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.SuspendLayout()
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
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Misc13.ico")
        Me.ImageList2.Images.SetKeyName(1, "disabled.gif")
        Me.ImageList2.Images.SetKeyName(2, "btn_back.png")
        Me.ImageList2.Images.SetKeyName(3, "btn_back_hov.png")
        Me.ImageList2.Images.SetKeyName(4, "btn_backup_focus.png")
        Me.ImageList2.Images.SetKeyName(5, "btn_backup_hover.png")
        Me.ImageList2.Images.SetKeyName(6, "btn_backup_normal.png")
        Me.ImageList2.Images.SetKeyName(7, "btn_back.png")
        Me.ImageList2.Images.SetKeyName(8, "btn_back_hov.png")
        Me.ImageList2.Images.SetKeyName(9, "btn_backup_focus.png")
        Me.ImageList2.Images.SetKeyName(10, "btn_backup_hover.png")
        Me.ImageList2.Images.SetKeyName(11, "btn_backup_normal.png")
        Me.ImageList2.Images.SetKeyName(12, "btn_cat_focus.png")
        Me.ImageList2.Images.SetKeyName(13, "btn_cat_hover.png")
        Me.ImageList2.Images.SetKeyName(14, "btn_cat_normal.png")
        Me.ImageList2.Images.SetKeyName(15, "btn_clientes_focus.png")
        Me.ImageList2.Images.SetKeyName(16, "btn_clientes_hover.png")
        Me.ImageList2.Images.SetKeyName(17, "btn_clientes_normal.png")
        Me.ImageList2.Images.SetKeyName(18, "btn_copy.png")
        Me.ImageList2.Images.SetKeyName(19, "btn_copy_hov.png")
        Me.ImageList2.Images.SetKeyName(20, "btn_cruz.png")
        Me.ImageList2.Images.SetKeyName(21, "btn_cruz_hov.png")
        Me.ImageList2.Images.SetKeyName(22, "btn_cruz_push.png")
        Me.ImageList2.Images.SetKeyName(23, "btn_deselect_push.png")
        Me.ImageList2.Images.SetKeyName(24, "btn_deselectall.png")
        Me.ImageList2.Images.SetKeyName(25, "btn_deselectall_hov.png")
        Me.ImageList2.Images.SetKeyName(26, "btn_deselectall_push.png")
        Me.ImageList2.Images.SetKeyName(27, "btn_down.png")
        Me.ImageList2.Images.SetKeyName(28, "btn_down_hov.png")
        Me.ImageList2.Images.SetKeyName(29, "btn_editar.png")
        Me.ImageList2.Images.SetKeyName(30, "btn_editar_hov.png")
        Me.ImageList2.Images.SetKeyName(31, "btn_editar_push.png")
        Me.ImageList2.Images.SetKeyName(32, "btn_explorar.png")
        Me.ImageList2.Images.SetKeyName(33, "btn_explorar_hov.png")
        Me.ImageList2.Images.SetKeyName(34, "btn_home_focus.png")
        Me.ImageList2.Images.SetKeyName(35, "btn_home_hover.png")
        Me.ImageList2.Images.SetKeyName(36, "btn_home_normal.png")
        Me.ImageList2.Images.SetKeyName(37, "btn_icecat_focus.png")
        Me.ImageList2.Images.SetKeyName(38, "btn_icecat_hover.png")
        Me.ImageList2.Images.SetKeyName(39, "btn_icecat_normal.png")
        Me.ImageList2.Images.SetKeyName(40, "btn_left.png")
        Me.ImageList2.Images.SetKeyName(41, "btn_left_hov.png")
        Me.ImageList2.Images.SetKeyName(42, "btn_ojo.png")
        Me.ImageList2.Images.SetKeyName(43, "btn_ojo_hov.png")
        Me.ImageList2.Images.SetKeyName(44, "btn_ojo_push.png")
        Me.ImageList2.Images.SetKeyName(45, "btn_ok.png")
        Me.ImageList2.Images.SetKeyName(46, "btn_ok_hov.png")
        Me.ImageList2.Images.SetKeyName(47, "btn_ok_push.png")
        Me.ImageList2.Images.SetKeyName(48, "btn_past.png")
        Me.ImageList2.Images.SetKeyName(49, "btn_past_hov.png")
        Me.ImageList2.Images.SetKeyName(50, "btn_plus.png")
        Me.ImageList2.Images.SetKeyName(51, "btn_plus_hov.png")
        Me.ImageList2.Images.SetKeyName(52, "btn_plus_push.png")
        Me.ImageList2.Images.SetKeyName(53, "btn_productos_focus.png")
        Me.ImageList2.Images.SetKeyName(54, "btn_productos_hover.png")
        Me.ImageList2.Images.SetKeyName(55, "btn_productos_normal.png")
        Me.ImageList2.Images.SetKeyName(56, "btn_right.png")
        Me.ImageList2.Images.SetKeyName(57, "btn_right_hov.png")
        Me.ImageList2.Images.SetKeyName(58, "btn_save.png")
        Me.ImageList2.Images.SetKeyName(59, "btn_save_hov.png")
        Me.ImageList2.Images.SetKeyName(60, "btn_select.png")
        Me.ImageList2.Images.SetKeyName(61, "btn_select_all.png")
        Me.ImageList2.Images.SetKeyName(62, "btn_select_all_hov.png")
        Me.ImageList2.Images.SetKeyName(63, "btn_select_all_push.png")
        Me.ImageList2.Images.SetKeyName(64, "btn_select_hov.png")
        Me.ImageList2.Images.SetKeyName(65, "btn_select_push.png")
        Me.ImageList2.Images.SetKeyName(66, "btn_server.png")
        Me.ImageList2.Images.SetKeyName(67, "btn_server_hov.png")
        Me.ImageList2.Images.SetKeyName(68, "btn_servers.png")
        Me.ImageList2.Images.SetKeyName(69, "btn_servers_hov.png")
        Me.ImageList2.Images.SetKeyName(70, "btn_settings_focus.png")
        Me.ImageList2.Images.SetKeyName(71, "btn_settings_hover.png")
        Me.ImageList2.Images.SetKeyName(72, "btn_settings_normal.png")
        Me.ImageList2.Images.SetKeyName(73, "btn_sync_focus.png")
        Me.ImageList2.Images.SetKeyName(74, "btn_sync_hover.png")
        Me.ImageList2.Images.SetKeyName(75, "btn_sync_normal.png")
        Me.ImageList2.Images.SetKeyName(76, "btn_trash.png")
        Me.ImageList2.Images.SetKeyName(77, "btn_trash_hov.png")
        Me.ImageList2.Images.SetKeyName(78, "btn_trash_push.png")
        Me.ImageList2.Images.SetKeyName(79, "btn_up.png")
        Me.ImageList2.Images.SetKeyName(80, "btn_up_hov.png")
        Me.ImageList2.Images.SetKeyName(81, "check.png")
        Me.ImageList2.Images.SetKeyName(82, "check_act.png")
        Me.ImageList2.Images.SetKeyName(83, "circle.png")
        Me.ImageList2.Images.SetKeyName(84, "circle_minus.png")
        Me.ImageList2.Images.SetKeyName(85, "circle_plus.png")
        Me.ImageList2.Images.SetKeyName(86, "desplegable.png")
        Me.ImageList2.Images.SetKeyName(87, "lupa.png")
        Me.ImageList2.Images.SetKeyName(88, "lupa_act.png")
        Me.ImageList2.Images.SetKeyName(89, "radius.png")
        Me.ImageList2.Images.SetKeyName(90, "radius_act.png")
        Me.ImageList2.Images.SetKeyName(91, "searchbar.png")
        Me.ImageList2.Images.SetKeyName(92, "windowbtn_cros_hover.png")
        Me.ImageList2.Images.SetKeyName(93, "windowbtn_cross.png")
        Me.ImageList2.Images.SetKeyName(94, "windowbtn_cross_push.png")
        Me.ImageList2.Images.SetKeyName(95, "windowbtn_full.png")
        Me.ImageList2.Images.SetKeyName(96, "windowbtn_full_hover.png")
        Me.ImageList2.Images.SetKeyName(97, "windowbtn_full_push.png")
        Me.ImageList2.Images.SetKeyName(98, "windowbtn_hide.png")
        Me.ImageList2.Images.SetKeyName(99, "windowbtn_hide_hover.png")
        Me.ImageList2.Images.SetKeyName(100, "windowbtn_hide_push.png")
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "EW-Prestashop"
        Me.NotifyIcon1.Visible = True
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualizarEcommerce, Me.DescargarPedidos, Me.PararProcesos, Me.Salir})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(193, 92)
        Me.ActualizarEcommerce.Name = "ActualizarEcommerce"
        Me.ActualizarEcommerce.Size = New System.Drawing.Size(192, 22)
        Me.ActualizarEcommerce.Text = "Actualizar Ecommerce"
        Me.DescargarPedidos.Name = "DescargarPedidos"
        Me.DescargarPedidos.Size = New System.Drawing.Size(192, 22)
        Me.DescargarPedidos.Text = "Descargar Pedidos"
        Me.PararProcesos.Enabled = False
        Me.PararProcesos.Name = "PararProcesos"
        Me.PararProcesos.Size = New System.Drawing.Size(192, 22)
        Me.PararProcesos.Text = "Parar Procesos"
        Me.Salir.Name = "Salir"
        Me.Salir.Size = New System.Drawing.Size(192, 22)
        Me.Salir.Text = "Salir Aplicación"
        Me.OpenFileDialog1.Filter = "Archivos CSV|*.csv"
        Me.TabPageCategorias.Controls.Add(Me.SplitContainer2)
        Me.TabPageCategorias.Controls.Add(Me.Panel24)
        Me.TabPageCategorias.ImageKey = "btn_cat_normal_v2.png"
        Me.TabPageCategorias.Location = New System.Drawing.Point(4, 35)
        Me.TabPageCategorias.Name = "TabPageCategorias"
        Me.TabPageCategorias.Size = New System.Drawing.Size(1088, 593)
        Me.TabPageCategorias.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TabPageCategorias, "Categorías")
        Me.TabPageCategorias.UseVisualStyleBackColor = True
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel21)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel23)
        Me.SplitContainer2.Panel2.Controls.Add(Me.TabControl10)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel25)
        Me.SplitContainer2.Size = New System.Drawing.Size(1088, 533)
        Me.SplitContainer2.SplitterDistance = 450
        Me.SplitContainer2.TabIndex = 86
        Me.Panel21.Controls.Add(Me.GroupBox2)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.Location = New System.Drawing.Point(0, 34)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(450, 499)
        Me.Panel21.TabIndex = 85
        Me.GroupBox2.Controls.Add(Me.TreeView_Categorias)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(450, 499)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Familias - Categorias"
        Me.TreeView_Categorias.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TreeView_Categorias.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView_Categorias.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TreeView_Categorias.HideSelection = False
        Me.TreeView_Categorias.ImageIndex = 0
        Me.TreeView_Categorias.ImageList = Me.ImageList2
        Me.TreeView_Categorias.LabelEdit = True
        Me.TreeView_Categorias.Location = New System.Drawing.Point(3, 16)
        Me.TreeView_Categorias.Name = "TreeView_Categorias"
        Me.TreeView_Categorias.SelectedImageIndex = 0
        Me.TreeView_Categorias.Size = New System.Drawing.Size(444, 480)
        Me.TreeView_Categorias.TabIndex = 27
        Me.Panel23.Controls.Add(Me.TextBox28)
        Me.Panel23.Controls.Add(Me.PictureBox17)
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel23.Location = New System.Drawing.Point(0, 0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(450, 34)
        Me.Panel23.TabIndex = 40
        Me.TextBox28.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TextBox28.Location = New System.Drawing.Point(16, 7)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(174, 20)
        Me.TextBox28.TabIndex = 30
        Me.PictureBox17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox17.Image = My.Resources.Resources.lupa
        Me.PictureBox17.Location = New System.Drawing.Point(193, 5)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(23, 22)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox17.TabIndex = 61
        Me.PictureBox17.TabStop = False
        Me.TabControl10.Controls.Add(Me.TabPage31)
        Me.TabControl10.Controls.Add(Me.TabPage32)
        Me.TabControl10.Controls.Add(Me.TabPage35)
        Me.TabControl10.Controls.Add(Me.TabPageExcluirCategorias)
        Me.TabControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl10.Location = New System.Drawing.Point(0, 20)
        Me.TabControl10.Name = "TabControl10"
        Me.TabControl10.SelectedIndex = 0
        Me.TabControl10.Size = New System.Drawing.Size(634, 513)
        Me.TabControl10.TabIndex = 85
        Me.TabPage31.Controls.Add(Me.Label206)
        Me.TabPage31.Controls.Add(Me.Label205)
        Me.TabPage31.Controls.Add(Me.Label204)
        Me.TabPage31.Controls.Add(Me.Label176)
        Me.TabPage31.Controls.Add(Me.Button125)
        Me.TabPage31.Controls.Add(Me.ComboBox5)
        Me.TabPage31.Controls.Add(Me.ComboBox7)
        Me.TabPage31.Controls.Add(Me.ComboBox11)
        Me.TabPage31.Controls.Add(Me.Label109)
        Me.TabPage31.Controls.Add(Me.Label20)
        Me.TabPage31.Controls.Add(Me.TextBox49)
        Me.TabPage31.Controls.Add(Me.Label22)
        Me.TabPage31.Controls.Add(Me.TextBox45)
        Me.TabPage31.Controls.Add(Me.Label23)
        Me.TabPage31.Controls.Add(Me.Label108)
        Me.TabPage31.Controls.Add(Me.ComboBox8)
        Me.TabPage31.Controls.Add(Me.Label107)
        Me.TabPage31.Controls.Add(Me.Label42)
        Me.TabPage31.Controls.Add(Me.Button48)
        Me.TabPage31.Controls.Add(Me.Button95)
        Me.TabPage31.Controls.Add(Me.Button49)
        Me.TabPage31.Controls.Add(Me.Button94)
        Me.TabPage31.Controls.Add(Me.Button50)
        Me.TabPage31.Controls.Add(Me.Label106)
        Me.TabPage31.Controls.Add(Me.Button51)
        Me.TabPage31.Controls.Add(Me.TextBox23)
        Me.TabPage31.Controls.Add(Me.Label104)
        Me.TabPage31.Controls.Add(Me.Button93)
        Me.TabPage31.Controls.Add(Me.TextBox22)
        Me.TabPage31.Location = New System.Drawing.Point(4, 22)
        Me.TabPage31.Name = "TabPage31"
        Me.TabPage31.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage31.Size = New System.Drawing.Size(626, 487)
        Me.TabPage31.TabIndex = 0
        Me.TabPage31.Text = "Asociación con productos"
        Me.TabPage31.UseVisualStyleBackColor = True
        Me.Label206.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label206.Location = New System.Drawing.Point(19, 338)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(467, 2)
        Me.Label206.TabIndex = 88
        Me.Label205.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label205.Location = New System.Drawing.Point(19, 242)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(467, 2)
        Me.Label205.TabIndex = 87
        Me.Label204.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label204.Location = New System.Drawing.Point(19, 198)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(467, 2)
        Me.Label204.TabIndex = 86
        Me.Label176.AutoSize = True
        Me.Label176.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label176.Location = New System.Drawing.Point(74, 215)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(370, 13)
        Me.Label176.TabIndex = 85
        Me.Label176.Text = "Seleccionar directamente productos para esta categoria------------------------------->"
        Me.Button125.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Button125.Location = New System.Drawing.Point(446, 210)
        Me.Button125.Name = "Button125"
        Me.Button125.Size = New System.Drawing.Size(40, 23)
        Me.Button125.TabIndex = 84
        Me.Button125.Text = "..."
        Me.ToolTip1.SetToolTip(Me.Button125, "Relacionar con productos concretos")
        Me.Button125.UseVisualStyleBackColor = True
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(77, 23)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(362, 22)
        Me.ComboBox5.TabIndex = 32
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(77, 117)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(362, 22)
        Me.ComboBox7.TabIndex = 32
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Font = New System.Drawing.Font("Arial Narrow", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox11.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(77, 70)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(362, 23)
        Me.ComboBox11.TabIndex = 32
        Me.Label109.AutoSize = True
        Me.Label109.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label109.Location = New System.Drawing.Point(346, 351)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(82, 13)
        Me.Label109.TabIndex = 83
        Me.Label109.Text = "ambos inclusive"
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label20.Location = New System.Drawing.Point(74, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Familia"
        Me.TextBox49.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TextBox49.Location = New System.Drawing.Point(271, 348)
        Me.TextBox49.MaxLength = 12
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(70, 20)
        Me.TextBox49.TabIndex = 82
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label22.Location = New System.Drawing.Point(74, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 13)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "SubFamilia"
        Me.TextBox45.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TextBox45.Location = New System.Drawing.Point(186, 348)
        Me.TextBox45.MaxLength = 12
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(70, 20)
        Me.TextBox45.TabIndex = 81
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label23.Location = New System.Drawing.Point(74, 102)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Marca"
        Me.Label108.AutoSize = True
        Me.Label108.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label108.Location = New System.Drawing.Point(257, 351)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(12, 13)
        Me.Label108.TabIndex = 80
        Me.Label108.Text = "y"
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(77, 164)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(362, 22)
        Me.ComboBox8.TabIndex = 57
        Me.Label107.AutoSize = True
        Me.Label107.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label107.Location = New System.Drawing.Point(117, 351)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(64, 13)
        Me.Label107.TabIndex = 78
        Me.Label107.Text = "Precio entre"
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label42.Location = New System.Drawing.Point(74, 149)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(94, 13)
        Me.Label42.TabIndex = 58
        Me.Label42.Text = "Característica EW"
        Me.Button48.BackColor = System.Drawing.Color.Transparent
        Me.Button48.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Button48.Location = New System.Drawing.Point(446, 22)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(40, 23)
        Me.Button48.TabIndex = 65
        Me.Button48.Text = "..."
        Me.ToolTip1.SetToolTip(Me.Button48, "Múltiples familias")
        Me.Button48.UseVisualStyleBackColor = False
        Me.Button95.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button95.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button95.ImageKey = "btn_past_hov.png"
        Me.Button95.ImageList = Me.Imagenes_28_28
        Me.Button95.Location = New System.Drawing.Point(77, 297)
        Me.Button95.Name = "Button95"
        Me.Button95.Size = New System.Drawing.Size(28, 28)
        Me.Button95.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.Button95, "Pegar filtrado de campos adicionales de esta categoría")
        Me.Button95.UseVisualStyleBackColor = True
        Me.Imagenes_28_28.ImageStream = CType(resources.GetObject("Imagenes_28_28.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Imagenes_28_28.TransparentColor = System.Drawing.Color.Transparent
        Me.Imagenes_28_28.Images.SetKeyName(0, "btn_left.png")
        Me.Imagenes_28_28.Images.SetKeyName(1, "btn_left_hov.png")
        Me.Imagenes_28_28.Images.SetKeyName(2, "btn_right.png")
        Me.Imagenes_28_28.Images.SetKeyName(3, "btn_right_hov.png")
        Me.Imagenes_28_28.Images.SetKeyName(4, "btn_up.png")
        Me.Imagenes_28_28.Images.SetKeyName(5, "btn_up_hov.png")
        Me.Imagenes_28_28.Images.SetKeyName(6, "btn_down.png")
        Me.Imagenes_28_28.Images.SetKeyName(7, "btn_down_hov.png")
        Me.Imagenes_28_28.Images.SetKeyName(8, "btn_copy.png")
        Me.Imagenes_28_28.Images.SetKeyName(9, "btn_copy_hov.png")
        Me.Imagenes_28_28.Images.SetKeyName(10, "btn_past.png")
        Me.Imagenes_28_28.Images.SetKeyName(11, "btn_past_hov.png")
        Me.Button49.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Button49.Location = New System.Drawing.Point(446, 69)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(40, 23)
        Me.Button49.TabIndex = 66
        Me.Button49.Text = "..."
        Me.ToolTip1.SetToolTip(Me.Button49, "Múltiples subfamilias")
        Me.Button49.UseVisualStyleBackColor = True
        Me.Button94.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button94.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button94.ImageKey = "btn_copy_hov.png"
        Me.Button94.ImageList = Me.Imagenes_28_28
        Me.Button94.Location = New System.Drawing.Point(77, 263)
        Me.Button94.Name = "Button94"
        Me.Button94.Size = New System.Drawing.Size(28, 28)
        Me.Button94.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.Button94, "Copiar filtrado de campos adicionales de esta categoría")
        Me.Button94.UseVisualStyleBackColor = True
        Me.Button50.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Button50.Location = New System.Drawing.Point(446, 116)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(40, 23)
        Me.Button50.TabIndex = 67
        Me.Button50.Text = "..."
        Me.ToolTip1.SetToolTip(Me.Button50, "Múltiples Marcas")
        Me.Button50.UseVisualStyleBackColor = True
        Me.Label106.AutoSize = True
        Me.Label106.ForeColor = System.Drawing.Color.Blue
        Me.Label106.Location = New System.Drawing.Point(242, 247)
        Me.Label106.Name = "Label106"
        Me.Label106.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label106.Size = New System.Drawing.Size(46, 13)
        Me.Label106.TabIndex = 74
        Me.Label106.Text = "Filtros=0"
        Me.Button51.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Button51.Location = New System.Drawing.Point(446, 163)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(40, 23)
        Me.Button51.TabIndex = 68
        Me.Button51.Text = "..."
        Me.ToolTip1.SetToolTip(Me.Button51, "Múltiples características")
        Me.Button51.UseVisualStyleBackColor = True
        Me.TextBox23.BackColor = System.Drawing.Color.Red
        Me.TextBox23.Location = New System.Drawing.Point(120, 262)
        Me.TextBox23.Multiline = True
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox23.Size = New System.Drawing.Size(102, 63)
        Me.TextBox23.TabIndex = 73
        Me.TextBox23.Visible = False
        Me.Label104.AutoSize = True
        Me.Label104.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label104.Location = New System.Drawing.Point(117, 247)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(102, 13)
        Me.Label104.TabIndex = 69
        Me.Label104.Text = "Filtrados adicionales"
        Me.Button93.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Button93.Location = New System.Drawing.Point(446, 262)
        Me.Button93.Name = "Button93"
        Me.Button93.Size = New System.Drawing.Size(40, 23)
        Me.Button93.TabIndex = 72
        Me.Button93.Text = "..."
        Me.Button93.UseVisualStyleBackColor = True
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox22.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TextBox22.Location = New System.Drawing.Point(119, 263)
        Me.TextBox22.Multiline = True
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox22.Size = New System.Drawing.Size(320, 61)
        Me.TextBox22.TabIndex = 70
        Me.TabPage32.Controls.Add(Me.GroupBox41)
        Me.TabPage32.Controls.Add(Me.GroupBox11)
        Me.TabPage32.Controls.Add(Me.TextBox5)
        Me.TabPage32.Controls.Add(Me.Label49)
        Me.TabPage32.Controls.Add(Me.TextBox25)
        Me.TabPage32.Controls.Add(Me.TextBox27)
        Me.TabPage32.Controls.Add(Me.Label47)
        Me.TabPage32.Controls.Add(Me.Label48)
        Me.TabPage32.Controls.Add(Me.TextBox26)
        Me.TabPage32.Controls.Add(Me.Label29)
        Me.TabPage32.Location = New System.Drawing.Point(4, 22)
        Me.TabPage32.Name = "TabPage32"
        Me.TabPage32.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage32.Size = New System.Drawing.Size(626, 487)
        Me.TabPage32.TabIndex = 1
        Me.TabPage32.Text = "Presentación en la tienda"
        Me.TabPage32.UseVisualStyleBackColor = True
        Me.GroupBox41.Controls.Add(Me.Label126)
        Me.GroupBox41.Controls.Add(Me.ComboBox53)
        Me.GroupBox41.Controls.Add(Me.Label125)
        Me.GroupBox41.Controls.Add(Me.ComboBox52)
        Me.GroupBox41.Controls.Add(Me.ComboBox51)
        Me.GroupBox41.Controls.Add(Me.ComboBox50)
        Me.GroupBox41.Controls.Add(Me.Label124)
        Me.GroupBox41.Controls.Add(Me.ComboBox49)
        Me.GroupBox41.Controls.Add(Me.ComboBox48)
        Me.GroupBox41.Font = New System.Drawing.Font("Arial Unicode MS", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox41.ForeColor = System.Drawing.Color.YellowGreen
        Me.GroupBox41.Location = New System.Drawing.Point(6, 286)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(493, 99)
        Me.GroupBox41.TabIndex = 65
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Orden de los productos dentro de la categoría"
        Me.Label126.AutoSize = True
        Me.Label126.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label126.Location = New System.Drawing.Point(17, 82)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(432, 15)
        Me.Label126.TabIndex = 72
        Me.Label126.Text = "Si el campo adicional es numérico el valor se debe almacenar del tipo: 01, 001, 0001 etc."
        Me.ComboBox53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox53.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox53.FormattingEnabled = True
        Me.ComboBox53.Items.AddRange(New Object() {"Ascendente", "Descendente"})
        Me.ComboBox53.Location = New System.Drawing.Point(399, 59)
        Me.ComboBox53.Name = "ComboBox53"
        Me.ComboBox53.Size = New System.Drawing.Size(79, 23)
        Me.ComboBox53.TabIndex = 71
        Me.Label125.AutoSize = True
        Me.Label125.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label125.Location = New System.Drawing.Point(3, 62)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(17, 15)
        Me.Label125.TabIndex = 70
        Me.Label125.Text = "2º"
        Me.ComboBox52.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox52.Enabled = False
        Me.ComboBox52.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox52.FormattingEnabled = True
        Me.ComboBox52.Location = New System.Drawing.Point(266, 59)
        Me.ComboBox52.Name = "ComboBox52"
        Me.ComboBox52.Size = New System.Drawing.Size(127, 23)
        Me.ComboBox52.TabIndex = 69
        Me.ComboBox51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox51.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox51.FormattingEnabled = True
        Me.ComboBox51.Items.AddRange(New Object() {"Nombre", "Margen de beneficio por importe (según último coste)", "Margen de beneficio venta por % (según último coste)", "Margen de beneficio compra por % (según último coste)", "Precio de la tarifa predeterminada", "Fecha de alta", "Valor de un campo adicional "})
        Me.ComboBox51.Location = New System.Drawing.Point(20, 59)
        Me.ComboBox51.Name = "ComboBox51"
        Me.ComboBox51.Size = New System.Drawing.Size(239, 23)
        Me.ComboBox51.TabIndex = 68
        Me.ComboBox50.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox50.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox50.FormattingEnabled = True
        Me.ComboBox50.Items.AddRange(New Object() {"Ascendente", "Descendente"})
        Me.ComboBox50.Location = New System.Drawing.Point(399, 26)
        Me.ComboBox50.Name = "ComboBox50"
        Me.ComboBox50.Size = New System.Drawing.Size(79, 23)
        Me.ComboBox50.TabIndex = 67
        Me.Label124.AutoSize = True
        Me.Label124.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label124.Location = New System.Drawing.Point(3, 29)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(17, 15)
        Me.Label124.TabIndex = 65
        Me.Label124.Text = "1º"
        Me.ComboBox49.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox49.Enabled = False
        Me.ComboBox49.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox49.FormattingEnabled = True
        Me.ComboBox49.Location = New System.Drawing.Point(266, 26)
        Me.ComboBox49.Name = "ComboBox49"
        Me.ComboBox49.Size = New System.Drawing.Size(127, 23)
        Me.ComboBox49.TabIndex = 1
        Me.ComboBox48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox48.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.ComboBox48.FormattingEnabled = True
        Me.ComboBox48.Items.AddRange(New Object() {"Nombre", "Margen de benef. por importe (según últ. coste)", "Margen venta de benef. por % (según últ. coste)", "Margen compra de benef. por % (según últ. coste)", "Precio de la tarifa predeterminada", "Fecha de alta", "Valor de un campo adicional "})
        Me.ComboBox48.Location = New System.Drawing.Point(20, 26)
        Me.ComboBox48.Name = "ComboBox48"
        Me.ComboBox48.Size = New System.Drawing.Size(240, 23)
        Me.ComboBox48.TabIndex = 0
        Me.GroupBox11.Controls.Add(Me.TextBox67)
        Me.GroupBox11.Controls.Add(Me.Label25)
        Me.GroupBox11.Controls.Add(Me.PictureBox5)
        Me.GroupBox11.Controls.Add(Me.Button18)
        Me.GroupBox11.Controls.Add(Me.Button19)
        Me.GroupBox11.Font = New System.Drawing.Font("Arial Unicode MS", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.YellowGreen
        Me.GroupBox11.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(491, 125)
        Me.GroupBox11.TabIndex = 27
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Descripción e Imagen de la categoría (admite html)"
        Me.TextBox67.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TextBox67.Location = New System.Drawing.Point(13, 17)
        Me.TextBox67.Multiline = True
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(353, 90)
        Me.TextBox67.TabIndex = 60
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label25.Font = New System.Drawing.Font("Arial Narrow", 7.0F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Firebrick
        Me.Label25.Location = New System.Drawing.Point(11, 108)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(474, 14)
        Me.Label25.TabIndex = 50
        Me.Label25.Text = "..."
        Me.PictureBox5.BackColor = System.Drawing.Color.White
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Location = New System.Drawing.Point(372, 17)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(104, 72)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 46
        Me.PictureBox5.TabStop = False
        Me.Button18.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Button18.Location = New System.Drawing.Point(372, 89)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(53, 20)
        Me.Button18.TabIndex = 47
        Me.Button18.Text = "Sel. Imagen"
        Me.Button18.UseVisualStyleBackColor = True
        Me.Button19.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Button19.Location = New System.Drawing.Point(423, 89)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(53, 20)
        Me.Button19.TabIndex = 51
        Me.Button19.Text = "Quitar imagen"
        Me.Button19.UseVisualStyleBackColor = True
        Me.TextBox5.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TextBox5.Location = New System.Drawing.Point(121, 143)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(71, 20)
        Me.TextBox5.TabIndex = 54
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label49.Location = New System.Drawing.Point(35, 257)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(85, 13)
        Me.Label49.TabIndex = 64
        Me.Label49.Text = "Meta description"
        Me.TextBox25.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TextBox25.Location = New System.Drawing.Point(121, 180)
        Me.TextBox25.MaxLength = 128
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(332, 20)
        Me.TextBox25.TabIndex = 59
        Me.TextBox27.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TextBox27.Location = New System.Drawing.Point(121, 254)
        Me.TextBox27.MaxLength = 255
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(332, 20)
        Me.TextBox27.TabIndex = 63
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label47.Location = New System.Drawing.Point(62, 183)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(58, 13)
        Me.Label47.TabIndex = 60
        Me.Label47.Text = "Meta título"
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label48.Location = New System.Drawing.Point(41, 220)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(79, 13)
        Me.Label48.TabIndex = 62
        Me.Label48.Text = "Meta keywords"
        Me.TextBox26.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.TextBox26.Location = New System.Drawing.Point(121, 217)
        Me.TextBox26.MaxLength = 255
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(332, 20)
        Me.TextBox26.TabIndex = 61
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(30, 30, 30)
        Me.Label29.Location = New System.Drawing.Point(89, 146)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 13)
        Me.Label29.TabIndex = 55
        Me.Label29.Text = "Peso"
        Me.TabPage35.Controls.Add(Me.GroupBox44)
        Me.TabPage35.Controls.Add(Me.GroupBox43)
        Me.TabPage35.Location = New System.Drawing.Point(4, 22)
        Me.TabPage35.Name = "TabPage35"
        Me.TabPage35.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage35.Size = New System.Drawing.Size(626, 487)
        Me.TabPage35.TabIndex = 2
        Me.TabPage35.Text = "Otros idiomas"
        Me.TabPage35.UseVisualStyleBackColor = True
        Me.GroupBox44.Controls.Add(Me.Label140)
        Me.GroupBox44.Controls.Add(Me.TextBox81)
        Me.GroupBox44.Controls.Add(Me.Label136)
        Me.GroupBox44.Controls.Add(Me.TextBox80)
        Me.GroupBox44.Controls.Add(Me.TextBox79)
        Me.GroupBox44.Controls.Add(Me.Label139)
        Me.GroupBox44.Controls.Add(Me.Label138)
        Me.GroupBox44.Controls.Add(Me.Label137)
        Me.GroupBox44.Controls.Add(Me.TextBox77)
        Me.GroupBox44.Controls.Add(Me.TextBox78)
        Me.GroupBox44.Font = New System.Drawing.Font("Arial Unicode MS", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox44.ForeColor = System.Drawing.Color.YellowGreen
        Me.GroupBox44.Location = New System.Drawing.Point(14, 83)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(476, 309)
        Me.GroupBox44.TabIndex = 78
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "Textos"
        Me.Label140.AutoSize = True
        Me.Label140.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Label140.Location = New System.Drawing.Point(32, 68)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(65, 15)
        Me.Label140.TabIndex = 74
        Me.Label140.Text = "Descripción"
        Me.TextBox81.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.TextBox81.Location = New System.Drawing.Point(97, 68)
        Me.TextBox81.Multiline = True
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(353, 90)
        Me.TextBox81.TabIndex = 73
        Me.Label136.AutoSize = True
        Me.Label136.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Label136.Location = New System.Drawing.Point(10, 262)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(87, 15)
        Me.Label136.TabIndex = 70
        Me.Label136.Text = "Meta description"
        Me.TextBox80.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.TextBox80.Location = New System.Drawing.Point(97, 27)
        Me.TextBox80.MaxLength = 128
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(353, 22)
        Me.TextBox80.TabIndex = 71
        Me.TextBox79.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.TextBox79.Location = New System.Drawing.Point(97, 219)
        Me.TextBox79.MaxLength = 255
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(353, 22)
        Me.TextBox79.TabIndex = 67
        Me.Label139.AutoSize = True
        Me.Label139.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Label139.Location = New System.Drawing.Point(51, 30)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(45, 15)
        Me.Label139.TabIndex = 72
        Me.Label139.Text = "Nombre"
        Me.Label138.AutoSize = True
        Me.Label138.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Label138.Location = New System.Drawing.Point(16, 222)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(82, 15)
        Me.Label138.TabIndex = 68
        Me.Label138.Text = "Meta keywords"
        Me.Label137.AutoSize = True
        Me.Label137.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Label137.Location = New System.Drawing.Point(37, 182)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(56, 15)
        Me.Label137.TabIndex = 66
        Me.Label137.Text = "Meta título"
        Me.TextBox77.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.TextBox77.Location = New System.Drawing.Point(97, 179)
        Me.TextBox77.MaxLength = 128
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(353, 22)
        Me.TextBox77.TabIndex = 65
        Me.TextBox78.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.TextBox78.Location = New System.Drawing.Point(97, 259)
        Me.TextBox78.MaxLength = 255
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(353, 22)
        Me.TextBox78.TabIndex = 69
        Me.GroupBox43.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox43.Controls.Add(Me.Label141)
        Me.GroupBox43.Controls.Add(Me.ComboBox54)
        Me.GroupBox43.Font = New System.Drawing.Font("Arial Unicode MS", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox43.ForeColor = System.Drawing.Color.YellowGreen
        Me.GroupBox43.Location = New System.Drawing.Point(14, 15)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(476, 55)
        Me.GroupBox43.TabIndex = 77
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "Escoje idioma"
        Me.Label141.AutoSize = True
        Me.Label141.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.Label141.Location = New System.Drawing.Point(57, 24)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(38, 15)
        Me.Label141.TabIndex = 76
        Me.Label141.Text = "Idioma"
        Me.ComboBox54.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox54.ForeColor = System.Drawing.Color.FromArgb(57, 64, 73)
        Me.ComboBox54.FormattingEnabled = True
        Me.ComboBox54.Location = New System.Drawing.Point(97, 21)
        Me.ComboBox54.Name = "ComboBox54"
        Me.ComboBox54.Size = New System.Drawing.Size(359, 23)
        Me.ComboBox54.TabIndex = 75
        Me.TabPageExcluirCategorias.Controls.Add(Me.GroupBox10)
        Me.TabPageExcluirCategorias.Location = New System.Drawing.Point(4, 22)
        Me.TabPageExcluirCategorias.Name = "TabPageExcluirCategorias"
        Me.TabPageExcluirCategorias.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageExcluirCategorias.Size = New System.Drawing.Size(626, 487)
        Me.TabPageExcluirCategorias.TabIndex = 3
        Me.TabPageExcluirCategorias.Text = "Grupos acceso"
        Me.TabPageExcluirCategorias.UseVisualStyleBackColor = True
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox10.Controls.Add(Me.DataGridView21)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox10.Font = New System.Drawing.Font("Arial Unicode MS", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.YellowGreen
        Me.GroupBox10.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(620, 481)
        Me.GroupBox10.TabIndex = 78
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Excluir grupos ( tarifas de clientes ) de esta categoría"
        Me.DataGridView21.AllowUserToAddRows = False
        Me.DataGridView21.AllowUserToDeleteRows = False
        Me.DataGridView21.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView21.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView21.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView21.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoTarifaExcuir, Me.NombreTarifaExcuir, Me.SelTarifaExcuir})
        Me.DataGridView21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView21.Enabled = False
        Me.DataGridView21.Location = New System.Drawing.Point(3, 18)
        Me.DataGridView21.MultiSelect = False
        Me.DataGridView21.Name = "DataGridView21"
        Me.DataGridView21.RowHeadersWidth = 20
        Me.DataGridView21.Size = New System.Drawing.Size(614, 460)
        Me.DataGridView21.TabIndex = 0
        Me.CodigoTarifaExcuir.DataPropertyName = "Codigo"
        Me.CodigoTarifaExcuir.HeaderText = "Codigo"
        Me.CodigoTarifaExcuir.Name = "CodigoTarifaExcuir"
        Me.NombreTarifaExcuir.DataPropertyName = "Nombre"
        Me.NombreTarifaExcuir.HeaderText = "Nombre"
        Me.NombreTarifaExcuir.Name = "NombreTarifaExcuir"
        Me.SelTarifaExcuir.HeaderText = "Sel"
        Me.SelTarifaExcuir.Name = "SelTarifaExcuir"
    End Sub
End Class
