''' <summary>
''' Globals of the translation editor. Form_Main reaches them bare and languageConfig as common.X.
''' The connection values are those ObnoVo keeps for the ERP's SQL Server of its current group.
''' </summary>
Public Module common
    Public myEU As Connect_ERP_BBDD
    Public comunes As String = ""
    Public multi As String = ""
    Public gestion As String = ""
    Public ServidorBBDD As String = ""
    Public BBDD As String = ""
    Public UsuarioBBDD As String = ""
    Public ContrasenaBBDD As String = ""
    Public UseWindows As Boolean = False

    ''' <summary>
    ''' "registry": reads server, catalog (comunes), user, password and Windows login of the current
    ''' group (grupoactual) from HKCU\Software\EW-PrestaShop, where ObnoVo keeps them as S50_*N.
    ''' </summary>
    Public Sub leerConfiguracion(Optional ByVal tipo As String = "registry")
        If tipo <> "registry" Then Exit Sub
        Try
            Dim ClaveRegistro As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\EW-PrestaShop")
            If IsNothing(ClaveRegistro) Then
                myLog("leerConfiguracion: no existe HKCU\Software\EW-PrestaShop", True, True)
                Exit Sub
            End If
            Dim grupo As Integer = Val(ClaveRegistro.GetValue("grupoactual", 0))
            ServidorBBDD = ClaveRegistro.GetValue("S50_ServerSQL" & grupo, "").ToString.Trim
            BBDD = ClaveRegistro.GetValue("S50_catalog" & grupo, "").ToString.Trim
            comunes = BBDD      ' as ObnoVo's Comunes: the catalog is the common database
            UsuarioBBDD = ClaveRegistro.GetValue("S50_userSQL" & grupo, "").ToString.Trim
            ContrasenaBBDD = ClaveRegistro.GetValue("S50_pwdSQL" & grupo, "").ToString.Trim
            UseWindows = ClaveRegistro.GetValue("S50_userwindows" & grupo, "").ToString = "True"
            ClaveRegistro.Close()
        Catch ex As Exception
            myLog("Error leerConfiguracion: " & ex.ToString, True, True)
        End Try
    End Sub

    ''' <summary>
    ''' The editor has no log window: messages go to the standard error output.
    ''' </summary>
    Public Sub myLog(message As String, Optional display As Boolean = True, Optional putDateTime As Boolean = True)
        If message = "" Then Exit Sub
        Console.Error.WriteLine(IIf(putDateTime, Now() & ":", "              ") & message)
    End Sub
End Module
