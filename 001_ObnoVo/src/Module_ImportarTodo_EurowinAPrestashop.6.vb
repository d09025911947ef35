Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Module Module_ImportarTodo_EurowinAPrestashop


    ''' <summary>
    ''' Reads one shop customer, finds or creates the matching ERP customer, sets its newsletter
    ''' flag, then writes each shop address as a numbered ERP address line and finishes with ERP
    ''' maintenance. The order matters because the newsletter and address updates all need the ERP
    ''' customer code. If the shop returns no customer row, the ERP is not touched.
    ''' </summary>
    Public Sub ImportarCliente(Id_Cliente As Integer)
        'Funcion que dá de alta o modifica un cliente
        Dim Dr As MySqlDataReader
        Dim Codigocliente As String
        Dim NombreCliente As String
        Dim direccionalternativa As Integer
        Dim modificacorreo As Integer
        Dim Nombrecontacto As String
        Dim DireccionLinea1 As String
        Dim DireccionLinea2 As String
        Dim Direccion As String
        Dim Poblacion As String
        Dim Codpostal As String
        Dim Provincia As String
        Dim CodPais As String
        Dim CodigoIsoPais As String
        Dim CodigoPaisERP As String
        Dim ValorPais As String
        Dim Cifcliente As String
        Dim Telefono1 As String
        Dim Alias1 As String
        Dim Telefono2 As String
        Dim linea_dir_alternativa As Integer
        Dim Newsletter As Integer
        Dim Birthday As String
        Dim FechaNacimiento As String
        Dim Email As String

        ' Every text field starts empty, so a skipped branch leaves "" instead of Nothing when the
        ' value is concatenated or passed on.
        Codigocliente = ""
        NombreCliente = ""

        direccionalternativa = 0
        modificacorreo = 0

        Nombrecontacto = ""
        DireccionLinea1 = ""
        DireccionLinea2 = ""
        Direccion = ""
        Poblacion = ""
        Codpostal = ""
        Provincia = ""
        CodPais = ""
        CodigoIsoPais = ""
        CodigoPaisERP = ""
        ValorPais = ""
        Cifcliente = ""
        Telefono1 = ""
        Alias1 = ""
        Telefono2 = ""
        linea_dir_alternativa = 0
        Birthday = ""
        FechaNacimiento = ""
        Email = ""
        Newsletter = 0

        DisplayAndLog_listbox4("Dar alta cliente " + Id_Cliente.ToString)

        'Recuperar datos del cliente desde Prestashop
        Dr = myeShop.getClientDetails(Id_Cliente)
        If Dr.Read Then
            ' Single quotes become '+char(39)+' so the value can sit inside a quoted SQL string.
            ' The name is cut to 80 characters before this rewrite, so the escaped text can be
            ' longer. For example, O'Neil becomes O'+char(39)+'Neil.
            NombreCliente = Replace(Left(Trim(Dr("NombreCliente").ToString), 80), "'", "'+char(39)+'")

            Email = Replace(Trim(Dr("email").ToString), "'", "'+char(39)+'")

            myLog("birthday=" & Dr("birthday").ToString, True, True)
            Birthday = Trim(Dr("birthday").ToString)

            FechaNacimiento = ""
            Newsletter = Dr("newsletter")
            ' All needed columns are copied into locals first, because the reader cannot be used
            ' after Close.
            Dr.Close()

            Try
                If Not IsDBNull(Birthday) Then
                    ' Zero dates are rejected by the "0000" year check, so FechaNacimiento stays
                    ' empty.
                    If IsDate(Birthday) And Left(Birthday, 4) <> "0000" Then
                        Try
                            ' Builds dd/mm/yy with zero padding. For example, 1985-03-07 gives
                            ' Right("07",2)/Right("03",2)/Right("1985",2), which is 07/03/85.
                            FechaNacimiento = Right("0" & Day(CDate(Birthday)), 2) & "/" & Right("0" & Month(CDate(Birthday)), 2) & "/" & Right(Year(CDate(Birthday)), 2)
                        Catch ex As Exception
                            myLog("Birthday date in wrong format", True, True)
                        End Try
                    End If
                End If

            Catch ex As Exception
                myLog("error leyendo fecha de nacimiento para el cliente " & NombreCliente & " birthday=" & Birthday & " " & ex.ToString, True, True)
                FechaNacimiento = ""
            End Try
        Else
            Dr.Close()
            ' With no shop customer row, nothing else runs.
            Exit Sub
        End If


        'comprobar si existe el cliente en el ERP
        Codigocliente = myERP.ObtenerClienteGestion(Email, GetPrestashopClientsList_ByCIF(Replace(Email, "'+char(39)+'", "'"))).Codigocliente
        ' The ERP lookup above gets the escaped email. GetPrestashopClientsList_ByCIF gets the
        ' email with its quotes restored, because that function does its own quote doubling. An
        ' empty code after trimming means no ERP match was found.
        Codigocliente = Trim(Codigocliente)
        DisplayAndLog_listbox4("Dar alta cliente. Paso 2. ObtenerClienteGestion=" + Codigocliente)

        ' A customer is only created when the lookup found nothing, so repeated imports reuse the
        ' existing code.
        If Codigocliente = "" Then
            'dar de alta el cliente 
            Codigocliente = myERP.crearClienteERP(NombreCliente, Email)
            DisplayAndLog_listbox4("Crear el cliente. Paso 4. crearClienteERP=" + Codigocliente)
        End If

        DisplayAndLog_listbox4("Dar alta cliente. Paso 5. Newsletter")


        'Actualizar opcion newsletter:
        myERP.actualizarClienteERPNewsletter(Newsletter, Codigocliente, NombreCliente, Email)

        DisplayAndLog_listbox4("Dar alta cliente. Paso 6. Direcciones.")

        'leer todas las direcciones de Prestashop
        Dr = myeShop.getClientAdresses(Id_Cliente)
        linea_dir_alternativa = 0
        While Dr.Read
            linea_dir_alternativa = linea_dir_alternativa + 1
            DisplayAndLog_listbox4("  --  *  Direccion linea " & CStr(linea_dir_alternativa))
            'Actualizar la tabla clientedirección  com alias
            'que puede servir como dirección alternativa
            Alias1 = Trim(Replace(Left(Trim(Dr("alias").ToString), 80), "'", "'+char(39)+'"))

            'recogida de variales

            Nombrecontacto = Trim(Left(Trim(Dr("firstname").ToString) & " " & Trim(Dr("lastname").ToString), 80))
            ' Inactive or deleted addresses are still imported, but their contact name is prefixed
            ' and cut to 80 characters. For example, "Ana Ruiz" becomes "Inactiva-Ana Ruiz".
            If Dr("active") = 0 Or Dr("deleted") = 1 Then Nombrecontacto = Trim(Left("Inactiva-" & Nombrecontacto, 80))

            ' A first name and last name that are both "." produce ". .", which is removed here
            ' and leaves an empty contact name.
            Nombrecontacto = Replace(Replace(Nombrecontacto, "'", "'+char(39)+'"), ". .", "")
            Cifcliente = Trim(Replace(Dr("dni").ToString, "'", "'+char(39)+'"))

            DireccionLinea1 = Trim(Left(Dr("address1").ToString, LongitudDireccion))
            DireccionLinea1 = Replace(DireccionLinea1, "'", "'+char(39)+'")

            DireccionLinea2 = Trim(Left(Dr("address2").ToString, LongitudDireccion))
            DireccionLinea2 = Replace(DireccionLinea2, "'", "'+char(39)+'")

            ' address2 is appended after ", " only when it is not blank, and the result is then
            ' truncated to LongitudDireccion. For example, "Calle Mayor 1" and "2B" give "Calle
            ' Mayor 1, 2B".
            If Trim(Dr("address2").ToString) = "" Then
                Direccion = Trim(Replace(Left(Trim(Dr("address1").ToString), LongitudDireccion), "'", "'+char(39)+'"))
            Else
                Direccion = Trim(Replace(Left(Trim(Dr("address1").ToString) & ", " & Trim(Dr("address2").ToString), LongitudDireccion), "'", "'+char(39)+'"))
            End If
            CodigoIsoPais = Replace(Left(Trim(Dr("iso_code").ToString), 3), "'", "'+char(39)+'")
            Poblacion = Trim(Replace(Left(Dr("city").ToString, LongitudPoblacion), "'", "'+char(39)+'"))
            Codpostal = Trim(Replace(Left(Dr("postcode").ToString, 10), "'", "'+char(39)+'"))
            Provincia = Trim(Replace(Left(Dr("provincia").ToString, LongitudProvincia), "'", "'+char(39)+'"))
            If Provincia = "" Then Provincia = Trim(Replace(Left(Dr("pais").ToString, LongitudProvincia), "'", "'+char(39)+'"))
            ' Combines province and country as provincia(pais), for example Madrid(España). With
            ' an empty province it becomes (España).
            ValorPais = Trim(Replace(Left(Trim(Dr("provincia").ToString) & "(" & Trim(Dr("pais").ToString) & ")", LongitudProvincia), "'", "'+char(39)+'"))
            CodPais = Replace(Left(Trim(Dr("pais").ToString), 30), "'", "'+char(39)+'")
            Telefono1 = Trim(Replace(Left(Dr("phone").ToString, 15), "'", "'+char(39)+'"))

            Telefono2 = Trim(Replace(Left(Dr("phone_mobile").ToString, 15), "'", "'+char(39)+'"))

            ' The mobile number fills in for a blank landline, so both phone fields can carry the
            ' same number.
            If Trim(Telefono1) = "" Then Telefono1 = Telefono2

            'corregir el código de pais
            CodigoPaisERP = myERP.getCodigoPais(CodPais, CodigoIsoPais)


            'recoger CIF del cliente en Prestashop y actualziar el cliente 
            DisplayAndLog_listbox4("Dar alta cliente. Paso 7. Actualizar CIF ")
            ' This runs once per address, so the CIF passed last comes from the final address
            ' read.
            myERP.actualizarClienteCIF(Cifcliente, Codigocliente)


            'Actualizar datos de la dirección de shipping 
            DisplayAndLog_listbox4("Dar alta cliente. Paso 8. Actualizar ClienteDireccion " + Codigocliente)
            ' The line number links each shop address to its own ERP address entry, and the birth
            ' date is sent along with every address.
            myERP.actualizarClienteDireccion(Codigocliente, Direccion, Poblacion, Codpostal, Provincia, CodigoPaisERP, DireccionLinea1, ValorPais, Telefono1, Nombrecontacto, Alias1, Telefono2, linea_dir_alternativa, FechaNacimiento)
            DisplayAndLog_listbox4("Dar alta cliente. Paso 9. Direccion linea " + CStr(linea_dir_alternativa) + " completada")

        End While
        Dr.Close()

        ' Runs once after the loop, even when the customer has no addresses.
        DisplayAndLog_listbox4("Dar alta cliente. Paso 12 ")
        'Mantenimiento final
        myERP.mantenimientoPostCrearCliente()

    End Sub

    ''' <summary>
    ''' Goes through the customers from getClientsNewsletter and aligns the ERP newsletter data with
    ''' them. Subscribed customers get their newsletter contact created or updated, and the others
    ''' have the flag set to 0. Rows with a blank email, or with no ERP match, are skipped.
    ''' </summary>
    Public Sub ImportarTodosNewletter()
        Dim DrLocal As MySqlDataReader
        Dim DrRemota As SqlDataReader
        Dim ContError As Integer
        Dim nomcliente As String
        Dim Newsletter As Integer
        Dim Codigocliente As String
        Dim Email As String

        ContError = 0

        DrLocal = myeShop.getClientsNewsletter()
        While DrLocal.Read
            nomcliente = DrLocal("NombreCliente").ToString
            ' Unlike ImportarCliente, the email is not quote-escaped here. It is passed as read to
            ' both lookups.
            Email = Trim(DrLocal("email"))
            Newsletter = DrLocal("newsletter")


            If Email <> "" Then
                ' The status label is only touched when running with the form, not in console
                ' mode.
                If Not modoConsola Then Form1.SyncStatusLabel.Text = "Actualizando opción newsletter de: " & Email
                'comprobar si existe el clientexEmail

                Codigocliente = myERP.ObtenerClienteGestion(Email, GetPrestashopClientsList_ByCIF(Email)).Codigocliente
                If Codigocliente <> "" Then
                    If Newsletter = 1 Then
                        DrRemota = myERP.getERP_newsletter(Codigocliente)
                        If DrRemota.Read Then
                            ' A match needs the same email and a persona equal to the first 30
                            ' characters of the shop name. Any difference, including a longer name
                            ' that differs after the truncation, triggers an update.
                            If Trim(DrRemota("email").ToString) = Trim(Email) And Trim(DrRemota("persona").ToString) = Left(nomcliente, 30) Then
                                'existe con el mismo email y el newsletter activado --> Salir o No hacer nada.
                                DrRemota.Close()

                            Else
                                'existe con en distinto email y el newsletter activado --> generar una actualizacion
                                DrRemota.Close()
                                myERP.getERP_updateClientNewsletter(Codigocliente, Email, nomcliente)
                            End If
                        Else
                            'no existe el cliente y hay que crearlo en la tabla: contactosnewsletter
                            DrRemota.Close()
                            ' No row from getERP_newsletter means this customer has no newsletter
                            ' contact yet, so one is created.
                            myERP.getERP_crearClienteNewsletter(Codigocliente, Email, nomcliente)
                        End If
                    Else
                        'Actualizar cliente y dejarlo con el flag = 0

                        myERP.actualizarClienteERPNewsletter(0, Codigocliente, nomcliente, Email)

                    End If

                End If

            End If

        End While
        DrLocal.Close()


    End Sub


    ''' <summary>
    ''' Despite its name, this takes an email. It collects the DNI values that getClientbyCIF
    ''' returns for it and joins them into an upper-cased list of quoted values separated by commas,
    ''' such as 'X1','Y2', ready for an SQL IN clause. It returns "" when no value qualifies.
    ''' </summary>
    Public Function GetPrestashopClientsList_ByCIF(EmailCliente As String) As String
        '<--- Funcion que va a buscar todos los números de cliente de la tabla address que 
        '     tengas como correo electrónico el que se ha pasado como parámetro de entrada
        '-----------------------------------------------------------------------------
        Dim dr As MySqlDataReader
        Dim Ret As String = ""
        myLog(" Public Function GetPrestashopClientsList_ByCIF(" + EmailCliente + ")", True, True)
        dr = myeShop.getClientbyCIF(EmailCliente) 'obtener todos los clientes con el mismo cif.
        Try
            While dr.Read
                ' Values of five characters or fewer, such as "12345", are skipped. "undefined" is
                ' also skipped in any letter case, because of LCase.
                If Len(Trim(dr("dni").ToString)) > 5 And LCase(dr("dni").ToString) <> "undefined" Then
                    If Ret = "" Then
                        ' Quotes are doubled here, which is standard SQL escaping, not the
                        ' char(39) form used elsewhere. Duplicates are kept, so the same DNI on
                        ' two addresses appears twice.
                        Ret = Ret & "'" & Replace(Trim(dr("dni").ToString), "'", "''") & "'"
                    Else
                        Ret = Ret & ",'" & Replace(Trim(dr("dni").ToString), "'", "''") & "'"

                    End If
                End If
            End While
            dr.Close()

            myLog("closed", True, True)

        Catch ex As Exception
            ' On a read error, the partial list built so far is still returned.
            myLog("ERROR GetPrestashopClientsList_ByCIF EmailCliente=" & EmailCliente & "  " & ex.ToString, True, True)
        End Try
        'Reutilizar conexion si no está cerrada (No debería estarlo)
        If Not dr.IsClosed Then dr.Close()

        'Normalizacion de la lista --> que en la cadena no haya letras minusculas
        Ret = UCase(Ret)
        ' A lowercase letter, as in 12345678z, is returned as 12345678Z.
        Return Ret
    End Function

