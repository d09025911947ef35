Imports System.Data.SqlClient

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

#Region "Clientes"

    ''' <summary>
    ''' El CIF de la direccion de la tienda pasa al cliente y a su cuenta; un CIF en blanco no
    ''' borra el que ya tiene.
    ''' </summary>
    Public Sub actualizarClienteCIF(ByVal CifCliente As String, ByVal Cliente As String)
        Dim cif As String = Left(UCase(Trim(textoParametro(CifCliente))), 15)
        If cif = "" Or Trim(Cliente) = "" Then Exit Sub
        execERPParametros("update [" & Gestion & "].dbo.clientes set cif=@cif where codigo=@cliente", "@cif", cif, "@cliente", Trim(Cliente))
        execERPParametros("update [" & Gestion & "].dbo.cuentas set cif=@cif where codigo=@cliente", "@cif", cif, "@cliente", Trim(Cliente))
    End Sub

    ''' <summary>
    ''' Alta del contacto NEWSLETTER del cliente, como la hace actualizarClienteERPNewsletter.
    ''' </summary>
    Public Sub getERP_crearClienteNewsletter(cliente As String, EmailCliente As String, NombreCliente As String)
        actualizarClienteERPNewsletter(1, cliente, NombreCliente, EmailCliente)
    End Sub

    ''' <summary>
    ''' Clientes del ERP para la rejilla de clientes (DataGridView3); IdWeb2 y tarifaweb2 los rellena
    ''' Form1 con los clientes de la tienda que llevan su codigo.
    ''' </summary>
    Public Function getErp_clientesERP() As SqlDataAdapter
        Return New SqlDataAdapter("select t1.codigo,lower(rtrim(t1.email)) as email,rtrim(t1.nombre) as nombre,rtrim(coalesce(t1.nombre2,'')) as nombre2,upper(rtrim(t1.cif)) as cif,t1.f_alta,t1.vendedor," &
                                  "rtrim(t1.tarifa)+'-'+rtrim(coalesce(t2.nombre,'')) as tarifaew,convert(varchar(250),'') as IdWeb2,convert(varchar(250),'') as tarifaweb2 " &
                                  "from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo where (t1.fecha_baj is null or t1.fecha_baj > getdate()) order by t1.codigo", getConexioLliure(0))
    End Function

    ''' <summary>
    ''' Nombre del cliente del ERP con ese codigo, o un aviso si no existe.
    ''' </summary>
    Function EncontrarCliente(ByVal codigo As String) As String
        If Gestion = "" Then Return ""
        Dim texto As String = Trim(getERPSingleValueParametros("select nombre from [" & Gestion & "].dbo.clientes where codigo=@codigo", "@codigo", Trim(codigo)))
        If texto = "" Then Return "¡¡No encontrado!!"
        Return texto
    End Function

#End Region

End Class
