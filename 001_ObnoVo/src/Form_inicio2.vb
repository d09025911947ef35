' Declares the controls of a main window: a menu strip with many items, a folder dialog, a
' tooltip, a drop-down picture box, three side panels, and three timers. Its constructor builds
' these controls and then writes a log entry. A helper prepares a name-value collection for the
' activation query of a network-deployed launch.
Partial Public Class Form_inicio2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to these controls' events.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents timerSlow As Timer
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ConfiguracionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GuardarEnRegistreriaWindowsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CrearEstructurasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegistrarAccionesEnObnovologToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogDelSQLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegistrarPerformanceSQLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnyWhereToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DescargarObnovoLatestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GuardarConfigToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTipHome As ToolTip
    Friend WithEvents AyudaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ACercaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnMenuDropDown As PictureBox
    Friend WithEvents tmOcultarMenu As Timer
    Friend WithEvents tmMostrarMenu As Timer
    Friend WithEvents PanelLateral1 As Panel
    Friend WithEvents PanelLateral3 As Panel
    Friend WithEvents PanelLateral2 As Panel

    ''' <summary>
    ''' Starts as Nothing, and the initializing flag below starts as True, when the form is
    ''' constructed.
    ''' </summary>
    Private currentForm As Form = Nothing
    Dim initializing As Boolean = True
    Public Sub New()

        InitializeComponent()                  ' standard call to create all components.
        Dim i As Integer = 0
        ' introduce un mensaje en el log
        Call myLog("NEW. InitializeComponent call", True, True)
    End Sub

    ''' <summary>
    ''' CurrentDeployment is only read when IsNetworkDeployed is true, because outside a network
    ''' deployment that property throws.
    ''' </summary>
    Private Function GetQueryStringParameters() As System.Collections.Specialized.NameValueCollection
        Dim col = New System.Collections.Specialized.NameValueCollection()
        If (System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed) Then
            Dim queryString = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.ActivationUri.Query
        End If
        Return col
    End Function
End Class
