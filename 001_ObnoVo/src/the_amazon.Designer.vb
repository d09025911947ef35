<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.8.0.0")>  _
Public NotInheritable Class the_amazon
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As the_amazon = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New the_amazon()),the_amazon)
    
    Public Shared ReadOnly Property [Default]() As the_amazon
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property ivaincluidoprecio() As Boolean
        Get
            Return CType(Me("ivaincluidoprecio"),Boolean)
        End Get
        Set
            Me("ivaincluidoprecio") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("430000010")>  _
    Public Property ClienteBase() As String
        Get
            Return CType(Me("ClienteBase"),String)
        End Get
        Set
            Me("ClienteBase") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("PRAMAZON")>  _
    Public Property ArticuloBase() As String
        Get
            Return CType(Me("ArticuloBase"),String)
        End Get
        Set
            Me("ArticuloBase") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("WF")>  _
    Public Property EmpresaPedidos() As String
        Get
            Return CType(Me("EmpresaPedidos"),String)
        End Get
        Set
            Me("EmpresaPedidos") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("2020I1")>  _
    Public Property TablaEW() As String
        Get
            Return CType(Me("TablaEW"),String)
        End Get
        Set
            Me("TablaEW") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Z1")>  _
    Public Property SeriePedidos() As String
        Get
            Return CType(Me("SeriePedidos"),String)
        End Get
        Set
            Me("SeriePedidos") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("91")>  _
    Public Property OperarioEW() As String
        Get
            Return CType(Me("OperarioEW"),String)
        End Get
        Set
            Me("OperarioEW") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("d_pedive")>  _
    Public Property TablaDetallesPedido() As String
        Get
            Return CType(Me("TablaDetallesPedido"),String)
        End Get
        Set
            Me("TablaDetallesPedido") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c_pedive")>  _
    Public Property TablaCabecerasPedido() As String
        Get
            Return CType(Me("TablaCabecerasPedido"),String)
        End Get
        Set
            Me("TablaCabecerasPedido") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property UsarArtBase() As Boolean
        Get
            Return CType(Me("UsarArtBase"),Boolean)
        End Get
        Set
            Me("UsarArtBase") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property UsarClienteBase() As Boolean
        Get
            Return CType(Me("UsarClienteBase"),Boolean)
        End Get
        Set
            Me("UsarClienteBase") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://tienda.example/webservice/import/tarifas.csv")>  _
    Public Property Infortisa_rutaFichero() As String
        Get
            Return CType(Me("Infortisa_rutaFichero"),String)
        End Get
        Set
            Me("Infortisa_rutaFichero") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("21")>  _
    Public Property infortisa_iva() As String
        Get
            Return CType(Me("infortisa_iva"),String)
        End Get
        Set
            Me("infortisa_iva") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
    Public Property Infortisa_margen() As String
        Get
            Return CType(Me("Infortisa_margen"),String)
        End Get
        Set
            Me("Infortisa_margen") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
    Public Property infortisa_margen_amazon() As String
        Get
            Return CType(Me("infortisa_margen_amazon"),String)
        End Get
        Set
            Me("infortisa_margen_amazon") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/obnovo/descargapedidos2.php")>  _
    Public Property Amazon_bridge_http() As String
        Get
            Return CType(Me("Amazon_bridge_http"),String)
        End Get
        Set
            Me("Amazon_bridge_http") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/obnovo/infortisa_envia.php")>  _
    Public Property Infortisa_bridge_http() As String
        Get
            Return CType(Me("Infortisa_bridge_http"),String)
        End Get
        Set
            Me("Infortisa_bridge_http") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c:\obnovo\infortisa_tarifas.csv")>  _
    Public Property Infortisa_rutaFicheroLocal() As String
        Get
            Return CType(Me("Infortisa_rutaFicheroLocal"),String)
        End Get
        Set
            Me("Infortisa_rutaFicheroLocal") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c:\obnovo\amazon_exclude.txt")>  _
    Public Property Amazon_fichero_exclusiones() As String
        Get
            Return CType(Me("Amazon_fichero_exclusiones"),String)
        End Get
        Set
            Me("Amazon_fichero_exclusiones") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("2020-05-01")>  _
    Public Property infortisa_FromDate() As String
        Get
            Return CType(Me("infortisa_FromDate"),String)
        End Get
        Set
            Me("infortisa_FromDate") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property EW_Campoadicional_multicam() As String
        Get
            Return CType(Me("EW_Campoadicional_multicam"),String)
        End Get
        Set
            Me("EW_Campoadicional_multicam") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property EW_Campoadicional_multica3() As String
        Get
            Return CType(Me("EW_Campoadicional_multica3"),String)
        End Get
        Set
            Me("EW_Campoadicional_multica3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property EW_importarAmazonOrderId() As Boolean
        Get
            Return CType(Me("EW_importarAmazonOrderId"),Boolean)
        End Get
        Set
            Me("EW_importarAmazonOrderId") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property EW_insertarmultica2() As Boolean
        Get
            Return CType(Me("EW_insertarmultica2"),Boolean)
        End Get
        Set
            Me("EW_insertarmultica2") = value
        End Set
    End Property
End Class
