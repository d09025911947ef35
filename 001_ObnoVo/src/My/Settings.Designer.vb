Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.8.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Public NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default] As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("{EmpresaPedidos},{},{},{},{} ")>
        Public Property EW_Campoadicional_multica2() As String
            Get
                Return CType(Me("EW_Campoadicional_multica2"), String)
            End Get
            Set
                Me("EW_Campoadicional_multica2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("EUP-AMAZON")>
        Public Property miUsuario() As String
            Get
                Return CType(Me("miUsuario"), String)
            End Get
            Set
                Me("miUsuario") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://shop.example/webservice/import/tarifas.csv")>
        Public Property Infortisa_rutaFichero() As String
            Get
                Return CType(Me("Infortisa_rutaFichero"), String)
            End Get
            Set
                Me("Infortisa_rutaFichero") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("21")>
        Public Property infortisa_iva() As String
            Get
                Return CType(Me("infortisa_iva"), String)
            End Get
            Set
                Me("infortisa_iva") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("12")>
        Public Property Infortisa_margen() As String
            Get
                Return CType(Me("Infortisa_margen"), String)
            End Get
            Set
                Me("Infortisa_margen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("12")>
        Public Property infortisa_margen_amazon() As String
            Get
                Return CType(Me("infortisa_margen_amazon"), String)
            End Get
            Set
                Me("infortisa_margen_amazon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/obnovo/descargapedidos2.php")>
        Public Property Amazon_bridge_http() As String
            Get
                Return CType(Me("Amazon_bridge_http"), String)
            End Get
            Set
                Me("Amazon_bridge_http") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/obnovo/infortisa_envia.php")>
        Public Property Infortisa_bridge_http() As String
            Get
                Return CType(Me("Infortisa_bridge_http"), String)
            End Get
            Set
                Me("Infortisa_bridge_http") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("c:\obnovo\infortisa_tarifas.csv")>
        Public Property Infortisa_rutaFicheroLocal() As String
            Get
                Return CType(Me("Infortisa_rutaFicheroLocal"), String)
            End Get
            Set
                Me("Infortisa_rutaFicheroLocal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("c:\obnovo\amazon_exclude.txt")>
        Public Property Amazon_fichero_exclusiones() As String
            Get
                Return CType(Me("Amazon_fichero_exclusiones"), String)
            End Get
            Set
                Me("Amazon_fichero_exclusiones") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2020-05-01")>
        Public Property infortisa_FromDate() As String
            Get
                Return CType(Me("infortisa_FromDate"), String)
            End Get
            Set
                Me("infortisa_FromDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property EW_importarAmazonOrderId() As Boolean
            Get
                Return CType(Me("EW_importarAmazonOrderId"), Boolean)
            End Get
            Set
                Me("EW_importarAmazonOrderId") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property EW_subirOfertasInicio() As Boolean
            Get
                Return CType(Me("EW_subirOfertasInicio"), Boolean)
            End Get
            Set
                Me("EW_subirOfertasInicio") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("WF Sincronizar Prestashop SAGE200")>
        Public Property S200_serviceName() As String
            Get
                Return CType(Me("S200_serviceName"), String)
            End Get
            Set
                Me("S200_serviceName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(".")>
        Public Property S200_machineName() As String
            Get
                Return CType(Me("S200_machineName"), String)
            End Get
            Set
                Me("S200_machineName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Obnovo2020\ObnoVo2020\PrestaShop_Sage200\bin\Debug\PrestaShop_Sage200.exe")>
        Public Property S200_serviceExecutablePath() As String
            Get
                Return CType(Me("S200_serviceExecutablePath"), String)
            End Get
            Set
                Me("S200_serviceExecutablePath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Obnovo2020\ObnoVo2020\PrestaShop_Sage200\bin\Debug\LOGS")>
        Public Property S200_serviceLogsPath() As String
            Get
                Return CType(Me("S200_serviceLogsPath"), String)
            End Get
            Set
                Me("S200_serviceLogsPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=EU_S200\SQLEXPRESS;Initial Catalog=WF_Prestashop_Sage200;Integrated " &
            "Security=True")>
        Public Property S200_SQLconnectionString() As String
            Get
                Return CType(Me("S200_SQLconnectionString"), String)
            End Get
            Set
                Me("S200_SQLconnectionString") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property EW_insertarPedidoCompra() As Boolean
            Get
                Return CType(Me("EW_insertarPedidoCompra"), Boolean)
            End Get
            Set
                Me("EW_insertarPedidoCompra") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property EU_LogActivado() As Boolean
            Get
                Return CType(Me("EU_LogActivado"), Boolean)
            End Get
            Set
                Me("EU_LogActivado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Obnovo\TechData\GM_ES_C_KitComponent20150901.txt")>
        Public Property techdata_rutaficheroKit() As String
            Get
                Return CType(Me("techdata_rutaficheroKit"), String)
            End Get
            Set
                Me("techdata_rutaficheroKit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("PuntoComa")>
        Public Property techdata_rutaficheroKit_separador() As String
            Get
                Return CType(Me("techdata_rutaficheroKit_separador"), String)
            End Get
            Set
                Me("techdata_rutaficheroKit_separador") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Obnovo\TechData\GM_ES_C_MinQty20150901.txt")>
        Public Property techdata_ficheroMinQty() As String
            Get
                Return CType(Me("techdata_ficheroMinQty"), String)
            End Get
            Set
                Me("techdata_ficheroMinQty") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Tab")>
        Public Property techdata_ficheroMinQty_separador() As String
            Get
                Return CType(Me("techdata_ficheroMinQty_separador"), String)
            End Get
            Set
                Me("techdata_ficheroMinQty_separador") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Obnovo\TechData\GM_ES_C_prices_QB20150901.txt")>
        Public Property techdata_ficheroPricesQb() As String
            Get
                Return CType(Me("techdata_ficheroPricesQb"), String)
            End Get
            Set
                Me("techdata_ficheroPricesQb") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Tab")>
        Public Property techdata_ficheroPricesQb_separador() As String
            Get
                Return CType(Me("techdata_ficheroPricesQb_separador"), String)
            End Get
            Set
                Me("techdata_ficheroPricesQb_separador") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Obnovo\TechData\TD_ES_mapping_rich.txt")>
        Public Property techdata_ficheroMapping() As String
            Get
                Return CType(Me("techdata_ficheroMapping"), String)
            End Get
            Set
                Me("techdata_ficheroMapping") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Tab")>
        Public Property techdata_ficheroMapping_separador() As String
            Get
                Return CType(Me("techdata_ficheroMapping_separador"), String)
            End Get
            Set
                Me("techdata_ficheroMapping_separador") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property techdata_ficheroProduct() As String
            Get
                Return CType(Me("techdata_ficheroProduct"), String)
            End Get
            Set
                Me("techdata_ficheroProduct") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("PuntoComa")>
        Public Property techdata_ficheroProduct_separador() As String
            Get
                Return CType(Me("techdata_ficheroProduct_separador"), String)
            End Get
            Set
                Me("techdata_ficheroProduct_separador") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property EU_LogSQLActivado() As Boolean
            Get
                Return CType(Me("EU_LogSQLActivado"), Boolean)
            End Get
            Set
                Me("EU_LogSQLActivado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Activo")>
        Public Property Amazon_Activo_Infortisa() As String
            Get
                Return CType(Me("Amazon_Activo_Infortisa"), String)
            End Get
            Set
                Me("Amazon_Activo_Infortisa") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Activo")>
        Public Property Amazon_Activo_TechData() As String
            Get
                Return CType(Me("Amazon_Activo_TechData"), String)
            End Get
            Set
                Me("Amazon_Activo_TechData") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Inactivo")>
        Public Property Amazon_Activo_Ingram() As String
            Get
                Return CType(Me("Amazon_Activo_Ingram"), String)
            End Get
            Set
                Me("Amazon_Activo_Ingram") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property EU_SQLPerformance() As Boolean
            Get
                Return CType(Me("EU_SQLPerformance"), Boolean)
            End Get
            Set
                Me("EU_SQLPerformance") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property EU_SaveInRegistry() As Boolean
            Get
                Return CType(Me("EU_SaveInRegistry"), Boolean)
            End Get
            Set
                Me("EU_SaveInRegistry") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property techdata_FicheroPrices() As String
            Get
                Return CType(Me("techdata_FicheroPrices"), String)
            End Get
            Set
                Me("techdata_FicheroPrices") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("PuntoComa")>
        Public Property techdata_prices_separador() As String
            Get
                Return CType(Me("techdata_prices_separador"), String)
            End Get
            Set
                Me("techdata_prices_separador") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Activo")>
        Public Property Amazon_Activo_ERP() As String
            Get
                Return CType(Me("Amazon_Activo_ERP"), String)
            End Get
            Set
                Me("Amazon_Activo_ERP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property numLogFiles() As Integer
            Get
                Return CType(Me("numLogFiles"), Integer)
            End Get
            Set
                Me("numLogFiles") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("logs")>
        Public Property LogsDir() As String
            Get
                Return CType(Me("LogsDir"), String)
            End Get
            Set
                Me("LogsDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("obnovo")>
        Public Property BaseDir() As String
            Get
                Return CType(Me("BaseDir"), String)
            End Get
            Set
                Me("BaseDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("obnovo")>
        Public Property LogFileName() As String
            Get
                Return CType(Me("LogFileName"), String)
            End Get
            Set
                Me("LogFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("log")>
        Public Property LogFileExtension() As String
            Get
                Return CType(Me("LogFileExtension"), String)
            End Get
            Set
                Me("LogFileExtension") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property EU_LogSQLMapper() As Boolean
            Get
                Return CType(Me("EU_LogSQLMapper"), Boolean)
            End Get
            Set
                Me("EU_LogSQLMapper") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As My.MySettings
            Get
                Return My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
