Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImportarTiendaAERPCategoriasYWebToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents TabPageIce As TabPage
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents Panel22 As Panel
    Friend WithEvents LogsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerLogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HerramientasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GeneracionDePacksToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MultiIdiomaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackupConfiguracionObnovoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecuperarConfiguracionObnovoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdaptarTablasPrestashopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdaptarDatosPrestashopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ActivarDesactivarMenuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConfiguraciónToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MarcaDeAguaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DescargarPedidosEnCsvToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ParametrosAvanzadosToolStripMenuItem As ToolStripMenuItem
End Class
