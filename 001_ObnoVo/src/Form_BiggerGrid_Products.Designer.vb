<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_BiggerGrid_Products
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_BiggerGrid_Products))
        Me.DataGridView_productsZoom = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView_productsZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView_productsZoom
        '
        Me.DataGridView_productsZoom.AllowUserToAddRows = False
        Me.DataGridView_productsZoom.AllowUserToDeleteRows = False
        Me.DataGridView_productsZoom.AllowUserToResizeRows = False
        Me.DataGridView_productsZoom.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_productsZoom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_productsZoom.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView_productsZoom.EnableHeadersVisualStyles = False
        Me.DataGridView_productsZoom.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView_productsZoom.Name = "DataGridView_productsZoom"
        Me.DataGridView_productsZoom.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_productsZoom.ShowCellToolTips = False
        Me.DataGridView_productsZoom.ShowEditingIcon = False
        Me.DataGridView_productsZoom.Size = New System.Drawing.Size(800, 450)
        Me.DataGridView_productsZoom.TabIndex = 2
        '
        'Form_BiggerGrid_Products
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.DataGridView_productsZoom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_BiggerGrid_Products"
        Me.Text = "Tabla de productos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGridView_productsZoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridView_productsZoom As DataGridView
End Class
