' Starts the program in unattended mode when it is launched with parameters, and tests whether the
' configured ERP source answers. Inicio_Automatico takes the parameters from the command line, or
' from the deployment activation address when ComandosClickOnce finds one, and splits them into
' group, shop and option. It builds myERP for the group's syncFrom value, checks the licence, and
' runs the requested option for supported syncFrom->syncTo pairs. It then ends the process.
' testERP builds myERP the same way and reports whether a configuration value can be read through
' myEU.
Imports System.ServiceProcess
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports WinSCP
Imports System.Deployment.Application
Imports ObnoVo.MWS.Finances.Model
Imports System.Text.RegularExpressions
Imports ThoughtWorks.QRCode

Partial Public Module Module_CommonFunctions



    ''' <summary>
    ''' Holds the raw parameter string, normalised to "&amp;"-separated key=value parts.
    ''' ComandosClickOnce overwrites it, so it is shared between the two methods.
    ''' </summary>
    Public ResultadoComandos As String



    Public Sub Inicio_Automatico()
        ' Command() returns everything after the executable name, so a launch with grupo=0
        ' tienda=3 opcio=stock yields that text here.
        ResultadoComandos = Trim(Command())

        ' Collapsing runs of spaces first ensures that the replacement below yields exactly one
        ' "&" between parts, with no empty parts.
        ResultadoComandos = Regex.Replace(ResultadoComandos, " {2,}", " ")
        ' elimino espais repetits
        If ResultadoComandos.Contains(" ") Then
            ResultadoComandos = ResultadoComandos.Replace(" ", "&")
        End If
        ' utilizo "&" per separar comandos
        Try
            ' The ClickOnce lines are in their own method: where System.Deployment has no types
            ' (Mono), only this call fails and the Catch logs it.
            ComandosClickOnce()
        Catch ex As Exception
            ' When the deployment call throws, only the log records it, and the command-line value
            ' in ResultadoComandos is kept.
            myLog(ex.ToString, True, True)
        End Try

        If Not Trim(ResultadoComandos) = "" Then

            Try
                ' The three values are cleared so a failed parse leaves them empty, and the empty
                ' checks below then stop the run.
                ComandoGrupo = ""
                ComandoTienda = ""
                ComandoOpcion = ""


                If Not Trim(ResultadoComandos) = "" Then
                    ' modoConsola is set as soon as any parameter exists, even if the parse below
                    ' later fails and the method returns.
                    modoConsola = True

                    ' Parts are read by position, not by key: the text before "=" is ignored. With
                    ' "grupo=0&tienda=3&opcio=stock", part 0 gives "0", part 1 gives "3" and part
                    ' 2 gives "stock". A part with no "=" throws on index 1 and lands in the
                    ' Catch.
                    If Not ResultadoComandos.Split("&").Count < 2 Then ' siempre debe existir al menos grupo y tienda
                        ComandoGrupo = ResultadoComandos.Split("&")(0) ' es grupo=X
                        ComandoGrupo = ComandoGrupo.Split("=")(1)
                        ComandoTienda = ResultadoComandos.Split("&")(1) ' es tienda=Y
                        ComandoTienda = ComandoTienda.Split("=")(1)
                    End If
                    If Not ResultadoComandos.Split("&").Count < 3 Then
                        ComandoOpcion = ResultadoComandos.Split("&")(2) ' es opcio=xxxxx
                        ComandoOpcion = ComandoOpcion.Split("=")(1)
                        ' compruebo si contiene parametros adicionales en la opcion
                        If Not ComandoOpcion.Split(":").Count < 2 Then
                            SubOpcion = ComandoOpcion.Split(":")(1)
                            ComandoOpcion = ComandoOpcion.Split(":")(0)
                        End If
                    End If

                    Tienda_activa = ComandoTienda
                    ' GrupoActual is used below as the row index into TablaGrupos, so the group
                    ' value must convert to a valid row number.
                    GrupoActual = ComandoGrupo


                Else
                    ' nada xq no tengo parametros
                    Exit Sub
                End If
            Catch ex As Exception
                myLog("Error ResultadoComandos." & ex.ToString, True, True)
                Exit Sub
            End Try

            ' These exits return to the caller without ending the process. Given only group and
            ' shop, with no option part, the program carries on as if launched without parameters.
            If Trim(ComandoOpcion) = "" Then Exit Sub ' nada por falta de opcion
            If Trim(ComandoTienda) = "" Then Exit Sub ' nada por falta de tienda
            If Trim(ComandoGrupo) = "" Then Exit Sub ' nada por falta de grupo

            Try ' cambio el nom del log
                ' The example parameters give a log name prefixed with "stock_0_3_". This happens
                ' before the first automatic-mode message so that message uses the new name.
                logfileName = String.Format("{0}_{1}_{2}_", ComandoOpcion, ComandoGrupo, ComandoTienda) & logfileName
                gestionarLog()
            Catch ex As Exception
                myLog("ERROR en gestionar logs de inicio_automatico" & ex.ToString, True, True)
            End Try

            Try
                myLog("************** EJECUCION EN MODO AUTOMATICO **************** ", True, True)
                ' bloque de testeo de licencia  con el Servidor SQL
                Informacion_Licencia()
                ' Licencia_json is read only after Informacion_Licencia has run. A missing
                ' l_license token makes ToString throw, and the outer Catch then handles it.
                myLog("%%% licencia=" & Licencia_json.SelectToken("l_license").ToString, True, True)
                ' On a "free" licence type, End stops the whole process at once, with no automatic
                ' task run.
                If Licencia_json.SelectToken("l_type") = "free" Then
                    myLog("%%%  LA VERSION FREE NO PERMITE EJECUCION EN AUTOMATICO. POR FAVOR ACTUALIZE A VERSION STANDARD EN http://shop.example ", True, True)
                    End
                End If

                ' abans de comprobar el test conn al pendent ERP hauria de tornar a crear myEU perque d'alguna manera 
                ' modo consola o comandos han reinstanciat myEU de tipus configDB (definit al form_Login) i no trobo la manera de modificar-ho
                Try
                    ' syncFrom is lowercased, so its case in the table does not matter. A value
                    ' that matches no Case leaves myERP unchanged.
                    Select Case LCase(TablaGrupos.Rows(GrupoActual)("syncFrom"))
                        Case "eurowin"
                            If Not TablaGrupos.Rows(GrupoActual)("Rutaterminal") = "" Then
                                getEurowinPwd()
                                ' necesario para obtener configurar
                                myERP = New Connect_Eurowin(Instancia, Comunes, UsuarioSQL, PwdSQL, False)
                                myEU.RecuperarTiendas()
                            End If

                        Case "s50"

                            ' Both server and catalog must be non-empty, otherwise no connection
                            ' object is built. S50_userwindows selects True only when it is
                            ' exactly the text "True".
                            If Not TablaGrupos.Rows(GrupoActual)("S50_ServerSQL") = "" And Not TablaGrupos.Rows(GrupoActual)("S50_catalog") = "" Then ' sino hay configurado un Servidor y BbDD no hay ERP
                                myERP = New Connect_s50(TablaGrupos.Rows(GrupoActual)("S50_ServerSQL"), TablaGrupos.Rows(GrupoActual)("S50_catalog"), TablaGrupos.Rows(GrupoActual)("S50_userSQL"), TablaGrupos.Rows(GrupoActual)("S50_pwdSQL"), IIf(TablaGrupos.Rows(GrupoActual)("S50_userwindows") = "True", True, False))
                                myEU.RecuperarTiendas()
                            End If
                        Case "obnovo_middledb"

                            If Not TablaGrupos.Rows(GrupoActual)("S50_ServerSQL") = "" And Not TablaGrupos.Rows(GrupoActual)("S50_catalog") = "" Then ' sino hay configurado un Servidor y BbDD no hay ERP
                                myERP = New connect_Obnovo_middleDB(TablaGrupos.Rows(GrupoActual)("S50_ServerSQL"), TablaGrupos.Rows(GrupoActual)("S50_catalog"), TablaGrupos.Rows(GrupoActual)("S50_userSQL"), TablaGrupos.Rows(GrupoActual)("S50_pwdSQL"), IIf(TablaGrupos.Rows(GrupoActual)("S50_userwindows") = "True", True, False))
                                myEU.RecuperarTiendas()
                            End If
                    End Select
                Catch ex As Exception
                    ' A failure while building the connection is only logged. The myERP check
                    ' further down is what stops the run.
                    myLog("Error en crear connect_ERP: " & ex.ToString, True, True)

                End Try

                ' The key joins both columns lowercased. For example, syncFrom "S50" gives a key
                ' starting with "s50->", followed by the lowercased syncTo. Only the listed pairs
                ' run an option.
                Select Case LCase(TablaGrupos.Rows(GrupoActual)("syncFrom") & "->" & TablaGrupos.Rows(GrupoActual)("syncTo"))
                    Case "eurowin->prestashop 1.6", "eurowin->prestashop 1.7", "s50->prestashop 1.6", "s50->prestashop 1.7", "s50->amazon", "obnovo_middledb->prestashop 1.7"

                        ' myERP is Nothing when no case above built it, or when building failed
                        ' before any earlier assignment. End then terminates the process.
                        If IsNothing(myERP) Then
                            myLog("No puedo ejecutar si myERP no tiene establecida conexion. Revisar configuracion del ERP pasado para arranque automatico", True, True)
                            End
                        End If

                        myLog("Execucio de Opcion=" & ComandoOpcion & " per botiga=" & ComandoTienda & " grupo=" & ComandoGrupo, True, True)
                        Select Case LCase(ComandoOpcion).Trim
                            Case "amazondropship"
                                ' Parametres must be filled by this call before the dropship steps
                                ' read their connection settings from it.
                                RecuperarTodosValoresConfiguracionEurowin(False)
                                If IsNothing(Parametres) Then
                                    myLog("Error carregant Parametres en la execucio automatica de obnovo. revisar configuracio de grup i botiga", True, True)
                                    End
                                End If

                                ' The steps run in this fixed order, and each is logged before it
                                ' starts, so after an exception the log shows the last step
                                ' reached.
                                myLog("Executo tasca automatica per amazonDropship. DescarregarFitxerTechdataFTP", True, True)
                                ErpToAmazon.DescarregarFitxerTechdatadelFTP(Parametres.Techdata_carpetalocal.Trim, Parametres.Techdata_servidor, Parametres.Techdata_usuario.Trim, Parametres.Techdata_pwd.Trim)
                                myLog("Executo tasca automatica per amazonDropship. CarregarDadesdelFitxerInfortisa", True, True)
                                ErpToAmazon.CarregarDadesdelFitxerInfortisa()
                                myLog("Executo tasca automatica per amazonDropship. CarregarDadesdelFitxerTechdata", True, True)
                                ErpToAmazon.CarregarDadesdelFitxerTechdata()
                                myLog("Executo tasca automatica per amazonDropship. PreparaTauladelsProductes", True, True)
                                ErpToAmazon.PreparaTauladelsProductes()
                                myLog("Executo tasca automatica per amazonDropship. EscriuFitxerPujadaAmazon", True, True)
                                ' The upload file is written tab-separated. The returned feed ID
                                ' is kept in theAmazonFeedID, and timerSlow is then enabled.
                                ErpToAmazon.EscriuFitxerPujadaAmazon("", vbTab)
                                myLog("Executo tasca automatica per amazonDropship. PujaFitxerCapAmazon", True, True)
                                theAmazonFeedID = ErpToAmazon.PujaFitxerCapAmazon("")
                                myLog("habilito timer per theAmazonFeedID:" & theAmazonFeedID, True, True)
                                Form_inicio2.timerSlow.Enabled = True
                                myLog("Fi tasques automatiques", True, True)

                            Case "todo"
                                ' Every option except the dropship one calls Inicializar_todo
                                ' before its own work.
                                Inicializar_todo()

                                ImportarCategoriasPrestashop()
                            Case "facturas"
                                Inicializar_todo()
                                ImportarFacturas()
                            Case "stock"
                                Inicializar_todo()
                                ' Stock is processed twice, first with True and then with False as
                                ' the first argument. The second argument is True both times.
                                CalcularSubirStock(True, True)
                                CalcularSubirStock(False, True)
                            Case "pvp"
                                Inicializar_todo()
                                SubirOfertas()
                            Case "listado"
                                Inicializar_todo()
                                EjecutarListados(0)
                            Case "pedidos"
                                Inicializar_todo()
                                miDescargaPedidos()

                            Case Else
                                myLog("Opcion " & ComandoOpcion & " no se reconoce. Accion no realizada.", True, True)
                        End Select

                        myLog("Opcion " & ComandoOpcion & " completed ok en modo automatico", True, True)

                    Case Else
                        myLog("Tienda " & ComandoTienda & " esta configurada con una combinacion no implementada " & LCase(TablaGrupos.Rows(GrupoActual)("syncFrom") & "->" & TablaGrupos.Rows(GrupoActual)("syncTo")) & " no se realiza accion automatica", True, True)
                End Select


            Catch ex As Exception
                myLog("Error en procesar comando opcion: " & ex.ToString, True, True)
            End Try
            End
        End If
    End Sub

    Private Sub ComandosClickOnce()
        If ApplicationDeployment.IsNetworkDeployed Then
            ' Query includes the leading "?". For "?grupo=0&tienda=3&opcio=stock", Right keeps the
            ' last Len-1 characters and gives "grupo=0&tienda=3&opcio=stock", which already uses
            ' the "&" separator.
            Dim startupurl As String = ApplicationDeployment.CurrentDeployment.ActivationUri.Query

            startupurl = Microsoft.VisualBasic.Right(startupurl, Len(startupurl) - 1)
            ResultadoComandos = startupurl

        End If
    End Sub

    Function testERP() As Boolean
        ' devulve true si connecta
        Try

            ' The connection is built exactly as in Inicio_Automatico, but the full configuration
            ' is then loaded instead of the shop list.
            Select Case LCase(TablaGrupos.Rows(GrupoActual)("syncFrom"))
                Case "eurowin"
                    If Not TablaGrupos.Rows(GrupoActual)("Rutaterminal") = "" Then
                        getEurowinPwd()
                        ' necesario para obtener configurar
                        myERP = New Connect_Eurowin(Instancia, Comunes, UsuarioSQL, PwdSQL, False)
                        RecuperarTodosValoresConfiguracionEurowin(False)
                    End If

                Case "s50"

                    If Not TablaGrupos.Rows(GrupoActual)("S50_ServerSQL") = "" And Not TablaGrupos.Rows(GrupoActual)("S50_catalog") = "" Then ' sino hay configurado un Servidor y BbDD no hay ERP
                        myERP = New Connect_s50(TablaGrupos.Rows(GrupoActual)("S50_ServerSQL"), TablaGrupos.Rows(GrupoActual)("S50_catalog"), TablaGrupos.Rows(GrupoActual)("S50_userSQL"), TablaGrupos.Rows(GrupoActual)("S50_pwdSQL"), IIf(TablaGrupos.Rows(GrupoActual)("S50_userwindows") = "True", True, False))
                        RecuperarTodosValoresConfiguracionEurowin(False)
                    End If
                Case "obnovo_middledb"

                    If Not TablaGrupos.Rows(GrupoActual)("S50_ServerSQL") = "" And Not TablaGrupos.Rows(GrupoActual)("S50_catalog") = "" Then ' sino hay configurado un Servidor y BbDD no hay ERP
                        myERP = New connect_Obnovo_middleDB(TablaGrupos.Rows(GrupoActual)("S50_ServerSQL"), TablaGrupos.Rows(GrupoActual)("S50_catalog"), TablaGrupos.Rows(GrupoActual)("S50_userSQL"), TablaGrupos.Rows(GrupoActual)("S50_pwdSQL"), IIf(TablaGrupos.Rows(GrupoActual)("S50_userwindows") = "True", True, False))
                        RecuperarTodosValoresConfiguracionEurowin(False)
                    End If
            End Select


            ' The check counts as connected when the first configuracion value read from the table
            ' in the Comunes database is non-empty. The query still runs through myEU when
            ' syncFrom matched no case.
            If Not myEU.getERPSingleValue(String.Format("select top 1 configuracion from {0}.dbo.ewprestashop", Comunes)) = "" Then
                Return True
            End If
        Catch ex As Exception
            myLog("Error en testERP: " & ex.ToString, True, True)
        End Try
        ' An empty result and any exception both end here, so a caller cannot tell a failed
        ' connection from a missing configuration.
        Return False
    End Function
End Module
