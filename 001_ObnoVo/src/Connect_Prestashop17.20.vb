' Uploads invoice PDFs from a local folder to the shop server and records each one in the shop
' database. It also runs a few single-statement maintenance jobs on categories, customer codes and
' packs. importarFacturas matches each PDF's name to a row in the order/invoice table it is given,
' uploads the file by SFTP or FTP as configured, and inserts a customer-file row. It then moves
' the PDF to an "uploaded" subfolder. All SQL goes through execeShop with PrefijoTablasBBDD as the
' table prefix, and the mySFtp/myFtp connections are created on first use and reused for later
' files.
Imports MySql.Data.MySqlClient

#Region "CLASS PRESTASHOP"

Partial Public Class Connect_Prestashop17
    Inherits Connect_eShop_BBDD

    Public Sub importarFacturas(ByVal localPath As String, dtTablaPedidosFacturas As DataTable)

        ' Only the exact text "True" enables uploading; any other value, including an empty one,
        ' logs a message and returns before touching the folder.
        If (Not RecuperarValoresConfiguracion("SubirFacturas", False) = "True") Then
            myLog_msgBox("SubirFacturas esta deshabilitado en los parametros de la tienda. Habilite la funcion en la pestaña Parametros")
            Exit Sub
        End If

        Dim di As New IO.DirectoryInfo(localPath)

        ' Only the top level of localPath is searched, so PDFs already moved into the "uploaded"
        ' subfolder are not picked up again.
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.pdf")
        Dim fi As IO.FileInfo
        Dim contF As Integer

        If Not modoConsola Then
            Form1.SyncProgressBar.Maximum = aryFi.Length + 2
        End If

        For Each fi In aryFi

            myLog("[INFO]: Procesando factura: " + fi.Name + " en " + fi.FullName, True, True)
            Dim factura As String = ""
            contF += 1

            Try

                ' The invoice number is the text before the first dot, e.g. "FAC15.pdf" gives
                ' "FAC15", and "A.B.pdf" gives "A".
                factura = fi.Name.Split(".")(0).Trim

                If Not modoConsola Then
                    Form1.SyncProgressBar.Value = contF
                End If

                Dim foundRows As DataRow()
                ' Single quotes are doubled so the name stays one literal in the DataTable filter,
                ' e.g. O'Neil becomes O''Neil; a file with no matching row is only logged and
                ' skipped.
                foundRows = dtTablaPedidosFacturas.Select("factura='" & factura.Replace("'", "''") & "'")

                myLog("[INFO]: Rows: " & foundRows.Count & " por filtro: " & factura, True, True)

                If foundRows.Count > 0 Then

                    ' If several rows share the invoice number, only the first one supplies the
                    ' order, email and date.
                    Dim row As DataRow = foundRows.First

                    myLog("Factura " & fi.Name & " encontrada. La factura se relaciona con el pedido " & row("pedido"), True, True)

                    Try
                        ' Guardamos nuestra key de SFTP
                        Dim ftpKey As String
                        Dim carga As Boolean = False

                        ' The connection is built once from configuration on port 22 and kept in
                        ' the field, so every later file in this run reuses it.
                        If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                            myLog("[INFO]: SFTP ENABLED", True, True)

                            If mySFtp Is Nothing Then
                                mySFtp = New SFTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString, RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString, RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString, 22, WinSCP.Protocol.Sftp, "")
                            End If
                            If mySFtp Is Nothing Then
                                myLog("[INFO]: ERROR CONNECTION SFTP", True, True)
                            End If

                            carga = mySFtp.uploadFiles("/facturas/" & fi.Name, fi.FullName)
                            myLog("[INFO]: UPLOAD RESULT: " & carga, True, True)
                            ' Obtenemos URL de descarga
                            If carga = True Then
                                ftpKey = mySFtp.GetDownloadUrl("/facturas/" & fi.Name)
                            Else
                                ' This exception, like every one thrown below, is caught by the
                                ' inner handler, logged with the file name, and the loop moves on
                                ' to the next PDF.
                                Throw New Exception(String.Format("No se ha podido subir la Factura por SFTP. Archivo: {0}", fi.Name))
                            End If
                        Else
                            myLog("[INFO]: SFTP DISABLED", True, True)

                            If myFtp Is Nothing Then
                                myFtp = New FTP(RecuperarValoresConfiguracion("CarpetaFtpECommerce", False).ToString, RecuperarValoresConfiguracion("UsuarioFtpECommerce", False).ToString, RecuperarValoresConfiguracion("PwdFtpECommerce", False).ToString, False)
                            End If
                            If myFtp Is Nothing Then
                                myLog("[INFO]: ERROR CONNECTION FTP", True, True)
                            End If

                            carga = myFtp.UploadFile("/facturas/" & fi.Name, fi.FullName, True)
                            myLog("[INFO]: UPLOAD RESULT: " & carga, True, True)
                            ' Obtenemos URL de descarga
                            If carga = True Then
                                ftpKey = myFtp.GetDownloadUrl("/facturas/" & fi.Name)
                            Else
                                Throw New Exception(String.Format("No se ha podido subir la Factura por FTP. Archivo: {0}", fi.Name))
                            End If
                        End If

                        If carga Then
                            'PASO 6 si la subida ha sido ok , hacemos el insert en la tabla ps_nkm_customer_file

                            Dim defaultclimail As String = RecuperarValoresConfiguracion("EmailDefault", False)
                            myLog("[INFO]: defaultmail: " & defaultclimail, True, True)
                            Dim clientIDList As String
                            ' When a default email is configured it overrides the order's email,
                            ' so every invoice is attached to that single customer.
                            If Not String.IsNullOrEmpty(defaultclimail) Then
                                clientIDList = getClientID(defaultclimail)
                            Else
                                clientIDList = getClientID(row("email"))
                            End If

                            If Not String.IsNullOrEmpty(clientIDList) Then
                                Dim datefile As String = row("fecha")

                                myLog("[INFO]: idCustomer: " & clientIDList & " fecha: " & datefile, True, True)

                                ' A missing or unparsable date falls back to the current time;
                                ' both branches produce MySQL datetime text such as 2020-01-31
                                ' 09:05:00.
                                If Not IsDate(datefile) Then
                                    datefile = Now.ToString("yyyy-MM-dd HH:mm:ss")
                                Else
                                    datefile = Convert.ToDateTime(datefile).ToString("yyyy-MM-dd HH:mm:ss")
                                End If

                                ' Integer.Parse throws on a non-numeric customer id, which goes to
                                ' the inner handler. Text values are escaped, and a null link is
                                ' stored as an empty string. On a duplicate key only date_upd is
                                ' refreshed, so an existing row keeps its original link and
                                ' date_add.
                                carga = execeShop(String.Format("INSERT INTO {0}nkm_customer_file (id_customer, display_name, filename, link, active, date_add, date_upd) VALUES ({1}, '{2}','{3}', '{4}', 1, '{5}', NOW() ) ON DUPLICATE KEY UPDATE date_upd=NOW()  ", PrefijoTablasBBDD, Integer.Parse(clientIDList), MySqlHelper.EscapeString(fi.Name), MySqlHelper.EscapeString(fi.Name), MySqlHelper.EscapeString(If(ftpKey, "")), MySqlHelper.EscapeString(datefile)), 8)

                                If carga Then
                                    ' The PDF is moved only after the insert succeeds, overwriting
                                    ' any file of the same name, so a failed insert leaves it in
                                    ' place for the next run.
                                    My.Computer.FileSystem.MoveFile(localPath & "\" & fi.Name, localPath & "\uploaded\" & fi.Name, True)
                                Else
                                    Throw New Exception(String.Format("No se ha podido hacer el INSERT en la BBDD de Prestashop. Archivo: {0}", fi.Name))
                                End If
                            Else
                                Throw New Exception(String.Format("El cliente del ERP no existe en Prestashop. Email: {0} - {1}", row("email"), defaultclimail))
                            End If
                        End If
                    Catch ex As Exception
                        myLog("Error en importarFacturas: error al subir ftp o mover la factura " & factura & " : " & ex.ToString(), True, True)
                    End Try

                End If
            Catch ex As Exception
                myLog("Error en importarFacturas: error al procesar la factura " & factura & " : " & ex.ToString(), True, True)
            End Try

        Next

    End Sub

    Sub deleteCategoriasTemporales()

        ' Deactivates the two categories whose ids are held in CategoriaDescatalogados and
        ' CategoriaPacks; the results of both updates are ignored.
        Dim sql As String = "UPDATE  " & PrefijoTablasBBDD & "category SET active=0 WHERE id_category=" & CategoriaDescatalogados
        execeShop(sql, 8)

        sql = "UPDATE  " & PrefijoTablasBBDD & "category SET active=0 WHERE id_category=" & CategoriaPacks
        execeShop(sql, 8)

    End Sub

    ''' <summary>
    ''' Returns execeShop's result; only customers matching both the old code and the email are
    ''' changed, and Nothing arguments are compared as empty strings.
    ''' </summary>
    Function updateCodigoEW(ByVal emailcli As String, ByVal oldCode As String, ByVal newCode As String)

        'executes the sql

        Dim sql As String = "UPDATE  " & PrefijoTablasBBDD & "customer SET idclienteerp ='" & MySqlHelper.EscapeString(If(newCode, "")) & "' WHERE idclienteerp ='" & MySqlHelper.EscapeString(If(oldCode, "")) & "' AND email ='" & MySqlHelper.EscapeString(If(emailcli, "")) & "';"

        If execeShop(sql, 8) Then
            Return True
        Else
            Return False
        End If

    End Function

    Sub recrearPacks()
        ' The pack table is emptied first and then rebuilt. Each product with pack_stock_type 3
        ' becomes a pack of itself, holding each of its combinations at quantity 1. Neither
        ' statement's result is checked, so a failed insert leaves the table empty.
        execeShop(String.Format("truncate table {0}pack", PrefijoTablasBBDD), 8)
        Dim sql As String = String.Format("insert into {0}pack  select P.id_product, P.id_product,A.id_product_attribute,1 from {1}product_attribute A, {2}product P where A.id_product=P.id_product and P.pack_stock_type=3  ", PrefijoTablasBBDD, PrefijoTablasBBDD, PrefijoTablasBBDD)
        execeShop(sql, 8)

    End Sub

End Class

#End Region
