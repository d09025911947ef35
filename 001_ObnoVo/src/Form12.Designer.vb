<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form12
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
        Me.SumaFiltroOpcion = New System.Windows.Forms.ComboBox()
        Me.CaNombre = New System.Windows.Forms.ComboBox()
        Me.Condicion = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.ColumnaOpcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnaCampo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnaCondicion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnaValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SumaFiltroOpcion
        '
        Me.SumaFiltroOpcion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SumaFiltroOpcion.FormattingEnabled = True
        Me.SumaFiltroOpcion.Location = New System.Drawing.Point(12, 12)
        Me.SumaFiltroOpcion.Name = "SumaFiltroOpcion"
        Me.SumaFiltroOpcion.Size = New System.Drawing.Size(50, 21)
        Me.SumaFiltroOpcion.TabIndex = 0
        '
        'CaNombre
        '
        Me.CaNombre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CaNombre.FormattingEnabled = True
        Me.CaNombre.Location = New System.Drawing.Point(68, 12)
        Me.CaNombre.Name = "CaNombre"
        Me.CaNombre.Size = New System.Drawing.Size(220, 21)
        Me.CaNombre.TabIndex = 1
        '
        'Condicion
        '
        Me.Condicion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Condicion.FormattingEnabled = True
        Me.Condicion.Location = New System.Drawing.Point(294, 12)
        Me.Condicion.Name = "Condicion"
        Me.Condicion.Size = New System.Drawing.Size(150, 21)
        Me.Condicion.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(450, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(141, 20)
        Me.TextBox1.TabIndex = 3
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(599, 11)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(73, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Añadir"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnaOpcion, Me.ColumnaCampo, Me.ColumnaCondicion, Me.ColumnaValor})
        Me.DataGridView2.Location = New System.Drawing.Point(12, 40)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(660, 272)
        Me.DataGridView2.TabIndex = 5
        '
        'ColumnaOpcion
        '
        Me.ColumnaOpcion.HeaderText = "Y/O"
        Me.ColumnaOpcion.Name = "ColumnaOpcion"
        Me.ColumnaOpcion.Width = 50
        '
        'ColumnaCampo
        '
        Me.ColumnaCampo.HeaderText = "Campo"
        Me.ColumnaCampo.Name = "ColumnaCampo"
        Me.ColumnaCampo.Width = 180
        '
        'ColumnaCondicion
        '
        Me.ColumnaCondicion.HeaderText = "Condición"
        Me.ColumnaCondicion.Name = "ColumnaCondicion"
        '
        'ColumnaValor
        '
        Me.ColumnaValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColumnaValor.HeaderText = "Valor"
        Me.ColumnaValor.Name = "ColumnaValor"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(12, 320)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(73, 23)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "Quitar"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(520, 320)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Aceptar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(599, 320)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(73, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Cancelar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Form12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 355)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Condicion)
        Me.Controls.Add(Me.CaNombre)
        Me.Controls.Add(Me.SumaFiltroOpcion)
        Me.Name = "Form12"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filtros por campos adicionales"
        Me.TopMost = True
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SumaFiltroOpcion As System.Windows.Forms.ComboBox
    Friend WithEvents CaNombre As System.Windows.Forms.ComboBox
    Friend WithEvents Condicion As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnaOpcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnaCampo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnaCondicion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnaValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