#Region "Facturas"
    ''' <summary>
    ''' Loads the ERP order rows needed for invoices into a DataTable and hands them, with the
    ''' invoice folder, to the shop side for import. It stops with a message when the folder setting
    ''' is empty or the folder cannot be reached.
    ''' </summary>
    Public Sub ImportarFacturas()
        Try

            Dim CarpetaFacturas = RecuperarValoresConfiguracion("CarpetaFacturas", False).ToString.Trim

            If CarpetaFacturas = "" Then
                myLog_msgBox("No se ha definido la carpeta con las facturas del ERP. Defina el parametro CarpetaFacturas para usar esta funcion")
                Exit Sub
            End If

            ' Directory.Exists returns False both for a missing path and for one the process
            ' cannot access, which is why the message covers both cases.
            If Not System.IO.Directory.Exists(CarpetaFacturas) Then
                myLog_msgBox("No se encuentra el directorio " & CarpetaFacturas & " o no se tiene acceso al mismo. Revisar que el directorio existe y que se ha dado acceso al contenido del directorio.")
                Exit Sub
            End If


            ' The full ERP result is held in memory before the shop import starts.
            Dim _tablaPedidos As New DataTable

            'Comando consulta SQL server
            myERP.getPedidosFactura.Fill(_tablaPedidos)

            myeShop.importarFacturas(RecuperarValoresConfiguracion("CarpetaFacturas", False).ToString, _tablaPedidos)

        Catch ex As Exception
            ' Any exception, from the configuration read, the fill or the import, is logged and
            ' swallowed, so the caller carries on.
            myLog("ERROR Funcion ImportarFacturas: " & ex.ToString, True, True)
        End Try
    End Sub


#End Region


End Module
