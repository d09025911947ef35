<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Articulos")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Familias")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Atributos")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Marcas")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Main))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer_Menu = New System.Windows.Forms.SplitContainer()
        Me.TreeView_Menu = New System.Windows.Forms.TreeView()
        Me.SplitContainer_Main = New System.Windows.Forms.SplitContainer()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearTablaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoTranslateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraducirTodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraducirSeleccionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarNombreIdiomaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SplitContainer_Menu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Menu.Panel1.SuspendLayout()
        Me.SplitContainer_Menu.Panel2.SuspendLayout()
        Me.SplitContainer_Menu.SuspendLayout()
        CType(Me.SplitContainer_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Main.Panel1.SuspendLayout()
        Me.SplitContainer_Main.Panel2.SuspendLayout()
        Me.SplitContainer_Main.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 472)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(940, 30)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 25)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 24)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 25)
        Me.ToolStripStatusLabel2.Text = " "
        '
        'SplitContainer_Menu
        '
        Me.SplitContainer_Menu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Menu.IsSplitterFixed = True
        Me.SplitContainer_Menu.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer_Menu.Name = "SplitContainer_Menu"
        '
        'SplitContainer_Menu.Panel1
        '
        Me.SplitContainer_Menu.Panel1.Controls.Add(Me.TreeView_Menu)
        '
        'SplitContainer_Menu.Panel2
        '
        Me.SplitContainer_Menu.Panel2.Controls.Add(Me.SplitContainer_Main)
        Me.SplitContainer_Menu.Size = New System.Drawing.Size(940, 448)
        Me.SplitContainer_Menu.SplitterDistance = 156
        Me.SplitContainer_Menu.TabIndex = 1
        '
        'TreeView_Menu
        '
        Me.TreeView_Menu.BackColor = System.Drawing.SystemColors.Menu
        Me.TreeView_Menu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView_Menu.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView_Menu.ForeColor = System.Drawing.SystemColors.MenuText
        Me.TreeView_Menu.LineColor = System.Drawing.Color.DarkSeaGreen
        Me.TreeView_Menu.Location = New System.Drawing.Point(0, 0)
        Me.TreeView_Menu.Name = "TreeView_Menu"
        TreeNode5.Name = "Nodo0"
        TreeNode5.Text = "Articulos"
        TreeNode6.Name = "Nodo1"
        TreeNode6.Text = "Familias"
        TreeNode7.Name = "Nodo2"
        TreeNode7.Text = "Atributos"
        TreeNode8.Name = "Nodo3"
        TreeNode8.Text = "Marcas"
        Me.TreeView_Menu.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode6, TreeNode7, TreeNode8})
        Me.TreeView_Menu.Size = New System.Drawing.Size(156, 448)
        Me.TreeView_Menu.TabIndex = 1
        '
        'SplitContainer_Main
        '
        Me.SplitContainer_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Main.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_Main.Name = "SplitContainer_Main"
        Me.SplitContainer_Main.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Main.Panel1
        '
        Me.SplitContainer_Main.Panel1.Controls.Add(Me.DataGridView1)
        '
        'SplitContainer_Main.Panel2
        '
        Me.SplitContainer_Main.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer_Main.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer_Main.Size = New System.Drawing.Size(780, 448)
        Me.SplitContainer_Main.SplitterDistance = 203
        Me.SplitContainer_Main.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(780, 203)
        Me.DataGridView1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DataGridView2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(780, 217)
        Me.Panel2.TabIndex = 1
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(780, 217)
        Me.DataGridView2.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 24)
        Me.Panel1.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(3, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(281, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(940, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrearTablaMenuItem, Me.AutoTranslateMenuItem, Me.CambiarNombreIdiomaToolStripMenuItem})
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'CrearTablaMenuItem
        '
        Me.CrearTablaMenuItem.Name = "CrearTablaMenuItem"
        Me.CrearTablaMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.CrearTablaMenuItem.Text = "Crear tabla"
        '
        'AutoTranslateMenuItem
        '
        Me.AutoTranslateMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TraducirTodoToolStripMenuItem, Me.TraducirSeleccionToolStripMenuItem})
        Me.AutoTranslateMenuItem.Name = "AutoTranslateMenuItem"
        Me.AutoTranslateMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AutoTranslateMenuItem.Text = "Auto translate"
        '
        'TraducirTodoToolStripMenuItem
        '
        Me.TraducirTodoToolStripMenuItem.Name = "TraducirTodoToolStripMenuItem"
        Me.TraducirTodoToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.TraducirTodoToolStripMenuItem.Text = "Traducir todo"
        '
        'TraducirSeleccionToolStripMenuItem
        '
        Me.TraducirSeleccionToolStripMenuItem.Name = "TraducirSeleccionToolStripMenuItem"
        Me.TraducirSeleccionToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.TraducirSeleccionToolStripMenuItem.Text = "Traducir seleccion"
        '
        'CambiarNombreIdiomaToolStripMenuItem
        '
        Me.CambiarNombreIdiomaToolStripMenuItem.Name = "CambiarNombreIdiomaToolStripMenuItem"
        Me.CambiarNombreIdiomaToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.CambiarNombreIdiomaToolStripMenuItem.Text = "Configuración idioma"
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(940, 502)
        Me.Controls.Add(Me.SplitContainer_Menu)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form_Main"
        Me.Text = "ObnoVo Multi Idioma"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer_Menu.Panel1.ResumeLayout(False)
        Me.SplitContainer_Menu.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Menu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Menu.ResumeLayout(False)
        Me.SplitContainer_Main.Panel1.ResumeLayout(False)
        Me.SplitContainer_Main.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Main.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents SplitContainer_Menu As SplitContainer
    Friend WithEvents SplitContainer_Main As SplitContainer
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents TreeView_Menu As TreeView
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Panel2 As Panel
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents EditarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CrearTablaMenuItem As ToolStripMenuItem
    Friend WithEvents AutoTranslateMenuItem As ToolStripMenuItem
    Friend WithEvents CambiarNombreIdiomaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TraducirTodoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TraducirSeleccionToolStripMenuItem As ToolStripMenuItem
End Class
