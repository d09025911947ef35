<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class languageConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnSaveConfig = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.txtBoxCode = New System.Windows.Forms.TextBox()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtBoxName = New System.Windows.Forms.TextBox()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.txtBoxNameEdit = New System.Windows.Forms.TextBox()
        Me.lblCode2 = New System.Windows.Forms.Label()
        Me.txtBoxCodeEdit = New System.Windows.Forms.TextBox()
        Me.lblEmpresa = New System.Windows.Forms.Label()
        Me.txtBoxEmpresa = New System.Windows.Forms.TextBox()
        Me.lblEmpresa2 = New System.Windows.Forms.Label()
        Me.txtBoxEmpresaEdit = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnSaveConfig
        '
        Me.btnSaveConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveConfig.Location = New System.Drawing.Point(394, 314)
        Me.btnSaveConfig.Name = "btnSaveConfig"
        Me.btnSaveConfig.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveConfig.TabIndex = 0
        Me.btnSaveConfig.Text = "Guardar"
        Me.btnSaveConfig.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(475, 314)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(30, 35)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 2
        '
        'txtBoxCode
        '
        Me.txtBoxCode.Location = New System.Drawing.Point(30, 105)
        Me.txtBoxCode.Name = "txtBoxCode"
        Me.txtBoxCode.ReadOnly = True
        Me.txtBoxCode.Size = New System.Drawing.Size(100, 20)
        Me.txtBoxCode.TabIndex = 3
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.Location = New System.Drawing.Point(27, 79)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(40, 13)
        Me.lblCode.TabIndex = 4
        Me.lblCode.Text = "Codigo"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(27, 147)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(44, 13)
        Me.lblName.TabIndex = 6
        Me.lblName.Text = "Nombre"
        '
        'txtBoxName
        '
        Me.txtBoxName.Location = New System.Drawing.Point(30, 173)
        Me.txtBoxName.Name = "txtBoxName"
        Me.txtBoxName.ReadOnly = True
        Me.txtBoxName.Size = New System.Drawing.Size(230, 20)
        Me.txtBoxName.TabIndex = 5
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.Location = New System.Drawing.Point(317, 147)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(79, 13)
        Me.lblName2.TabIndex = 10
        Me.lblName2.Text = "Nuevo Nombre"
        '
        'txtBoxNameEdit
        '
        Me.txtBoxNameEdit.Location = New System.Drawing.Point(320, 173)
        Me.txtBoxNameEdit.Name = "txtBoxNameEdit"
        Me.txtBoxNameEdit.Size = New System.Drawing.Size(230, 20)
        Me.txtBoxNameEdit.TabIndex = 9
        '
        'lblCode2
        '
        Me.lblCode2.AutoSize = True
        Me.lblCode2.Location = New System.Drawing.Point(317, 79)
        Me.lblCode2.Name = "lblCode2"
        Me.lblCode2.Size = New System.Drawing.Size(40, 13)
        Me.lblCode2.TabIndex = 8
        Me.lblCode2.Text = "Codigo"
        '
        'txtBoxCodeEdit
        '
        Me.txtBoxCodeEdit.Location = New System.Drawing.Point(320, 105)
        Me.txtBoxCodeEdit.Name = "txtBoxCodeEdit"
        Me.txtBoxCodeEdit.ReadOnly = True
        Me.txtBoxCodeEdit.Size = New System.Drawing.Size(100, 20)
        Me.txtBoxCodeEdit.TabIndex = 7
        '
        'lblEmpresa
        '
        Me.lblEmpresa.AutoSize = True
        Me.lblEmpresa.Location = New System.Drawing.Point(19, 220)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(48, 13)
        Me.lblEmpresa.TabIndex = 12
        Me.lblEmpresa.Text = "Empresa"
        '
        'txtBoxEmpresa
        '
        Me.txtBoxEmpresa.Location = New System.Drawing.Point(30, 246)
        Me.txtBoxEmpresa.Name = "txtBoxEmpresa"
        Me.txtBoxEmpresa.ReadOnly = True
        Me.txtBoxEmpresa.Size = New System.Drawing.Size(230, 20)
        Me.txtBoxEmpresa.TabIndex = 11
        '
        'lblEmpresa2
        '
        Me.lblEmpresa2.AutoSize = True
        Me.lblEmpresa2.Location = New System.Drawing.Point(317, 220)
        Me.lblEmpresa2.Name = "lblEmpresa2"
        Me.lblEmpresa2.Size = New System.Drawing.Size(83, 13)
        Me.lblEmpresa2.TabIndex = 14
        Me.lblEmpresa2.Text = "Nueva Empresa"
        '
        'txtBoxEmpresaEdit
        '
        Me.txtBoxEmpresaEdit.Location = New System.Drawing.Point(320, 246)
        Me.txtBoxEmpresaEdit.Name = "txtBoxEmpresaEdit"
        Me.txtBoxEmpresaEdit.Size = New System.Drawing.Size(230, 20)
        Me.txtBoxEmpresaEdit.TabIndex = 13
        '
        'languageConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(578, 364)
        Me.Controls.Add(Me.lblEmpresa2)
        Me.Controls.Add(Me.txtBoxEmpresaEdit)
        Me.Controls.Add(Me.lblEmpresa)
        Me.Controls.Add(Me.txtBoxEmpresa)
        Me.Controls.Add(Me.lblName2)
        Me.Controls.Add(Me.txtBoxNameEdit)
        Me.Controls.Add(Me.lblCode2)
        Me.Controls.Add(Me.txtBoxCodeEdit)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtBoxName)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.txtBoxCode)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveConfig)
        Me.Name = "languageConfig"
        Me.Text = "Configuración del idioma"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnSaveConfig As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents txtBoxCode As TextBox
    Friend WithEvents lblCode As Label
    Friend WithEvents lblName As Label
    Friend WithEvents txtBoxName As TextBox
    Friend WithEvents lblName2 As Label
    Friend WithEvents txtBoxNameEdit As TextBox
    Friend WithEvents lblCode2 As Label
    Friend WithEvents txtBoxCodeEdit As TextBox
    Friend WithEvents lblEmpresa As Label
    Friend WithEvents txtBoxEmpresa As TextBox
    Friend WithEvents lblEmpresa2 As Label
    Friend WithEvents txtBoxEmpresaEdit As TextBox
End Class
