Imports System.IO
Imports MySql.Data.MySqlClient.MySqlConnection
Imports System.Xml
Imports Newtonsoft.Json.Linq
Imports System.Linq
Imports System.Runtime.CompilerServices
Imports MetroFramework
Imports WinSCP
Imports System.Deployment.Application
Imports System.Net
Imports MetroFramework.Forms
Imports System.Data.Odbc
Imports ObnoVo.EAN_Handler
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO.Compression
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.FileIO
Imports MetroFramework.Controls
Imports System.Management
Imports System.Security.Cryptography.md5


Partial Public Module Module_CommonFunctions


    ''' <summary>
    ''' Manages the program's shared configuration, HTTP and machine-identity state: it loads
    ''' per-group settings into TablaGrupos, fetches, downloads and uploads over HTTP, turns CSV
    ''' files into DataTables, and builds a license key from hardware data. Informacion_Licencia
    ''' ties most of it together: it fills the module's hardware globals through WMI, hashes them
    ''' with GetMd5Hash, and queries the license server twice through getWeb, keeping the parsed
    ''' JSON reply in Licencia_json. The HttpClient and WebClient fields are created on first use
    ''' and then reused. ClaveRegistro stays open after leerConfiguracionGrupos for later registry
    ''' access.
    ''' </summary>
    Public Licencia_json As JToken
    Public mywebClient As WebClient
    Public myhttpClient As System.Net.Http.HttpClient
    Public Grupo As String
    Public DireccionMac As String
    Public ClaveRegistro As Microsoft.Win32.RegistryKey

    ''' <summary>
    ''' Appends one row per group to TablaGrupos and does not clear it first. The registry is used
    ''' when tipo is "registry" or grupos.xml is missing; otherwise the XML file is used. On both
    ''' paths Id is set to the loop index, and an empty NombrePrestashop, SyncFrom or SyncTo gets a
    ''' default.
    ''' </summary>
    Public Sub leerConfiguracionGrupos(Optional ByVal tipo = "registry")
        Dim row As DataRow
        If tipo = "registry" Or Not File.Exists(myDir & "\grupos.xml") Then
            ' The key is opened writable so the values below can be copied into it; if it is
            ' absent it is created and then reopened, so the rest of the method always has a key.
            ClaveRegistro = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\EW-PrestaShop", True)
            If IsNothing(ClaveRegistro) Then
                Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\EW-PrestaShop")
                ClaveRegistro = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\EW-PrestaShop", True)
            End If
            Dim valor As Object

            Try
                ' Single-group settings stored without a number are copied to the "0" names, so
                ' group 0 picks them up. An existing "0" value is never overwritten.
                If Not IsNothing(ClaveRegistro.GetValue("NombrePrestashop")) And IsNothing(ClaveRegistro.GetValue("NombrePrestashop0")) Then
                    ClaveRegistro.SetValue("NombrePrestashop0", ClaveRegistro.GetValue("NombrePrestashop"))
                End If
                If Not IsNothing(ClaveRegistro.GetValue("Rutaterminal")) And IsNothing(ClaveRegistro.GetValue("Rutaterminal0")) Then
                    ClaveRegistro.SetValue("Rutaterminal0", ClaveRegistro.GetValue("Rutaterminal"))
                End If
                If Not IsNothing(ClaveRegistro.GetValue("PasswordSQL")) And IsNothing(ClaveRegistro.GetValue("PasswordSQL0")) Then
                    ClaveRegistro.SetValue("PasswordSQL0", ClaveRegistro.GetValue("PasswordSQL"))
                End If
            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try

            ' The bound is inclusive, so NumTotalGrupos = 2 reads groups 0, 1 and 2. Each cell
            ' comes from a value named column name plus group index, e.g. "Rutaterminal2".
            For X = 0 To NumTotalGrupos
                row = TablaGrupos.NewRow
                For Y = 0 To TablaGrupos.Columns.Count - 1
                    Try
                        valor = ClaveRegistro.GetValue(TablaGrupos.Columns.Item(Y).ColumnName & X)
                        ' A missing value becomes "" before conversion, so Int32 columns get
                        ' Val("") = 0 and Boolean columns get False.
                        If IsDBNull(valor) Or IsNothing(valor) Then
                            valor = ""
                        End If
                        Select Case TablaGrupos.Columns.Item(Y).DataType
                            Case GetType(Int32)
                                valor = Val(valor)
                            Case GetType(Boolean)
                                ' Only the exact text "True" gives True; any other stored text,
                                ' including "true", gives False.
                                valor = IIf(valor = "True", True, False)
                            Case GetType(String)
                                valor = valor.ToString.Trim
                            Case Else
                                valor = valor.ToString.Trim
                        End Select


                        row(TablaGrupos.Columns.Item(Y).ColumnName) = valor
                    Catch ex As Exception
                        ' A failing cell is logged and skipped, leaving that column at the row's
                        ' default while the other columns are still read.
                        myLog("Error leerConfiguracionGrupos: " & ex.ToString, True, True)
                    End Try
                Next

                ' Id is assigned after the column loop, so any stored Id value is overridden by
                ' the position.
                row("Id") = X

                Try
                    If row("NombrePrestashop") = "" Then
                        row("NombrePrestashop") = "Grupo Prestashop " & row("Id")
                    End If
                    If row("SyncFrom") = "" Then
                        row("SyncFrom") = "Eurowin"
                    End If
                    If row("SyncTo") = "" Then
                        row("SyncTo") = "Obnovo 1.6"
                    End If
                Catch ex As Exception
                    myLog("Error en leeConfiguracionGrupos, row.item_NombrePrestashop" & ex.ToString, True, True)
                End Try

                TablaGrupos.Rows.Add(row)
            Next
        Else
            Dim myXMLdocument As New Xml.XmlDocument()
            myXMLdocument.Load(myDir & "\grupos.xml")

            Dim myGruposNode As Xml.XmlElement

            ' Groups are the child elements of the "Grupos" node under the document root, in
            ' document order. Each column is read from a child element with the same name as the
            ' column.
            myGruposNode = myXMLdocument.DocumentElement.Item("Grupos")
            Dim numChilds = myGruposNode.ChildNodes.Count - 1

            For X = 0 To numChilds
                row = TablaGrupos.NewRow
                For Y = 0 To TablaGrupos.Columns.Count - 1
                    Try
                        ' A missing element makes Item return Nothing, so InnerText throws and the
                        ' Catch supplies 0 for Integer columns and "" for the rest.
                        row(TablaGrupos.Columns.Item(Y).ColumnName) = myGruposNode.ChildNodes(X).Item(TablaGrupos.Columns.Item(Y).ColumnName).InnerText
                    Catch
                        If TablaGrupos.Columns.Item(Y).DataType Is GetType(Integer) Then
                            row(TablaGrupos.Columns.Item(Y).ColumnName) = 0
                        Else
                            row(TablaGrupos.Columns.Item(Y).ColumnName) = ""
                        End If
                    End Try
                Next
                row("Id") = X
                If row("NombrePrestashop") = "" Then
                    row("NombrePrestashop") = "Grupo Prestashop " & row("Id")
                End If
                If row("SyncFrom") = "" Then
                    row("SyncFrom") = "Eurowin"
                End If
                If row("SyncTo") = "" Then
                    row("SyncTo") = "Obnovo 1.6"
                End If
                TablaGrupos.Rows.Add(row)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Blocks on the async call through Result. Any failure, including an empty url, is turned into
    ''' "", so callers cannot tell an empty page from an error.
    ''' </summary>
    Public Function getWeb(ByVal url As String, Optional ByVal u As String = "", Optional ByVal p As String = "") As String
        If url = "" Then
            Return ""
        End If

        Try
            If IsNothing(myhttpClient) Then
                myhttpClient = New System.Net.Http.HttpClient()
            End If

            ' Credentials are used only when both user and password are non-empty. They go on a
            ' short-lived client that the Using block disposes, so the shared client stays without
            ' credentials.
            If u <> "" And p <> "" Then
                Using clienteConUsuario As New System.Net.Http.HttpClient(New System.Net.Http.HttpClientHandler With {.Credentials = New NetworkCredential(u, p)})
                    Return clienteConUsuario.GetStringAsync(url).Result
                End Using
            End If

            Dim awaiter = myhttpClient.GetStringAsync(url)
            Return awaiter.Result
        Catch ex As Exception
            myLog("Error getWeb " & url & " " & ex.ToString, True, True)
            Return ""
        End Try


    End Function

    ''' <summary>
    ''' Returns True only when DownloadFile finished without throwing; errors are logged and give
    ''' False. The WebClient is shared across calls and created once.
    ''' </summary>
    Public Function getWebDownload(ByVal url As String, ByVal ruta As String, Optional ByVal u As String = "", Optional ByVal p As String = "") As Boolean
        getWebDownload = False

        Try
            If IsNothing(mywebClient) Then
                mywebClient = New System.Net.WebClient()
            End If

            If u <> "" And p <> "" Then
                mywebClient.Credentials = New NetworkCredential(u, p)
            End If

            mywebClient.DownloadFile(url, ruta)

            getWebDownload = True

        Catch ex As Exception
            myLog("Error getWebDownload " & url & " " & ruta & ex.ToString, True, True)
        End Try


    End Function

    ''' <summary>
    ''' Each upload uses its own new WebClient, so credentials set here do not carry over to later
    ''' uploads.
    ''' </summary>
    Public Function getWebUpload(ByVal url As String, ByVal ruta As String, Optional ByVal u As String = "", Optional ByVal p As String = "") As Boolean
        getWebUpload = False

        Try
            Dim tmpWebClient = New System.Net.WebClient()

            If u <> "" And p <> "" Then
                tmpWebClient.Credentials = New NetworkCredential(u, p)
            End If

            tmpWebClient.UploadFile(url, ruta)

            getWebUpload = True

        Catch ex As Exception
            myLog("Error getWebUpload " & url & " " & ruta & ex.ToString, True, True)
        End Try


    End Function

    ''' <summary>
    ''' A missing file yields an empty table with no columns. Lines are counted by ReadFields calls,
    ''' and the first skipxLines of them are ignored. With header True, the next line supplies
    ''' column names; with header False, it creates Column0..ColumnN and is also kept as data.
    ''' </summary>
    Public Function csvToDatatable(ByVal filePath As String, Optional ByVal separator As String = ";", Optional ByVal header As Boolean = True, Optional ByVal skipxLines As Integer = 0) As DataTable
        Dim csvData As New DataTable
        If File.Exists(filePath) Then
            Dim linenum As Integer = 1
            Dim csvReader As New TextFieldParser(filePath)

            csvReader.TextFieldType = FieldType.Delimited
            csvReader.SetDelimiters(separator)

            While Not csvReader.EndOfData
                Try

                    Dim fieldData As String() = csvReader.ReadFields()

                    If linenum > skipxLines Then

                        If csvData.Columns.Count = 0 And Not header Then
                            'then create the columns first
                            For i = 0 To UBound(fieldData)
                                csvData.Columns.Add("Column" & i.ToString)
                            Next
                            csvData.Rows.Add(fieldData)
                        ElseIf linenum = skipxLines + 1 And header And csvData.Columns.Count = 0 Then
                            For i = 0 To UBound(fieldData)
                                csvData.Columns.Add(fieldData(i))
                            Next
                        Else

                            'and then add data
                            If CBool(UBound(fieldData) = csvData.Columns.Count - 1) = False Then
                                'throw an error
                                Throw New MalformedLineException()
                            Else
                                csvData.Rows.Add(fieldData)
                            End If
                        End If

                    End If
                Catch ex As MalformedLineException
                    ' This also catches the MalformedLineException that TextFieldParser throws on
                    ' unparseable quoting, so one bad line does not end the import.
                    myLog("Line " & linenum & " in file " & filePath & " is not valid and will be skipped.", True, True)
                End Try
                ' Incremented after the Try, so skipped and failing lines still count toward
                ' skipxLines and the header position.
                linenum = linenum + 1
            End While
        End If
        Return csvData

    End Function


    ''' <summary>
    ''' Returns the server's plain-text reply, or a Spanish error message if anything outside the
    ''' inner Try blocks fails. Each WMI query has its own Try, so one failing class leaves its
    ''' globals as they were and the rest are still read.
    ''' </summary>
    Public Function Informacion_Licencia()
        Dim objobject
        Try
            Dim objwmiservice = Nothing
            Try
                ' If this connection fails, objwmiservice stays Nothing, and every ExecQuery below
                ' throws into its own Catch and is only logged.
                objwmiservice = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & strComputer & "\root\cimv2")
            Catch
                myLog("Error Informacion_Licencia WMI", True, True)
            End Try

            Dim colitems
            Try
                colitems = objwmiservice.ExecQuery("Select * from Win32_NetworkAdapterConfiguration where IPEnabled=TRUE")
                DireccionMac = ""
                DireccionIP = ""
                myHostName = ""
                For Each objobject In colitems
                    ' All IP-enabled adapters are concatenated with no separator: MACs uppercased
                    ' without colons, IPs joined by ";" within each adapter, and host names
                    ' appended one after another.
                    DireccionMac = DireccionMac + UCase(Replace(Trim(objobject.MACAddress.ToString), ":", ""))
                    DireccionIP = DireccionIP & Join(objobject.ipaddress, ";")
                    myHostName = myHostName + Trim(objobject.DNSHostName.ToString)
                Next
            Catch
                myLog("Error Informacion_Licencia DireccionMac", True, True)
            End Try

            Try
                colitems = objwmiservice.ExecQuery("Select * from Win32_PhysicalMemory  ")
                For Each objobject In colitems
                    ' The loop overwrites on every module, so only the last memory module's
                    ' capacity and serial remain.
                    RamID = Trim(objobject.Capacity.ToString)
                    RamSerialID = Trim(objobject.SerialNumber.ToString)
                Next
            Catch
                myLog("Error Informacion_Licencia RamID", True, True)
            End Try

            Try
                colitems = objwmiservice.ExecQuery("Select * from Win32_BIOS ")
                For Each objobject In colitems
                    ' BIOSVersion is an array joined with "-"; "&" is replaced because these
                    ' values are later placed into the query string, where "&" would start a new
                    ' parameter.
                    BIOSID = Join(objobject.BIOSVersion, "-").replace("&", " ")
                Next
            Catch
                myLog("Error Informacion_Licencia BIOSID", True, True)
            End Try

            Try
                colitems = objwmiservice.ExecQuery("Select * from Win32_DiskDrive ")
                For Each objobject In colitems
                    ' As with memory, only the last disk drive's model and size are kept.
                    diskID = Trim(objobject.Model.ToString).Replace("&", " ")
                    diskSize = Trim(objobject.size.ToString)
                Next
            Catch
                myLog("Error Informacion_Licencia diskID", True, True)
            End Try

            'Revisar si BIOSID está vacío
            If BIOSID = "" Then
                myLog("BIOS is empty or could not be retrieved.", True, True)
            End If

            'Revisar si Disco duro está vacía
            If diskID = "" Then
                myLog("ID is empty or could not be retrieved.", True, True)
            End If

            'Revisar si mac está vacío
            If DireccionMac = "" Then
                myLog("Mac is empty or could not be retrieved.", True, True)
            End If


            ' The key depends only on BIOS version, disk model and MAC string. Adding or removing
            ' a network adapter, or a change in their order, changes DireccionMac and so the key.
            myLicencia = GetMd5Hash("obnovo" & BIOSID & diskID & DireccionMac)

            Dim lic_url As String = "http://licenses.example/check.php?mac=" & DireccionMac
            lic_url = lic_url & "&ip=" & DireccionIP
            lic_url = lic_url & "&host=" & myHostName
            lic_url = lic_url & "&ram=" & RamID
            lic_url = lic_url & "&ramid=" & RamSerialID
            lic_url = lic_url & "&mobo=" & BIOSID
            lic_url = lic_url & "&disk=" & diskID
            lic_url = lic_url & "&disksize=" & diskSize
            lic_url = lic_url & "&lic=" & myLicencia
            lic_url = lic_url & "&ver=" & obnovoVersion

            ' The same query is sent twice: the first reply is returned as text, and the second,
            ' with json=1, is parsed into Licencia_json. A parse failure is logged and leaves the
            ' previous Licencia_json in place.
            Informacion_Licencia = getWeb(lic_url, "", "")
            Try
                Licencia_json = json_decode(getWeb(lic_url & "&json=1", "", ""))
            Catch ex As Exception
                myLog("Licencia_json error" & ex.ToString, True, True)
            End Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' Frame 0 of the exception's stack trace is the method that threw. Its line number is
            ' read with file info enabled and is 0 when no debug symbols are available.
            myLog("Informacion_Licencia error" & ex.ToString & vbCrLf & "Line number:" & st.GetFrame(0).GetFileLineNumber().ToString, True, True)
            Informacion_Licencia = "No se pudo conectar con el servidor de licencias de obnovo"
        End Try

    End Function


    ''' <summary>
    ''' Produces 32 lowercase hex characters from the UTF-8 bytes of input. On failure it logs and
    ''' returns "", which callers get in place of a hash.
    ''' </summary>
    Public Function GetMd5Hash(ByVal input As String) As String
        Try
            ' Create a new instance of the MD5 object.
            Dim md5Hasher As MD5 = MD5.Create()

            ' Convert the input string to a byte array and compute the hash.
            Dim data As Byte() =
                md5Hasher.ComputeHash(Encoding.UTF8.GetBytes(input))

            ' Create a new Stringbuilder to collect the bytes
            ' and create a string.
            Dim sBuilder As New StringBuilder()

            ' Loop through each byte of the hashed data 
            ' and format each one as a hexadecimal string.
            Dim i As Integer
            For i = 0 To data.Length - 1
                ' "x2" pads each byte to two hex digits, so byte 10 becomes "0a" and the length
                ' stays fixed.
                sBuilder.Append(data(i).ToString("x2"))
            Next i

            ' Return the hexadecimal string.
            Return sBuilder.ToString()
        Catch ex As Exception
            myLog("Error in GetMd5Hash." & ex.ToString, True, True)
            Return ""
        End Try


    End Function

    ''' <summary>
    ''' Gives the same lowercase hex string as GetMd5Hash but has no Try, so an exception reaches
    ''' the caller.
    ''' </summary>
    Public Function MD5Hash(ByVal input As String) As String

        ' Declarations
        Dim sb As New StringBuilder
        Dim md5 = New MD5CryptoServiceProvider()

        ' Compute the MD5 hash value 
        Dim md5bytes = md5.ComputeHash(New UTF8Encoding().GetBytes(input))

        ' Format each byte as a hexadecimal string
        For i As Integer = 0 To md5bytes.Length - 1
            sb.Append(md5bytes(i).ToString("x2"))
        Next i

        ' Return md5 hash
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Returns the 16 raw digest bytes. On failure it returns a single zero byte, which callers can
    ''' tell apart only by its length.
    ''' </summary>
    Public Function GetMd5HashByte(ByVal input As String) As Byte()
        Try
            ' Create a new instance of the MD5 object.
            Dim md5Hasher As MD5 = MD5.Create()

            ' Convert the input string to a byte array and compute the hash.
            Dim data As Byte() =
                md5Hasher.ComputeHash(Encoding.UTF8.GetBytes(input))

            Return data

        Catch ex As Exception
            myLog("Error in GetMd5Hash." & ex.ToString, True, True)
            Dim bytes = New Byte() {0}
            Return bytes
        End Try


    End Function


    ''' <summary>
    ''' Fills the image-type table from the shop adapter, then appends two extra rows, Id 1000 and
    ''' Id 1001. These copy the width and height of the first row flagged categories=1 or
    ''' manufacturers=1.
    ''' </summary>
    Public Sub PrepararRowsTipoImagen(ByVal DtTipoImagen)
        myLog("Descargando caracteristicas de tipos de imagenes", True, True)

        Try
            ' The parameter is untyped, so Fill and the later calls bind at run time. A failed
            ' fill is logged and the code goes on to the Select calls on whatever rows were
            ' loaded.
            myeShop.getTipoImagen(False).Fill(DtTipoImagen)

            DisplayAndLog_label4("Rellenado DtTipoImagen. Elementos = " & DtTipoImagen.Rows.Count, True)
        Catch ex As Exception
            myLog("Error en filling DtTipoImagen.  " & ex.ToString, True, True)
        End Try

        Dim result() As DataRow
        Try
            result = DtTipoImagen.Select("categories=1")
            If result.Count > 0 Then
                ' Rows.Add takes values by position, so the table's column order must match. The 1
                ' in the seventh or eighth slot repeats the categories or manufacturers flag on
                ' the new row.
                DtTipoImagen.Rows.Add(1000, "", result(0).Item("width").ToString, result(0).Item("height").ToString, "", 0, 1, 0)
            End If

            ' A table without these columns throws here; the exception is logged and the remaining
            ' extra row is not added.
            result = DtTipoImagen.Select("manufacturers=1")
            If result.Count > 0 Then
                DtTipoImagen.Rows.Add(1001, "", result(0).Item("width").ToString, result(0).Item("height").ToString, "", 0, 0, 1)
            End If
        Catch ex As Exception
            myLog("Error en DtTipoImagen select." & ex.ToString, True, True)
        End Try
    End Sub

End Module
