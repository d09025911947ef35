Imports System.Net.Mail

Imports MySql.Data.MySqlClient
Imports MWS_WebClient

Imports System.Text.RegularExpressions
Imports System.Drawing.Imaging
Imports Newtonsoft.Json
Imports System.Xml.XPath
Imports System.Data.SqlClient

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD


    ''' <summary>
    ''' Stores the translated description of an article for one language, writing to the MultiIdi
    ''' database when it is set and always to the idi_art table in Gestion. Each quote in a value is
    ''' replaced by '+CHAR(39)+', so O'Neil becomes 'O'+CHAR(39)+'Neil', which SQL Server joins back
    ''' into O'Neil.
    ''' </summary>
    Sub getERP_insertArticulo(CodigoImportar, DefinicionImportar, idioma)

        Dim ssql As String
        If MultiIdi <> "" Then
            ' The update here has no else, so it runs even right after the insert. It sets TRADUC
            ' to the same value, which leaves the row as inserted.
            ssql = "if not exists (select * from [" & MultiIdi & "].dbo.articulo where codigo='" & Replace(CodigoImportar, "'", "'+CHAR(39)+'") & "' and idioma='" & Replace(Trim(idioma), "'", "'+CHAR(39)+'") & "') " & _
                 " insert into [" & MultiIdi & "].dbo.articulo ([IDIOMA],[CODIGO],[TRADUC],[AMPLIA],[OBSERVA],metatitulo,metadescription,metakeywords) values ('" & Replace(Trim(idioma), "'", "'+CHAR(39)+'") & "','" & Replace(CodigoImportar, "'", "'+CHAR(39)+'") & "','" & Replace(DefinicionImportar, "'", "'+CHAR(39)+'") & "','','','','','')" & _
                  "update [" & MultiIdi & "].dbo.articulo set TRADUC='" & Replace(DefinicionImportar, "'", "'+CHAR(39)+'") & "' where codigo='" & Replace(CodigoImportar, "'", "'+CHAR(39)+'") & "' and idioma='" & Replace(Trim(idioma), "'", "'+CHAR(39)+'") & "'"

            execERP(ssql, 4)
        End If

        ' Unlike the MultiIdi statement, this one uses if/else, so exactly one of the insert or
        ' the update runs for the article and language pair.
        ssql = "if not exists (select * from [" & Gestion & "].dbo.idi_art where articulo='" & Replace(CodigoImportar, "'", "'+CHAR(39)+'") & "' and idioma='" & Replace(Trim(idioma), "'", "'+CHAR(39)+'") & "') " & _
              " insert into [" & Gestion & "].dbo.idi_art ([IDIOMA],[articulo],[Definicion],amplia,observa,metatitulo,metadescription,metakeywords) values ('" & Replace(Trim(idioma), "'", "'+CHAR(39)+'") & "','" & Replace(CodigoImportar, "'", "'+CHAR(39)+'") & "','" & Replace(DefinicionImportar, "'", "'+CHAR(39)+'") & "','','','','','') " &
               "else update [" & Gestion & "].dbo.idi_art set Definicion='" & Replace(DefinicionImportar, "'", "'+CHAR(39)+'") & "' where articulo='" & Replace(CodigoImportar, "'", "'+CHAR(39)+'") & "' and idioma='" & Replace(Trim(idioma), "'", "'+CHAR(39)+'") & "'"

        execERP(ssql, 4)


    End Sub


    Public Function GetERP_getTarifa(codigo) As String
        ' Returns the tariff code when a tariff with that code exists. The create methods below
        ' treat an empty result from these lookups as "not found".
        Dim valor_campo = getERPSingleValue("select codigo from [" & Gestion & "].dbo.tarifas where codigo='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "'")
        Return valor_campo
    End Function

    Function getERP_getProveedor(codigo) As String


        Dim valor_campo = getERPSingleValue("select codigo from [" & Gestion & "].dbo.proveed where codigo='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "'")

        Return valor_campo


    End Function
    Public Function getERP_getFamilia(codigo) As String
        ' Matches on the name or the code, so a caller can pass either one and get the family code
        ' back.
        Dim valor_campo = getERPSingleValue("select codigo from [" & Gestion & "].dbo.familias where nombre='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "' or codigo='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "'")

        Return valor_campo
    End Function

    Public Function getERP_getSubFamilia(codigo) As String


        Dim valor_campo = getERPSingleValue("select codigo from [" & Gestion & "].dbo.subfam where nombre='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "' or codigo='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "'")

        Return valor_campo


    End Function

    Public Function getERP_getMarca(codigo) As String


        Dim valor_campo = getERPSingleValue("select codigo from [" & Gestion & "].dbo.marcas where nombre='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "' or codigo='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "'")

        Return valor_campo


    End Function


    Function getERP_getCaracteristica(codigo) As String

        Dim valor_campo = getERPSingleValue("select codigo from [" & Gestion & "].dbo.carac where nombre='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "' or codigo='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "'")


        Return valor_campo

    End Function

    Public Function getERP_getTipo_iva(codigo) As String
        Dim valor_campo = getERPSingleValue("select codigo from [" & Gestion & "].dbo.tipo_iva where codigo='" & Trim(Replace(codigo, "'", "'+char(39)+'")) & "'")
        Return valor_campo
    End Function

    Function getERP_getTipo_iva_byIVA(rate As String) As String
        ' min(codigo) picks the lowest code when several VAT types share the rate, and coalesce
        ' turns "no match" into ''. Str renders the number with a period as the decimal separator
        ' whatever the culture.
        Dim valor_campo = getERPSingleValue("select coalesce(min(codigo),'') as codigo from [" & Gestion & "].dbo.tipo_iva where iva=" & Str(rate))
        Return valor_campo
    End Function


    Function getERP_setTipo_iva(codigo, val) As String
        ' Runs an update through getERPSingleValue, so what it returns depends on that helper and
        ' not on any selected column.
        Dim valor_campo = getERPSingleValue("update [" & Gestion & "].dbo.articulo set tipo_iva='" & Replace(val, "'", "'+char(39)+'") & "' where codigo='" & Replace(codigo, "'", "'+char(39)+'") & "'")
        Return valor_campo
    End Function


    ''' <summary>
    ''' Creates a family only when the name is not blank and matches no existing family by name or
    ''' code. Calling it twice with the same name therefore inserts once.
    ''' </summary>
    Sub GetERP_crearFamilia(NombreFamiliaImportar)
        Dim existeFamilia As String
        Dim cLongCodigoFamilia As Object

        If NombreFamiliaImportar = "" Then Exit Sub

        existeFamilia = getERP_getFamilia(NombreFamiliaImportar)

        If existeFamilia <> "" Then Exit Sub

        ' This length sets the digit count of the purchase and sales accounts, not the family code
        ' length.
        cLongCodigoFamilia = myERP.getERP_getLongitudCodigoCliente()
        ' The code is the trimmed name followed by the prefix, cut to LongitudCodigoFamilia. With
        ' length 4, the name "Tools" gives "Tool", and "AB" gives "AB" plus the first two
        ' characters of the prefix.
        Dim codigofamilia As String = Left(Trim(NombreFamiliaImportar) & PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia)

        ' The accounts are 6 or 7, then length minus 2 zeros, then 1. A length of 9 gives
        ' 600000001 and 700000001. The zero string has 15 characters, so it caps the padding at 15
        ' zeros.
        execERP("insert into [" & Gestion & "].dbo.familias (codigo,nombre,cta_compra,cta_venta) VALUES ('" & Replace(Trim(codigofamilia), "'", "'+char(39)+'") & "','" & Replace(Trim(NombreFamiliaImportar), "'", "'+char(39)+'") & "','6" & Left("000000000000000", cLongCodigoFamilia - 2) & "1','7" & Left("000000000000000", cLongCodigoFamilia - 2) & "1')", 4)

    End Sub

    Sub getERP_crearSubFamilia(NombreSubfamiliaImportar)
        Dim existeSubFamilia As String

        If NombreSubfamiliaImportar = "" Then Exit Sub

        existeSubFamilia = getERP_getSubFamilia(NombreSubfamiliaImportar)

        If existeSubFamilia <> "" Then Exit Sub


        ' Built like the family code but cut to LongitudCodigoSubFamilia. The subfamily is
        ' inserted with a blank family.
        Dim codigosubfamilia As String = Left(Trim(NombreSubfamiliaImportar) & PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia)

        execERP("insert into [" & Gestion & "].dbo.subfam (codigo,nombre,familia) VALUES ('" & Replace(Trim(codigosubfamilia), "'", "'+char(39)+'") & "','" & Replace(Trim(NombreSubfamiliaImportar), "'", "'+char(39)+'") & "','')", 4)
    End Sub


    Sub getERP_crearMarca(NombreMarcaImportar)
        Dim existeMarca As String

        If NombreMarcaImportar = "" Then Exit Sub

        existeMarca = getERP_getMarca(NombreMarcaImportar)

        If existeMarca <> "" Then Exit Sub

        ' Same scheme as the family code, cut to LongitudCodigoMarca.
        Dim CodigoMarca As String = Left(Trim(NombreMarcaImportar) & PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca)

        execERP("insert into [" & Gestion & "].dbo.marcas (codigo,nombre) VALUES ('" & Replace(Trim(CodigoMarca), "'", "'+char(39)+'") & "','" & Replace(Trim(NombreMarcaImportar), "'", "'+char(39)+'") & "')", 4)
    End Sub

    Sub getERP_crearCaracteristica(NombreCaracteristicaImportar)

        Dim existeCaracteristica As String

        If NombreCaracteristicaImportar = "" Then Exit Sub

        existeCaracteristica = getERP_getCaracteristica(NombreCaracteristicaImportar)

        If existeCaracteristica <> "" Then Exit Sub

        ' Characteristic codes are always two characters. A one-letter name "X" is padded with
        ' dashes to "X-".
        Dim CodigoCaracteristica As String = Left(Trim(NombreCaracteristicaImportar) & "---------", 2)

        execERP("insert into [" & Gestion & "].dbo.carac (codigo,nombre) VALUES ('" & Replace(Trim(CodigoCaracteristica), "'", "'+char(39)+'") & "','" & Replace(Trim(NombreCaracteristicaImportar), "'", "'+char(39)+'") & "')", 4)
    End Sub

    ''' <summary>
    ''' Fills in rows the ERP expects after an export, so it should run after articles, tariffs and
    ''' extra fields exist. It is written so that running it again adds nothing already present.
    ''' </summary>
    Sub cleanupPostExport()
        execERP("delete from [" & Gestion & "].dbo.barras where rtrim(barras)=''", 4)
        ' The join on 1=1 pairs every article with every tariff. Only pairs with no pvp row
        ' survive the where clause, so each missing pair gets a zero price and existing prices are
        ' untouched.
        execERP("insert into [" & Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''", 4)
        ' The same pairing for extra fields flagged for articles (articulo=1). Codes are compared
        ' trimmed, so padded and unpadded codes count as a match and get no duplicate blank row.
        execERP("insert into [" & Gestion & "].dbo.multicam (fichero,codigo,campo,valor)  select 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1", 4)

        ' An article with a single supplier reference has that reference marked as the default.
        execERP("update [" & Gestion & "].dbo.referpro set predet=1 where articulo in ( select articulo from [" & Gestion & "].dbo.referpro group by articulo having count(*)=1)", 4)

    End Sub

    Function getERP_listatarifas() As SqlDataReader

        getERP_listatarifas = getERPdata("select codigo,nombre from [" & Gestion & "].dbo.tarifas order by codigo", 0)

    End Function

    ''' <summary>
    ''' Builds the query listing tariffs, and optionally lines, to send to PrestaShop. Rows come
    ''' back sorted by tipo (1 for tariffs, 2 for lines) and then by code.
    ''' </summary>
    Public Function getERP_tarifas() As SqlDataReader

        Dim ssql = ""

        myLog("Recuperar tarifas y descuentos a prestashop", True, True)

        Try

            ' Settings are compared as the strings "True" and "False". Every tariff is sent only
            ' when SubirTarifas is on and TallaColorPrecio is off; otherwise only the TarifaTienda
            ' tariff is sent.
            If RecuperarValoresConfiguracion("SubirTarifas", False).ToString = "True" And RecuperarValoresConfiguracion("TallaColorPrecio", False).ToString = "False" Then

                ' TarifasExcluir is pasted as is into the IN list, so it must already be valid
                ' SQL, such as '01','03'.
                ssql = "select 1 as tipo,codigo,nombre,iva_inc from [" & Gestion & "].dbo.tarifas " &
            IIf(Trim(RecuperarValoresConfiguracion("TarifasExcluir", False).ToString) <> "", "where codigo not in (" & Trim(RecuperarValoresConfiguracion("TarifasExcluir", False).ToString) & ")", "") &
            " "
            Else

                ssql = "select 1 as tipo,codigo,nombre,iva_inc from [" & Gestion & "].dbo.tarifas where codigo='" &
        Replace(RecuperarValoresConfiguracion("TarifaTienda", False).ToString, "'", "'+char(39)+'") & "' "

            End If

            If RecuperarValoresConfiguracion("SubirGruposLineas", False).ToString = "True" Then

                ' Lines are added as tipo 2 with iva_inc forced to false so that the column types
                ' match the tariff rows in the union.
                ssql = ssql & " union select 2 as tipo,codigo,nombre,convert(bit,0) as iva_inc from  [" & Gestion & "].dbo.lineas"

            End If

            ssql = ssql & " order by tipo,codigo"


        Catch ex As Exception

            ' After an exception, whatever ssql holds at that point, possibly empty, is still
            ' passed to getERPdata below.
            myLog("getERP_tarifas:" & ex.ToString, True, True)
        End Try

        getERP_tarifas = getERPdata(ssql, 0)


    End Function

    Function GetERP_codigosPaises(s) As SqlDataReader

        ' Resolves the country name, letter code and prefix for the company given by s. The left
        ' join keeps the company row even when its country is not found.
        GetERP_codigosPaises = getERPdata("select t3.nombre as nombrepaisempresa,t3.letra as letrapaisempresa,t3.prefijo as prefijopaisempresa from [" & Gestion & "].dbo.codigos t1 left join [" & Comunes & "].dbo.paises t3 on t1.pais=t3.codigo where t1.empresa='" & Replace(s, "'", "'+char(39)+'") & "'", 0)

    End Function

    Function getERP_codigosClientes(codigoew2) As SqlDataReader

        ' Returns every shipping address of the client, together with its tax id and country
        ' details.
        getERP_codigosClientes = getERPdata("select t1.*,t2.cif,t3.nombre as nombrepais,t3.letra as letrapais,t3.prefijo as prefijopais from [" & Gestion & "].dbo.env_cli t1 left join [" & Gestion & "].dbo.clientes t2 on t1.cliente=t2.codigo left join [" & Comunes & "].dbo.paises t3 on t1.pais=t3.codigo where t1.cliente='" & Replace(codigoew2, "'", "'+char(39)+'") & "'", 0)

    End Function

    Public Function getERP_tipo_iva() As SqlDataReader
        Dim ssql

        ' Lists only VAT types actually used by some article or client.
        ssql = "select * from [" & Gestion & "].dbo.tipo_iva where codigo in (select distinct(tipo_iva) from [" & Gestion & "].dbo.articulo) or codigo in (select distinct(tipo_iva) from [" & Gestion & "].dbo.clientes) order by codigo"

        getERP_tipo_iva = getERPdata(ssql, 0)

    End Function

    Sub GetERP_AsignamosCategoriaProd()

        ' Articles with desglose=1 that are pack components and have no category are placed in the
        ' CategoriaPacks category.
        execERP("update [" & Gestion & "].dbo.articulo set id_category=" & CategoriaPacks & ",name_category='Componentes packs' where desglose=1 and coalesce(id_category,0)=0 and codigo in (select componente from [" & Gestion & "].dbo.escandal) ", 4)

        ' A blank brand gets the prefix cut to the brand code length. This is the same code
        ' getERP_crearMarca would build from an empty name.
        execERP("update [" & Gestion & "].dbo.articulo set marca='" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca) & "' where rtrim(marca)=''", 4)

        execERP("update [" & Gestion & "].dbo.marcas  set nombre='Sin definir' where rtrim(nombre)=''", 4)

    End Sub
    Public Sub getERP_updateFotoMarca(ByVal marca As String, RutaimagenEuroWin As String)

        Dim consulta As String

        ' Both sides are upper-cased, so the brand name matches regardless of case. The photo path
        ' is also stored in upper case.
        consulta = "update [" & Gestion & "].dbo.marcas set foto='" & UCase(Replace(RutaimagenEuroWin, "'", "'+char(39)+'")) & "' where upper(nombre)='" & UCase(marca.Replace("'", "'+char(39)+'")) & "'"

        execERP(consulta, 4)

    End Sub

    Sub getERP_importarMarca(ByVal CodigoMarca As String, RutaimagenEuroWin As String, nombre As String)

        Dim ssql As String

        ' Inserts or updates the brand by code and overwrites its name and photo. The stored photo
        ' path keeps its original case, unlike in getERP_updateFotoMarca.
        ssql = "if not exists(select codigo from [" & Gestion & "].dbo.marcas where codigo='" & Replace(CodigoMarca, "'", "'+char(39)+'") & "' ) " &
                 " insert into [" & Gestion & "].dbo.marcas ([codigo],[Nombre],[foto]) values ('" & Replace(CodigoMarca, "'", "'+char(39)+'") & "','" & nombre.Replace("'", "'+char(39)+'") & "','" & Replace(RutaimagenEuroWin, "'", "'+char(39)+'") & "') " &
                 " else update [" & Gestion & "].dbo.marcas set nombre='" & nombre.Replace("'", "'+char(39)+'") & "',foto='" & Replace(RutaimagenEuroWin, "'", "'+char(39)+'") & "' where codigo='" & Replace(CodigoMarca, "'", "'+char(39)+'") & "' "

        execERP(ssql, 4)

    End Sub

    Public Function getERP_marca(marca As String) As SqlDataReader

        Dim ssql As String

        ' Case-insensitive name match, as in getERP_updateFotoMarca. Returns every column.
        ssql = "select * from [" & Gestion & "].dbo.marcas where upper(nombre)='" & UCase(marca.ToString.Replace("'", "'+char(39)+'")) & "'"

        getERP_marca = getERPdata(ssql, 0)

    End Function

    Public Function getERP_marca2(ByVal nombre As String) As String

        Dim ssql As String

        ' Returns the code of the brand whose name matches regardless of case.
        ssql = "select codigo from [" & Gestion & "].dbo.marcas where upper(nombre)='" & UCase(nombre.Replace("'", "'+char(39)+'")) & "'"

        getERP_marca2 = getERPSingleValue(ssql)

    End Function

    Public Function getERP_foto(ByVal marca As String) As SqlDataReader
        Dim ssql As String

        ' Rows whose photo is blank or only spaces are left out, so an empty reader means the
        ' brand has no photo.
        ssql = "select foto as imagen from [" & Gestion & "].dbo.marcas where not ltrim(foto)='' and codigo='" & Replace(marca, "'", "'+char(39)+'") & "'"

        Return getERPdata(ssql, 0)

    End Function

End Class
