Partial Public Module Module_CommonFunctions

    ''' <summary>
    ''' Runs the export listings of EwPrestashopListado for a stage, as EjecutarCrons runs the cron
    ''' tasks: the selected one of the Exportación tab (stage 0 from the window) or every listing of
    ''' that stage (stages 1-8, and stage 0 in automatic mode). Each listing's query runs on the
    ''' shop's MySQL (tipo 0, 1) or on the SQL Server (tipo 2, 3); GenerarArchivoExportacion writes
    ''' the result as csv or xml (tipoarchivo 0, 1) in the temp folder, and the file goes by FTP
    ''' (tipo 0, 2) or by e-mail (tipo 1, 3) to the listing's direccion.
    ''' </summary>
    Public Sub EjecutarListados(Momento As Integer)
        'Momento 0 : Pulsado desde la pestaña Exportación (o tarea programada opcion=listado)
        'Momento 1-8 : los mismos que EjecutarCrons
        Dim Listados As New DataTable

        If Momento = 0 And modoConsola = False Then
            'Ejecutamos sólo el que han pedido (la fila seleccionada de los listados)
            If Form1.DataGridView22.SelectedRows.Count = 0 Then
                myLog_msgBox("Selecciona un listado para poder ejecutarlo")
                Exit Sub
            End If
            Dim Fila As DataGridViewRow = Form1.DataGridView22.SelectedRows(0)
            For Each Columna In {"nombre", "tipo", "tipoarchivo", "momento", "instruccion", "direccion", "usuario", "contrasena", "TitulosListado"}
                Listados.Columns.Add(Columna)
            Next
            Listados.Rows.Add(Fila.Cells("NombreListado").Value, Fila.Cells("TipoListado").Value, Fila.Cells("TipoArchivo").Value, 0,
                              Fila.Cells("InstruccionListado").Value, Fila.Cells("DireccionListado").Value, Fila.Cells("UsuarioListado").Value,
                              Fila.Cells("ContrasenaListado").Value, Fila.Cells("TitulosListado").Value)
        Else
            Try
                myEU.getListadoList.Fill(Listados)
            Catch ex As Exception
                myLog("Error en EjecutarListados: error cargar los listados " & ex.ToString, True, True)
                Exit Sub
            End Try
        End If

        For Each Listado As DataRow In Listados.Rows
            If Val(Listado("momento").ToString) <> Momento Then Continue For
            If Listado("instruccion").ToString.Trim = "" Then Continue For
            Dim Nombre As String = Listado("nombre").ToString.Trim
            Try
                Dim Tipo As Integer = Val(Listado("tipo").ToString)
                Dim TipoArchivo As String = IIf(Val(Listado("tipoarchivo").ToString) = 1, "xml", "csv")
                Dim Titulos As Boolean = Not (Listado("TitulosListado").ToString = "False" Or Listado("TitulosListado").ToString = "0")
                Dim Instruccion As String = SustituirVariablesInstruccion(Listado("instruccion").ToString)
                Dim NombreArchivo As String = Nombre & "." & TipoArchivo
                Dim RutaArchivo As String = Environ("temp") & "\" & NombreArchivo

                myLog("Ejecutando listado " & Nombre, True, True)
                Dim Resultado As New DataTable
                If Tipo = 0 Or Tipo = 1 Then    ' MySql remoto
                    myeShop.getDataAdapter(Instruccion, 0).Fill(Resultado)
                Else                             ' SqlServer local
                    myEU.getERPdataAdapter(Instruccion, myEU.getConexioLliure(0)).Fill(Resultado)
                End If
                GenerarArchivoExportacion(Resultado, RutaArchivo, TipoArchivo, Titulos)

                If Tipo = 0 Or Tipo = 2 Then    ' FTP
                    EnviarListadoFtp(Listado("direccion").ToString.Trim, Listado("usuario").ToString.Trim, Listado("contrasena").ToString.Trim, RutaArchivo, NombreArchivo)
                Else                             ' Email
                    EnvioEmail(Listado("direccion").ToString.Trim, "Listado " & Nombre, "Listado " & Nombre & " del " & Now.ToString, RutaArchivo, "")
                End If
            Catch ex As Exception
                ' Each listing's failure is logged and the loop goes on to the next listing.
                myLog("Error en EjecutarListados " & Nombre & " " & ex.ToString, True, True)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Direccion is the full address of the file, "ftp://servidor:puerto/carpeta/archivo.csv", or
    ''' of its folder when it ends in "/" (the file then keeps its own name); sftp:// goes by SFTP.
    ''' </summary>
    Private Sub EnviarListadoFtp(Direccion As String, Usuario As String, Contrasena As String, RutaArchivo As String, NombreArchivo As String)
        Dim ServidorFtp As String = Direccion
        Dim Esquema As String = "ftp://"
        If InStr(ServidorFtp, "://") > 0 Then
            Esquema = LCase(Left(ServidorFtp, InStr(ServidorFtp, "://") + 2))
            ServidorFtp = Mid(ServidorFtp, InStr(ServidorFtp, "://") + 3)
        End If
        Dim Remoto As String = "/"
        If InStr(ServidorFtp, "/") > 0 Then
            Remoto = Mid(ServidorFtp, InStr(ServidorFtp, "/"))
            ServidorFtp = Left(ServidorFtp, InStr(ServidorFtp, "/") - 1)
        End If
        If Remoto.EndsWith("/") Then Remoto = Remoto & NombreArchivo

        Dim Subido As Boolean
        If Esquema = "sftp://" Then
            Subido = New SFTP(Esquema & ServidorFtp, Usuario, Contrasena, 22, WinSCP.Protocol.Sftp, "").uploadFiles(Remoto, RutaArchivo)
        Else
            Subido = New FTP(Esquema & ServidorFtp, Usuario, Contrasena, False).UploadFile(Remoto, RutaArchivo, True)
        End If
        If Not Subido Then myLog("Error en EjecutarListados: no se ha podido subir " & NombreArchivo & " a " & Direccion, True, True)
    End Sub

End Module
