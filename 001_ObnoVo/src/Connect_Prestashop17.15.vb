' Creates and updates customers, customer groups, countries and states in the shop's MySQL tables
' by building SQL text that starts with PrefijoTablasBBDD. Values enter the SQL through two
' helpers: SqlNumber for numeric columns and EscapeSqlValue for text that the caller wraps in
' quotes. New customer and country ids are computed as the current maximum plus one and then
' written explicitly, so the id a method returns is the one it inserted. insertCountry also adds a
' name row for each language, and get_insertId_State creates a missing state and then reads its id
' back.
Imports MySql.Data.MySqlClient
Imports ObnoVo.clases
Imports System.Security.Cryptography

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    ''' <summary>
    ''' Returns the escaped text without surrounding quotes, so callers must add them. Nothing
    ''' becomes an empty string.
    ''' </summary>
    Private Function EscapeSqlValue(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value.ToString)
    End Function

    ''' <summary>
    ''' A value that parses as an integer under the invariant culture goes into the SQL unquoted, so
    ''' " 42 " becomes 42. Text such as "4.2" or "abc" fails the parse and is emitted as an escaped
    ''' quoted literal, '4.2', so MySQL does the comparison.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Dim n As Long
        If value IsNot Nothing AndAlso Long.TryParse(value.ToString.Trim, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, n) Then
            Return n.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "'" & EscapeSqlValue(value) & "'"
    End Function

    ''' <summary>
    ''' Makes the group both the customer's default and its only membership. The insert runs only
    ''' when the lookup finds no existing link, so repeated calls never add a duplicate row.
    ''' </summary>
    Public Sub updateTarifaGrupo(ByVal IdGrupoTarifa, ByVal id)
        execeShop("update " & PrefijoTablasBBDD & "customer set id_default_group=" & SqlNumber(IdGrupoTarifa) & " where id_customer=" & SqlNumber(id), 8)
        execeShop("delete from " & PrefijoTablasBBDD & "customer_group where id_customer=" & SqlNumber(id) & " and not id_group=" & SqlNumber(IdGrupoTarifa), 8)
        If geteShopSingleValue("select id_customer from  " & PrefijoTablasBBDD & "customer_group where id_customer=" & SqlNumber(id) & " and id_group=" & SqlNumber(IdGrupoTarifa)) = "" Then
            execeShop("insert into " & PrefijoTablasBBDD & "customer_group (id_customer,id_group) values (" & SqlNumber(id) & "," & SqlNumber(IdGrupoTarifa) & ")", 8)
        End If
    End Sub

    Public Function getClientID(email21)
        ' Both sides are uppercased, so the match ignores case. The email is trimmed before it is
        ' escaped.
        Return geteShopSingleValue("select id_customer from " & PrefijoTablasBBDD & "customer where upper(email)='" & UCase(EscapeSqlValue(Trim(email21))) & "'")
    End Function

    Public Sub updateClientERPId(email, codigo)
        ' Every customer row whose email matches when lowercased gets the code.
        execeShop("update " & PrefijoTablasBBDD & "customer set idclienteerp='" & EscapeSqlValue(codigo) & "' where lower(email)='" & LCase(EscapeSqlValue(email)) & "'", 8)
    End Sub
    Public Function getNewClientId() As String
        ' coalesce makes an empty table yield 1. Otherwise the result is the maximum plus one, so
        ' a maximum of 57 gives 58.
        Return geteShopSingleValue("select coalesce(max(id_customer),0)+1 as id_customer from " & PrefijoTablasBBDD & "customer")
    End Function

    Private Function RandomPassword() As String
        ' Twelve random bytes, written as hex with the dashes removed, give a 24-character string.
        Dim bytes(11) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(bytes)
        End Using
        Return BitConverter.ToString(bytes).Replace("-", "")
    End Function

    Public Function insertNewClient(ByVal TarifaGrupo, ByVal NombreEurowin, ByVal Nombre2Eurowin, ByVal Email2, ByVal CookieKey, ByVal NombreComercial, ByVal idclienteerp) As String
        ' The insert below names idclienteerp, so this call makes sure that column exists first.
        addCol("customer", "idclienteerp", "VARCHAR(50) default null")
        Dim DefaultPassword As String = RandomPassword()
        ' A configured ClientDefPwd replaces the random password. Its single quotes are stripped
        ' because it is concatenated into the SQL without escaping.
        If RecuperarValoresConfiguracion("ClientDefPwd", False).ToString.Trim <> "" Then
            DefaultPassword = RecuperarValoresConfiguracion("ClientDefPwd", False).ToString.Trim.Replace("'", "")
        End If
        Dim IdCliente As String = getNewClientId()
        ' MySQL computes passwd as the MD5 of the cookie key followed by the password.
        Dim StrInsert = "insert into " & PrefijoTablasBBDD & "customer (id_customer,id_gender,id_default_group,firstname,lastname,email,passwd,last_passwd_gen,birthday,newsletter,newsletter_date_add,optin,secure_key,active,is_guest,deleted,date_add,date_upd,idclienteerp) " &
            " values (" & IdCliente & ",1," & SqlNumber(TarifaGrupo) & ",concat('" & EscapeSqlValue(Trim(NombreEurowin)) & "'),concat('" & EscapeSqlValue(Trim(Nombre2Eurowin)) & "'),concat('" & EscapeSqlValue(Email2) & "'),md5('" & EscapeSqlValue(CookieKey) & DefaultPassword & "'),now(),'20000101',1,now(),1,'<SECURE_KEY>',1,0,0,now(),now(),'" & EscapeSqlValue(idclienteerp) & "' )"
        execeShop(StrInsert, 8)
        Return IdCliente
    End Function

    ''' <summary>
    ''' Inserts only when the customer has no group at all. An existing membership in any group
    ''' leaves it unchanged, unlike updateTarifaGrupo.
    ''' </summary>
    Public Sub insertCustomerGroup(Id_Customer, Optional IDGroup = 1)
        If geteShopSingleValue("select id_customer from  " & PrefijoTablasBBDD & "customer_group where id_customer=" & SqlNumber(Id_Customer)) = "" Then
            execeShop("insert into " & PrefijoTablasBBDD & "customer_group (id_customer,id_group) values (" & SqlNumber(Id_Customer) & "," & SqlNumber(IDGroup) & ")", 8)
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 when no language row has this name.
    ''' </summary>
    Public Function getClientIdCountry(ByVal NombrePais) As Integer
        Dim strTmp As String = "select id_country from " & PrefijoTablasBBDD & "country_lang where upper(name)=concat('" & UCase(EscapeSqlValue(NombrePais)) & "')"
        Dim Result As String = geteShopSingleValue(strTmp)
        If Result = "" Then
            Return -1
        Else
            Return CInt(Result)
        End If
    End Function


    Public Function insertCountry(ByVal Iso_code, ByVal Call_prefix, ByVal NombrePais) As Integer
        Dim idLanguage As Integer = 0
        Dim strTmp As String
        ' The returned string id is converted to Integer on return.
        Dim IdCountry As String = geteShopSingleValue("select coalesce(max(id_country),0)+1 as id_country from " & PrefijoTablasBBDD & "country")
        strTmp = "insert into " & PrefijoTablasBBDD & "country  (id_country,id_zone,id_currency,iso_code,call_prefix,active,contains_states,need_identification_number,need_zip_code,zip_code_format,display_tax_label) " &
            " values (" & IdCountry & ",1,0,'" & EscapeSqlValue(Iso_code) & "','" & EscapeSqlValue(Call_prefix) & "',1,1,1,1,'',1) "
        execeShop(strTmp, 8)
        ' Errors here are logged rather than thrown, so the country row stays and its id is still
        ' returned. The inner Try lets the remaining languages continue after one insert fails.
        Try
            Dim da As New MySqlDataAdapter("select id_lang from " & PrefijoTablasBBDD & "lang", geteShopConexioLliure(0))
            Dim dt As New DataTable
            da.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                Try
                    idLanguage = CInt(dt.Rows(i)("id_lang").ToString)
                    ' If a row already exists for this country and language, its name is
                    ' overwritten.
                    strTmp = "insert into " & PrefijoTablasBBDD & "country_lang  (id_country,id_lang,name) " &
                    " values (" & IdCountry & "," & idLanguage & ",'" & EscapeSqlValue(NombrePais) & "') " &
                    " ON DUPLICATE KEY UPDATE name='" & EscapeSqlValue(NombrePais) & "'"
                    execeShop(strTmp, 8)
                Catch ex As Exception
                    myLog("Error insertando nombres de pais para IdIdioma " & idLanguage & ": " & ex.ToString, True, True)
                End Try
            Next
        Catch ex As Exception
            myLog("Error insertando nombres de pais" & ex.ToString, True, True)
        End Try

        Return IdCountry
    End Function


    Public Function get_insertId_State(ByVal Provincia, ByVal IdCountry, ByVal Iso_code) As Integer
        Dim strTmp As String = "select id_state from " & PrefijoTablasBBDD & "state where upper(name)=concat('" & UCase(EscapeSqlValue(Provincia)) & "') and id_country=" & SqlNumber(IdCountry)
        Dim IdState As Integer
        ' Val gives 0 for an empty or non-numeric result, so 0 means no state has this name. The
        ' lookup is limited to the given country.
        IdState = Val(geteShopSingleValue(strTmp))
        If IdState = 0 Then
            ' The new state uses the uppercased name and zone 1. It is then read back with the
            ' same conditions; if that read finds nothing, 0 is returned.
            strTmp = "insert into " & PrefijoTablasBBDD & "state  (id_country,id_zone,iso_code,name,active,tax_behavior) " &
                " values (" & SqlNumber(IdCountry) & ",1,'" & EscapeSqlValue(Iso_code) & "',concat('" & UCase(EscapeSqlValue(Provincia)) & "'),1,0) "
            execeShop(strTmp, 8)
            strTmp = "select id_state from " & PrefijoTablasBBDD & "state where upper(name)=concat('" & UCase(EscapeSqlValue(Provincia)) & "') and id_country=" & SqlNumber(IdCountry)
            IdState = Val(geteShopSingleValue(strTmp))
            myLog("Se ha creado en Prestashop la provincia " & Provincia & " que corresponde al estado " & IdState & ". Comprueba si está relacionada con una zona para calcular correctamente los portes." & Chr(13) & Chr(10), True, True)
        End If
        Return IdState
    End Function


End Class
