' Provides public entry points on connect_Obnovo_middleDB, a partial class derived from
' Connect_ERP_BBDD. Each one only writes a log entry through myLog with its own name followed by
' "no implementado", passing True for both flag arguments. No method reads its parameters, opens a
' connection or runs a query, even though MySQL and SqlClient are imported. No state is shared and
' no call order is required, so each member returns right after logging. Neither function assigns
' a result, so both return Nothing.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports MetroFramework
Imports System.Data.SqlClient
Imports ObnoVo.Module_DB


Partial Public Class connect_Obnovo_middleDB
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' All five string arguments are ignored, so no value is parsed or checked and the log line is
    ''' the only effect.
    ''' </summary>
    Public Sub getERP_actualizarHoraCabecera(ByVal NombreTablaCabeceras As String, ByVal FechaPedido As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String)
        myLog("getERP_actualizarHoraCabecera no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Works like the sub above: the date and key arguments are accepted but never used.
    ''' </summary>
    Public Sub getERP_actualizarEntregaLinea(ByVal NombreTablaLineas As String, ByVal FechaEntregaSinHora As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String)
        myLog("getERP_actualizarEntregaLinea no implementado", True, True)
    End Sub

    ''' <summary>
    ''' The message text in sMensaje is not written anywhere and does not appear in the log entry.
    ''' </summary>
    Public Sub getERP_insertarComentarios(ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal linea As String, ByVal sMensaje As String, ByVal FechaPedidoSinHora As String)
        myLog("getERP_insertarComentarios no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Takes no arguments and only logs, so calling it repeatedly gives one identical log entry per
    ''' call.
    ''' </summary>
    Public Sub comprobar_pvpymulticam()
        myLog("comprobar_pvpymulticam no implementado", True, True)
    End Sub

    ''' <summary>
    ''' The Boolean flag is ignored, so True and False produce the same result.
    ''' </summary>
    Public Sub guardarEmailEnviadoEnAlbaran(ByVal MensajeEkomiEnviado As Boolean, ByVal EmpresaAlbaran As String, ByVal LetraAlbaran As String, ByVal NumeroAlbaran As String)
        myLog("guardarEmailEnviadoEnAlbaran no implementado", True, True)
    End Sub


    ''' <summary>
    ''' None of the nineteen arguments is checked, so empty or Nothing values cause no error here.
    ''' </summary>
    Public Sub insertarDireccionClienteElectroTpv(ByVal Nombre As String, ByVal cif As String, ByVal DireccionTotal As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal ClientePedido As String, ByVal FechaPedidoSinHora As String, ByVal AliasDireccion As String, ByVal Telefono As String, ByVal CodPost As String, ByVal Poblacion As String, ByVal Provincia As String, ByVal CodigoPais As String, ByVal Mobil As String, ByVal EmailCliente As String)
        myLog("insertarDireccionClienteElectroTpv no implementado", True, True)
    End Sub

    ''' <summary>
    ''' Takes the same nineteen parameters as the method above and, like it, only logs.
    ''' </summary>
    Public Sub insertarDireccionClienteContado(ByVal Nombre As String, ByVal cif As String, ByVal DireccionTotal As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal ClientePedido As String, ByVal FechaPedidoSinHora As String, ByVal AliasDireccion As String, ByVal Telefono As String, ByVal CodPost As String, ByVal Poblacion As String, ByVal Provincia As String, ByVal CodigoPais As String, ByVal Mobil As String, ByVal EmailCliente As String)
        myLog("insertarDireccionClienteContado no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Both arguments are ignored.
    ''' </summary>
    Public Sub actualizarClienteCIF(ByVal CifCliente As String, ByVal Cliente As String)
        myLog("actualizarClienteCIF no implementado", True, True)
    End Sub

    ''' <summary>
    ''' All fourteen arguments, including FechaNacimiento and NumeroLinea, are unused.
    ''' </summary>
    Public Sub actualizarClienteDireccion(ByVal Cliente As String, ByVal DireccionClienteTotal As String, ByVal PoblacionCliente As String, ByVal CodpostCliente As String, ByVal ProvinciaCliente As String, ByVal CodigoPaisCliente As String, ByVal DireccionCliente1 As String, ByVal ProvinciaPaisCliente As String, ByVal TelefonoCliente As String, ByVal NombreDireccionCliente As String, ByVal AliasDireccionCliente As String, ByVal mobilCliente As String, ByVal NumeroLinea As String, ByVal FechaNacimiento As String)
        myLog("actualizarClienteDireccion no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Has no inputs and no effect beyond the log entry.
    ''' </summary>
    Public Sub mantenimientoPostCrearCliente()
        myLog("mantenimientoPostCrearCliente no implementado", True, True)
    End Sub
    ''' <summary>
    ''' OpcionNewsletter is never compared, so every integer value takes the same path.
    ''' </summary>
    Public Sub actualizarClienteERPNewsletter(ByVal OpcionNewsletter As Integer, ByVal cliente As String, ByVal NombreCliente As String, ByVal EmailCliente As String)
        myLog("actualizarClienteERPNewsletter no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Returns Nothing because no value is assigned, so callers that use the result must handle
    ''' Nothing.
    ''' </summary>
    Public Function crearClienteERP(ByVal NombreCliente As Object, ByVal EmailCliente As Object) As Object
        myLog("crearClienteERP no implementado", True, True)
    End Function

    ''' <summary>
    ''' Nothing is inserted, so total_wrapping is never converted and an invalid number raises no
    ''' error.
    ''' </summary>
    Public Sub getERP_insertarRecargoPedido(ByVal total_wrapping As String, ByVal Definicion As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal ClientePedido As String, ByVal FechaPedidoSinHora As String)
        myLog("getERP_insertarRecargoPedido no implementado", True, True)
    End Sub
    ''' <summary>
    ''' Returns Nothing whatever NombreFpag holds.
    ''' </summary>
    Public Function updateFpag(ByVal NombreFpag As String) As String
        myLog("updateFpag no implementado", True, True)
    End Function

    ''' <summary>
    ''' Like the other line-table methods, this one only logs and leaves every argument unused.
    ''' </summary>
    Public Sub getERP_insertarDescuentoTotalPedido(ByVal ClientePedido As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String, ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal FechaPedidoSinHora As String)
        myLog("getERP_insertarDescuentoTotalPedido no implementado", True, True)
    End Sub
End Class
