Imports System.Math
Imports ObnoVo.Module_CommonFunctions
Imports System.Data.SqlClient
Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Adds a shipping-charge line to an order held in the ERP database and checks whether an order
    ''' header exists. insertarArticuloPortes first compares the article's VAT percentage with the
    ''' shop's rate. It then creates the article if it has no record, works out the next line number
    ''' and inserts one line marked PRESTASHOP-PORTES. existePedido looks up the order by company,
    ''' series and number and reports whether a row came back.
    ''' </summary>
    Public Sub insertarArticuloPortes(ByVal NombreCampoPredivIva As String, ByVal NombreCampoImpdivIva As String, ByVal clientePedido As String, ByVal fechaPedidoSinHora As String, ByVal IvaPrestashop As String, ByVal Articulo As String, ByVal Definicion As String, ByVal Coste As String, ByVal Precio As String, ByVal PrecioIva As String, ByVal Importe As String, ByVal ImporteIva As String, ByVal Dto1 As String, ByVal cuenta As String, ByVal familia As String, ByVal NombreTablaLineas As String, ByVal EmpresaPedidos As String, ByVal SeriePedidos As String, ByVal NumeroPedido As String)
        Dim novaLinia As String
        Dim tipo_iva As String = getERPSingleValue("select tipo_iva from [" & gestionPedido & "].[dbo].articulo where codigo = rtrim('" & textoSql(Articulo) & "')")
        Dim Iva As String
        Try
            ' This percentage is looked up through the article's VAT type code. The two values are
            ' compared as strings, so they must match character for character.
            Iva = getERPSingleValue("select iva  from [" & gestionPedido & "].dbo.tipo_iva where codigo = (select TIPO_IVA as codigo from [" & gestionPedido & "].[dbo].articulo where codigo = rtrim('" & textoSql(Articulo) & " '))")
            If IvaPrestashop <> Iva Then
                myLog("ERROR IVA en ficha producto " & Articulo & ". El producto tiene tipo iva " & tipo_iva & "y da un porcentaje de iva " & Iva & " que difiere del aplicado en prestashop " & IvaPrestashop, True, True)
                ' When the rates differ, the configured default becomes the VAT type code stored
                ' on the line. It is used as a code, not as a percentage.
                If RecuperarValoresConfiguracion("Iva_defecto", False).ToString.Trim <> "" Then
                    myLog("Se detecta que el tipo IVa en producto es 0. Asumimos un producto sin datos, se usa el IVA por defecto " & RecuperarValoresConfiguracion("Iva_defecto", False).ToString.Trim, True, True)
                    tipo_iva = RecuperarValoresConfiguracion("Iva_defecto", False).ToString.Trim
                Else
                    myLog("************** \nERROR de configuracion. IVA por defecto no esta establecido. IVA de producto difiere del establecido en prestashop. No puede continuar. Importacion de pedidos detenida", True, True)

                    ' Leaving here means no article and no order line are written. This is the
                    ' only path that stops the import of this charge.
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' The error is only logged and execution carries on, so the line is still inserted
            ' with whatever tipo_iva the first query returned.
            myLog("ERROR insertarArticuloPortes : " + ex.ToString, True, True)
        End Try

        'Comprobar si el articulo ya existe. Si no existe, se inserta

        If Articulo <> "" Then
            ' An empty name is taken to mean the article has no record yet.
            Dim NombreArticulo As String = getERPSingleValue("select nombre from [" & gestionPedido & "].dbo.articulo where codigo='" & textoSql(Articulo) & "'")

            If NombreArticulo = "" Then
                ' The family and brand codes are both cut from the same prefix, truncated to the
                ' configured family and brand code lengths.
                execERP("insert into [" & gestionPedido & "].dbo.articulo (codigo,nombre,familia,marca,tipo_iva) values ('" & textoSql(Trim(Articulo)) & "','" & Replace(Definicion, "'", "'+char(39)+'") &
            "',left('" & ObnoVo.Module_CommonFunctions.PrefijoFamiliasSubfamiliasMarcas & "'," & ObnoVo.Module_CommonFunctions.LongitudCodigoFamilia & "),left('" & ObnoVo.Module_CommonFunctions.PrefijoFamiliasSubfamiliasMarcas & "'," & ObnoVo.Module_CommonFunctions.LongitudCodigoMarca & "),'" & textoSql(Trim(tipo_iva)) & "')", 4)
            Else
                ' An existing article's stored name replaces the supplied description on the order
                ' line.
                Definicion = NombreArticulo

            End If

        End If


        ' COALESCE gives 1 for an order with no lines, and 4 when the highest line is 3. The
        ' insert that follows is guarded by the PRESTASHOP-PORTES user, so repeated calls add at
        ' most one shipping line per order. That line has fixed units of 1 and weight 0.
        novaLinia = getERPSingleValue("select COALESCE(max(linia),0) + 1 as linia from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa='" & textoSql(EmpresaPedidos) & "' and letra='" & textoSql(SeriePedidos) & "' and numero='" & textoSql(NumeroPedido) & "'")

        'Insertar linea del Pedido
        execERP("if not exists (select numero from [" & gestionPedido & "].dbo." & NombreTablaLineas & " where empresa='" & textoSql(EmpresaPedidos) & "' and letra='" & textoSql(SeriePedidos) & "' and numero='" & textoSql(NumeroPedido) & "' and usuario='PRESTASHOP-PORTES') insert into [" & gestionPedido & "].dbo." & NombreTablaLineas & " (usuario,empresa,letra,numero,linia,articulo,talla,color,definicion,unidades,precio,preciodiv,dto1,importe,importediv,tipo_iva,precioiva," & NombreCampoPredivIva & ",importeiva," & NombreCampoImpdivIva & ",cliente,cuenta,familia,peso,entrega) values ('PRESTASHOP-PORTES','" & textoSql(EmpresaPedidos) & "','" & textoSql(SeriePedidos) & "','" & textoSql(NumeroPedido) & "'," & novaLinia & ",'" & textoSql(Articulo) & "','','','" & Replace(Definicion, "'", "'+char(39)+'") &
                   "',1," & Precio & "," & Precio & "," & Dto1 & "," & Importe & "," & Importe & ",'" & textoSql(tipo_iva) & "'," & PrecioIva & "," & PrecioIva & "," & ImporteIva & "," & ImporteIva & ",'" & textoSql(clientePedido) & "','" & textoSql(cuenta) & "','" & textoSql(familia) & "',0,'" & textoSql(fechaPedidoSinHora) & "')", 4)
    End Sub

    ''' <summary>
    ''' The parameters have no declared types and are passed straight into the query text.
    ''' </summary>
    Public Function existePedido(NombreTablaPedidos, NumeroPedido, SeriePedidos, EmpresaPedidos) As Boolean
        Dim Pedido As String = ""
        Pedido = getERPSingleValue("select numero from [" & gestionPedido & "].dbo." & NombreTablaPedidos & " where empresa='" & textoSql(EmpresaPedidos) & "' and letra='" & textoSql(SeriePedidos) & "' and numero='" & textoSql(NumeroPedido) & "' ")
        ' An empty lookup result means no order header matched.
        If Pedido = "" Then
            Return False
        Else
            Return True
        End If

    End Function


 End Class
