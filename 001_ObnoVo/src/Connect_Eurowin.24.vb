Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD

#Region "Clientes"

    ''' <summary>
    ''' Creates the shop customer in Eurowin with a new 43... account code and returns it: with
    ''' NoReusarIdClientes the one after the highest, otherwise the first free one after an
    ''' existing code. Name and e-mail come prepared for a SQL literal.
    ''' </summary>
    Public Function crearClienteERP(ByVal NombreCliente, ByVal EmailCliente)
        Dim newcodigo As String
        If RecuperarValoresConfiguracion("NoReusarIdClientes", False).ToString = "True" Then
            newcodigo = getERPSingleValue("select cast(max(cast(codigo as bigint))+1 as varchar(20)) as newcodigo from [" & Gestion & "].[dbo].[clientes] where isnumeric(codigo)=1 and codigo like '43%'")
        Else
            newcodigo = getERPSingleValue("select top 1 cast(cast(codigo as bigint)+1 as varchar(20)) as newcodigo from [" & Gestion & "].[dbo].[clientes] where isnumeric(codigo)=1 and codigo like '43%' and cast(cast(codigo as bigint)+1 as varchar(20)) not in (select rtrim(codigo) from [" & Gestion & "].[dbo].[clientes]) order by codigo asc")
        End If
        If newcodigo.Trim = "" Then
            Dim ancho As Integer = getERP_getLongitudCodigoCliente()
            If ancho < 3 Then ancho = 10
            newcodigo = "43" & Left("000000000000000", ancho - 3) & "1"
        End If
        newcodigo = newcodigo.Trim
        execERPParametros("insert into [" & Gestion & "].dbo.clientes (codigo,nombre,email,portes) values (@codigo,@nombre,@email,'DEBIDOS')", "@codigo", newcodigo, "@nombre", Left(textoParametro(NombreCliente), 80), "@email", textoParametro(EmailCliente))
        execERPParametros("insert into [" & Gestion & "].dbo.cuentas (codigo,nombre,cif) values (@codigo,@nombre,'')", "@codigo", newcodigo, "@nombre", Left(textoParametro(NombreCliente), 80))
        Return newcodigo
    End Function

    ''' <summary>
    ''' The tax id of the shop address becomes the customer's (and its account's) when it has one.
    ''' </summary>
    Public Sub actualizarClienteCIF(ByVal CifCliente As String, ByVal Cliente As String)
        Dim cif As String = Left(Trim(textoParametro(CifCliente)), 15)
        If cif = "" Then Exit Sub
        execERPParametros("update [" & Gestion & "].dbo.clientes set cif=@cif where codigo=@cliente", "@cif", cif, "@cliente", Trim(Cliente & ""))
        execERPParametros("update [" & Gestion & "].dbo.cuentas set cif=@cif where codigo=@cliente", "@cif", cif, "@cliente", Trim(Cliente & ""))
    End Sub

    ''' <summary>
    ''' One shop address of the customer: an env_cli line with the same address, town, province and
    ''' country (or the same name) gets its phone updated; otherwise a new line named "alias: contact"
    ''' is added, with its phones in telf_cli. A customer with no address takes this one. The customer is tagged with
    ''' the activity @@ (Cliente Internet) and the birth date goes to the extra field FNA. The texts
    ''' come prepared for a SQL literal.
    ''' </summary>
    Public Sub actualizarClienteDireccion(Cliente As String, DireccionClienteTotal As String, PoblacionCliente As String, CodpostCliente As String, ProvinciaCliente As String, CodigoPaisCliente As String, DireccionCliente1 As String, ProvinciaPaisCliente As String, TelefonoCliente As String, NombreDireccionCliente As String, AliasDireccionCliente As String, mobilCliente As String, NumeroLinea As String, FechaNacimiento As String)
        Dim v As Object() = {"@cliente", Trim(Cliente & ""), "@direccion", textoParametro(DireccionClienteTotal), "@direccion1", textoParametro(DireccionCliente1), "@poblacion", textoParametro(PoblacionCliente),
                             "@codpost", textoParametro(CodpostCliente), "@provincia", textoParametro(ProvinciaCliente), "@provinciapais", textoParametro(ProvinciaPaisCliente), "@pais", CodigoPaisCliente & "",
                             "@telefono", Left(textoParametro(TelefonoCliente), 15), "@movil", Left(textoParametro(mobilCliente), 15), "@nombre", Left(textoParametro(NombreDireccionCliente), 80),
                             "@alias", textoParametro(AliasDireccionCliente), "@aliasnombre", Left(textoParametro(AliasDireccionCliente) & ": " & textoParametro(NombreDireccionCliente), 80),
                             "@orden", IIf(Val(NumeroLinea) = 1, 1, 0), "@fechanacimiento", textoParametro(FechaNacimiento)}
        Dim linea As Integer = Val(getERPSingleValueParametros("select min(linea) from [" & Gestion & "].dbo.env_cli where cliente=@cliente and upper(rtrim(direccion)) in (upper(@direccion),upper(@direccion1)) and upper(rtrim(poblacion))=upper(@poblacion) and upper(rtrim(provincia)) in (upper(@provincia),upper(@provinciapais)) and rtrim(coalesce(pais,'')) in ('',@pais)", v))
        If linea = 0 Then
            linea = Val(getERPSingleValueParametros("select min(linea) from [" & Gestion & "].dbo.env_cli where cliente=@cliente and upper(rtrim(nombre)) in (upper(@alias),upper(@nombre),upper(@aliasnombre))", v))
        End If
        If linea <> 0 Then
            execERPParametros("update [" & Gestion & "].dbo.env_cli set telefono=@telefono where cliente=@cliente and linea=@linea and upper(rtrim(coalesce(telefono,'')))<>upper(@telefono)", v.Concat({"@linea", linea}).ToArray)
        End If

        ' A customer without an address takes this one.
        If Trim(DireccionClienteTotal & "") <> "" Then
            execERPParametros("update [" & Gestion & "].dbo.clientes set direccion=@direccion,poblacion=@poblacion,codpost=@codpost,provincia=@provincia,pais=@pais,env_cli=@linea where codigo=@cliente and rtrim(coalesce(direccion,''))=''", v.Concat({"@linea", linea}).ToArray)
        End If

        If linea = 0 Then
            linea = Val(getERPSingleValueParametros("select coalesce(max(linea),0)+1 as linea from [" & Gestion & "].dbo.env_cli where cliente=@cliente", v))
            Dim conLinea As Object() = v.Concat({"@linea", linea}).ToArray
            execERPParametros("update [" & Gestion & "].dbo.clientes set env_cli=@linea where codigo=@cliente and coalesce(env_cli,0)=0", conLinea)
            execERPParametros("insert into [" & Gestion & "].dbo.env_cli (cliente,linea,nombre,direccion,poblacion,codpos,provincia,pais,telefono) values (@cliente,@linea,@aliasnombre,@direccion,@poblacion,@codpost,@provincia,@pais,@telefono)", conLinea)
            For Each telefono As String() In {New String() {"@telefono", "TELEFONO"}, New String() {"@movil", "MOBIL"}}
                If Trim(v(Array.IndexOf(v, telefono(0)) + 1)) <> "" Then
                    execERPParametros("if not exists (select cliente from [" & Gestion & "].dbo.telf_cli where cliente=@cliente and telefono=" & telefono(0) & ") " &
                                      "insert into [" & Gestion & "].dbo.telf_cli (cliente,linea,telefono,texto,orden,vista) select @cliente,coalesce(max(linea),0)+1," & telefono(0) & ",@texto,@orden,1 from [" & Gestion & "].dbo.telf_cli where cliente=@cliente", v.Concat({"@texto", telefono(1)}).ToArray)
                End If
            Next
        End If

        execERPParametros("if not exists (select cliente from [" & Gestion & "].dbo.acti_cli where cliente=@cliente and actividad='@@') insert into [" & Gestion & "].dbo.acti_cli (cliente,actividad) values (@cliente,'@@')", v)
        execERPParametros("if not exists (select codigo from [" & Gestion & "].dbo.multicam where codigo=@cliente and fichero='CLIENTES' and campo='FNA') insert into [" & Gestion & "].dbo.multicam (codigo,fichero,campo,valor) values (@cliente,'CLIENTES','FNA',@fechanacimiento) " &
                          "else update [" & Gestion & "].dbo.multicam set valor=@fechanacimiento where codigo=@cliente and fichero='CLIENTES' and campo='FNA'", v)
    End Sub

    ''' <summary>
    ''' After a customer import: the activity @@ (Cliente Internet), the customer extra field FNA
    ''' (birth date) and an empty FNA value for every customer that lacks it.
    ''' </summary>
    Public Sub mantenimientoPostCrearCliente()
        execERP("if not exists (select codigo from [" & Gestion & "].dbo.activi where codigo='@@' ) insert into [" & Gestion & "].dbo.activi (codigo,nombre) values ('@@','Cliente Internet')", 4)
        execERP("if not exists (select codigo from [" & Gestion & "].dbo.MCAMPOS where codigo='FNA' ) insert into [" & Gestion & "].dbo.MCAMPOS (codigo,nombre,cliente,proveedor,articulo,tipo,longitud,preguntar) values ('FNA','Fecha Nacimiento',1,0,0,'D',50,0)", 4)
        execERP("insert into [" & Gestion & "].dbo.multicam (codigo,fichero,campo,valor) select t1.codigo,'CLIENTES' as fichero,'FNA' as campo,'' as valor from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.multicam t2 on rtrim(t1.codigo)=rtrim(t2.codigo) and t2.fichero='CLIENTES' AND t2.campo='FNA' where coalesce(t2.campo,'####')='####'", 4)
    End Sub

    ''' <summary>
    ''' A customer subscribed to the shop's newsletter has a contact NEWSLETTER with the e-mail and
    ''' name; one that is not subscribed has none.
    ''' </summary>
    Public Sub actualizarClienteERPNewsletter(ByVal OpcionNewsletter As Integer, ByVal cliente As String, ByVal NombreCliente As String, ByVal EmailCliente As String)
        If OpcionNewsletter = 1 Then
            If getERPSingleValueParametros("select cliente from [" & Gestion & "].dbo.cont_cli where cliente=@cliente and cargo='NEWSLETTER'", "@cliente", Trim(cliente & "")) = "" Then
                getERP_crearClienteNewsletter(cliente, EmailCliente, NombreCliente)
            Else
                getERP_updateClientNewsletter(cliente, EmailCliente, NombreCliente)
            End If
        Else
            execERPParametros("delete from [" & Gestion & "].dbo.cont_cli where cliente=@cliente and cargo='NEWSLETTER'", "@cliente", Trim(cliente & ""))
        End If
    End Sub

    Public Function getERP_newsletter(cliente As String) As SqlDataReader
        Return getERPdataParametros("select email,persona from [" & Gestion & "].dbo.cont_cli where cliente=@cliente and cargo='NEWSLETTER'", "@cliente", Trim(cliente & ""))
    End Function

    Public Sub getERP_updateClientNewsletter(cliente As String, EmailCliente As String, NombreCliente As String)
        execERPParametros("update [" & Gestion & "].dbo.cont_cli set email=@email,persona=@persona where cliente=@cliente and cargo='NEWSLETTER'", "@email", Trim(textoParametro(EmailCliente)), "@persona", Left(Trim(textoParametro(NombreCliente)), 30), "@cliente", Trim(cliente & ""))
    End Sub

    Public Sub getERP_crearClienteNewsletter(cliente As String, EmailCliente As String, NombreCliente As String)
        execERPParametros("insert into [" & Gestion & "].dbo.cont_cli (cliente,linea,persona,cargo,email,orden,vista) select @cliente,coalesce(max(linea),0)+1,@persona,'NEWSLETTER',@email,0,0 from [" & Gestion & "].dbo.cont_cli where cliente=@cliente",
                          "@cliente", Trim(cliente & ""), "@persona", Left(Trim(textoParametro(NombreCliente)), 30), "@email", Trim(textoParametro(EmailCliente)))
    End Sub

    ''' <summary>
    ''' The Eurowin customers for the comparison with the shop's; IdWeb2 and TarifaWeb2 are filled
    ''' by the caller.
    ''' </summary>
    Public Function getErp_clientesERP() As SqlDataAdapter
        Return getERPdataAdapter("select t1.codigo,rtrim(coalesce(t1.email,'')) as email,t1.nombre,t1.nombre2,t1.cif,t1.f_alta,t1.vendedor,rtrim(t1.tarifa)+'-'+rtrim(coalesce(t2.nombre,'')) as tarifaew,cast('' as varchar(254)) as TarifaWeb2,cast('' as varchar(254)) as IdWeb2 from [" & Gestion & "].dbo.clientes t1 left join [" & Gestion & "].dbo.tarifas t2 on t1.tarifa=t2.codigo order by t1.codigo")
    End Function

    ''' <summary>
    ''' The name of the customer with that code, a visible marker when there is none, "" without a
    ''' company database.
    ''' </summary>
    Public Function EncontrarCliente(ByVal codigo As String) As String
        If Gestion = "" Then Return ""
        Dim texto As String = getERPSingleValueParametros("select nombre from [" & Gestion & "].dbo.clientes where codigo=@codigo", "@codigo", Trim(codigo & ""))
        If texto.Trim = "" Then Return "¡¡No encontrado!!"
        Return texto.Trim
    End Function

#End Region

End Class
