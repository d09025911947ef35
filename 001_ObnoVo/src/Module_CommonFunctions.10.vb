' Shared data shapes for catalogue sync (tariff prices, articles, combinations, subfamilies, ERP
' customer data) and the startup routines that build the group table, load group configuration and
' restore the selected group and shop. Inicio must run before the other routines because testMysql
' and the configuration readers work on TablaGrupos and GrupoActual, which it fills.
' CrearCarpetasFtp keeps a caller-owned table of known remote folders so each image directory is
' created on the FTP or SFTP server only once.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports Newtonsoft.Json
Imports ObnoVo.Module_Idiomas

Partial Module Module_CommonFunctions

    ''' <summary>
    ''' One tariff code paired with its price before VAT; articles and combinations each carry an
    ''' array of these, one per tariff.
    ''' </summary>
    Public Structure PvpsMontaje
        Public Tarifa As String
        Public PrecioSinIva As Single
    End Structure

    Public Structure Combinacion
        Public Codigo As String
        Public Peso As Single
        Public Stock As Single
        Public PreciosTarifas As PvpsMontaje()
        Public ArticulosCombinacion As ArticulosMontaje()
    End Structure

    Public Structure ClonCombinacion
        Public Codigo As String
        Public Peso As Single
        Public Stock As Single
        Public PreciosTarifas As PvpsMontaje()
        Public ArticulosCombinacion As ArticulosMontaje()
    End Structure

    Public Structure SubfamiliasMontaje
        Public Codigo As String
        Public Nombre As String
        Public Articulos As ArticulosMontaje()
    End Structure

    Public Structure ArticulosMontaje
        Public Codigo As String
        Public Nombre As String
        ''' <summary>
        ''' Held as text here, while the combination structures keep weight as Single.
        ''' </summary>
        Public Peso As String
        Public Stock As Single
        Public Subfamilia As String
        Public PreciosTarifas As PvpsMontaje()
    End Structure

    Public Class DatosClienteGestion
        Public Codigocliente As String
        Public TarifaEw As String
        Public FpagEw As String
        Public TarifaConNombreEW As String
        Public LineaEw As String
        Public DtoPP As Double
    End Class

    'OBJETO FTP PARA TRABAJAR CON IMAGENES

    'LECTURA DE CLAVES DE REGISTRO


    Function testMysql() As Boolean

        ' Returns True only when the current group syncs to PrestaShop 1.6 or 1.7 and the new
        ' connector reports a connection; any other target or an exception returns False.
        myLog("TEST conect mysql", True, True)

        Try

            myLog("modo " & LCase(TablaGrupos.Rows(GrupoActual).Item("syncTo")), True, True)

            Select Case LCase(TablaGrupos.Rows(GrupoActual).Item("syncTo"))
                Case "prestashop 1.6", "prestashop 1.7"
                    ' Both PrestaShop versions share the 1.7 connector, and the instance stays in
                    ' myeShop for later use.
                    myeShop = New Connect_Prestashop17
                    Dim resultado As Boolean = myeShop.isConnected
                    myLog("Resultado=" & resultado.ToString, True, True)
                    Return resultado
            End Select

        Catch ex As Exception
            myLog("ERROR CambioGrupo_actions 4: " & ex.ToString, True, True)
        End Try

        Return False

    End Function


    Sub Inicio()

        Try
            If File.Exists(Application.StartupPath & "\version.txt") Then
                obnovoVersion = File.ReadAllText(Application.StartupPath & "\version.txt")
                obnovoVersion = Trim(obnovoVersion)
            End If
        Catch ex As Exception
            myLog("Error en leer version de version.txt", True, True)
        End Try

        If obnovoVersion = "" Then
            obnovoVersion = String.Format("{0}.{1}.{2}-{3}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)
        End If

        GrupoActual = 0

        Tienda_activa = 0


        Try
            If File.Exists(myDir & "\grupos.xml") Then
                modoConfiguracion = "xml"
            Else
                modoConfiguracion = "registry"
            End If

            ' The schema is rebuilt from scratch on every call so the configuration readers below
            ' always fill a table with the expected columns.
            TablaGrupos.Columns.Clear()
            TablaGrupos.Rows.Clear()

            TablaGrupos.Columns.Add("Id", GetType(Integer))
            TablaGrupos.Columns("Id").AutoIncrement = True

            TablaGrupos.Columns.Add("NombrePrestashop", GetType(String))

            TablaGrupos.Columns.Add("RutaTerminal", GetType(String))

            TablaGrupos.Columns.Add("PasswordSQL", GetType(String))
            TablaGrupos.Columns.Add("SyncFrom", GetType(String))

            TablaGrupos.Columns.Add("SyncTo", GetType(String))

            TablaGrupos.Columns.Add("GrupoEmpresa", GetType(String))

            TablaGrupos.Columns.Add("S50_ServerSQL", GetType(String))
            TablaGrupos.Columns.Add("S50_userSQL", GetType(String))
            TablaGrupos.Columns.Add("S50_pwdSQL", GetType(String))
            TablaGrupos.Columns.Add("S50_userwindows", GetType(String))
            TablaGrupos.Columns.Add("S50_catalog", GetType(String))

            TablaGrupos.Columns.Add("NumeroTiendas", GetType(Integer))
            TablaGrupos.Columns.Add("TiendaDefecto", GetType(Integer))

            ' The bound is inclusive, so Numtiendasporgrupo + 1 shop-name columns are created,
            ' NombreTienda0 to NombreTiendaN.
            For X = 0 To Numtiendasporgrupo
                TablaGrupos.Columns.Add("NombreTienda" & X, GetType(String))
            Next


        Catch ex As Exception
            myLog("Error en Inicio.TablaGrupos." & ex.ToString, True, True)
        End Try

        Try
            ' The read source comes from the user setting rather than the modoConfiguracion value
            ' chosen above.
            If My.Settings.EU_SaveInRegistry Then
                leerConfiguracionGrupos("registry")
            Else
                leerConfiguracionGrupos("xml")
            End If
        Catch ex As Exception
            myLog("Error leyendo registreria o xml, intente cambiar de modo registreria a modo xml. " & ex.ToString, True, True)
        End Try

        Inicio_Automatico()
        gestionarLog()
        modoConsola = False
        Try
            ' Runs after the configuration load, so the saved group and shop replace the zero
            ' defaults set earlier; a DBNull value keeps them at 0.
            If Not IsDBNull(ClaveRegistro.GetValue("grupoactual")) Then
                GrupoActual = ClaveRegistro.GetValue("grupoactual")
            Else
                GrupoActual = 0
            End If
            If Not IsDBNull(ClaveRegistro.GetValue("tienda_activa")) Then
                Tienda_activa = ClaveRegistro.GetValue("tienda_activa")
            Else
                Tienda_activa = 0
            End If
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try

    End Sub

    Sub showLog()
        Try
            ' No separator is inserted before the file name, so myLogDir must already end with
            ' one.
            Process.Start("notepad.exe", String.Format("{0}{1}.{2}", myLogDir, logfileName, logfileExtension))
        Catch ex As Exception
            myLog("showLog:" & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' TablaDirectorios needs a primary key on the path column, since Rows.Find throws without one
    ''' (caught by the outer handler), plus an "Existe" column.
    ''' </summary>
    Sub CrearCarpetasFtp(DirectorioImagen As String, TablaDirectorios As DataTable)
        Try
            Dim Busquedas As DataRow = Nothing
            Dim ruta(0)

            ' Prefixes shrink by two characters per step, e.g. "/1/2/3/" is tried as "/1/2/3",
            ' "/1/2", "/1" and finally "", which fits single-digit segments.
            Dim X As Integer = DirectorioImagen.Length - 1

            Do Until X < 0
                If TablaDirectorios.Rows.Count > 0 Then
                    Busquedas = TablaDirectorios.Rows.Find(Left(DirectorioImagen, X))
                End If


                If IsNothing(Busquedas) Then ' SI NO TENGO EN MI TABLA DE DIRECTORIOS, PREGUNTO AL FTP QUE ME DECIDA

                    ' The first missing prefix reuses the one slot the array starts with; each
                    ' later one grows the array by one.
                    If DirectorioImagen.Length - 1 - X <> 0 Then
                        Array.Resize(ruta, ruta.Length + 1)
                    End If
                    ruta(ruta.Length - 1) = Left(DirectorioImagen, X)
                Else
                    ' Once a known prefix is found, the search stops on the assumption that it and
                    ' all shorter prefixes already exist remotely.
                    Busquedas.Item("Existe") = 1
                    Exit Do
                End If
                X = X - 2
            Loop

            ' Walking the list backwards creates parents before children, e.g. /img/p/1, then
            ' /img/p/1/2, then /img/p/1/2/3; the empty prefix and an unused slot are skipped.
            For X = ruta.Count - 1 To 0 Step -1
                If ruta(X) <> "" Then
                    Try
                        If RecuperarValoresConfiguracion("SFTP", False).ToString = "True" Then
                            mySFtp.makeDirectory("/img/p" & ruta(X))
                        Else
                            myFtp.MakeDirectory("/img/p" & ruta(X))
                        End If

                    Catch ex As Exception
                        myLog("ERROR crear carpeta via ftp /img/p" & ruta(X) & " " & ex.ToString, True, True)
                    End Try
                    ' The folder is recorded even if creation failed, so a later call won't try
                    ' that path again.
                    If TablaDirectorios.Columns.Count = 2 Then
                        TablaDirectorios.Rows.Add(New Object() {ruta(X), 1})
                    End If
                End If
            Next

        Catch ex As Exception
            myLog("ERROR en CrearCarpetasFtp" & ex.ToString, True, True)
        End Try
    End Sub

End Module
