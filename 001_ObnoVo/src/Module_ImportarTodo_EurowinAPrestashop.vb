Imports Microsoft.VisualBasic
Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Math
Imports MWS.Model

Partial Module Module_ImportarTodo_EurowinAPrestashop

    Friend RowsTallasColores() As DataRow
    Friend IdAtributo As String
    Friend NombreAtributo As String
    Friend DaTallasColores As MySqlDataAdapter
    Private ElementosColores As Object
    Private ColorHex As String
    Private RowsDirectorios As DataRow
    Private FechaImagenMysql As DateTime
    Private FechaImagenActual As DateTime
    Private FechaParaSQL As String
    Private RowsImagenesColores() As DataRow
    Private RowsTipoImagen() As DataRow
    Private RowsImagenesCategorias() As DataRow
    Private ImagenOriginal As Image
    Private ImagenTratada As Bitmap
    Private myEncoderParameters As EncoderParameters
    Private ProcesarImagen As Graphics
    Private ImageRectangle As Rectangle
    Private PosicionMarcaAguaX As Integer
    Private PosicionMarcaAguaY As Integer
    Private TamanoMarcaAguaX As Integer
    Private TamanoMarcaAguaY As Integer
    Friend UrlAmigable As String = ""
    Friend CodigoBarras As String = ""
    Friend CodigoBarrasBusqueda As String = ""
    Friend ArticuloPrecioTallaColor As Boolean = False
    Friend Observacion As String = ""
    Friend ObservacionCorta As String = ""
    Friend Meta_Titulo As String = ""
    Friend Meta_Keywords As String = ""
    Friend Meta_Descripcion As String = ""
    Friend TextoDisponible As String = ""
    Friend TextoNoDisponible As String = ""
    Friend IdArticulo As String = ""
    Friend DtTarifas As New DataTable
    Friend DtArticulos As New DataTable
    Friend IdImagen As Integer = 0
    Friend TipoDescuento As String = ""
    Friend Oferta_Fecha_fin As String = ""
    Friend Oferta_Fecha_in As String = ""
    Friend Imagen As String = ""
    Friend NombreImagen As String = ""
    Friend TieneOfertas As Boolean = False
    Friend CronBusqueda As String = ""
    Friend TextoUrl As String = ""
    Friend SubirItem As Boolean = False
    Friend RehacerBusqueda As Boolean = False
    Friend ActualizarObservacionCorta As Boolean = False
    Friend IdCategoria As Integer = 0
    Friend IdPadreCategoria As Integer = 0
    Friend IdMarca As Integer = 0
    Friend IdGrupoTarifa As Integer = 0
    Friend IdGrupoTarifaReserva As Integer = 0
    ''' <summary>
    ''' This is built once, when the module is first used, not on every run. Right("0" &amp; n, 2)
    ''' pads to two digits, so month 3 gives "03" and day 12 stays "12", giving a yyyy-MM-dd prefix
    ''' followed by the time of day.
    ''' </summary>
    Friend FechaUpdTarifa As String = Year(Now) & "-" & Right("0" & Month(Now), 2) & "-" & Right("0" & Day(Now), 2) & " " & TimeOfDay
    ''' <summary>
    ''' With CaseSensitive False, string comparisons in Select and lookups on this table ignore
    ''' case.
    ''' </summary>
    Friend DtSubirPrecioTallasColores As New DataTable With {.CaseSensitive = False}
    Friend DtOfertasArticulos As New DataTable
    Friend DtTarifasReservas As New DataTable
    Friend DtTallasColores As New DataTable
    Friend DaTallasColoresEurowin As New SqlDataAdapter
    Friend DtTallasColoresEurowin As New DataTable With {.CaseSensitive = False}
    Private TextoHtmlLogosFeatures As String = ""
    Private CantidadTDHtmlFeatures As Integer = 0
    Private TieneImagenCaracteristica As Boolean = False
    Friend Nuevo_id_feature_value As Integer = 0
    Friend ValorCaracteristica As String = ""
    Friend ValorCaracteristicaIdioma As String = ""
    Private DtMysqlSubfamiliasMontajesTodos As New DataTable
    Private DtMysqlAtributoMontajeArticulo As New DataTable
    Private DtMysqlAtributoMontajeCombinaciones As New DataTable
    Private DtMysqlAtributoMontaje As New DataTable
    Private DtMysqlPreciosAtributosMontaje As New DataTable
    Private DtTablaIdiomasValorCaracteristicas As New DataTable
    Private DtGrupos As New DataTable
    Private PosicionTallaColor As Integer = 0
    Private TablaDirectorios As New DataTable
    Private DtAttachment As New DataTable
    Private DtProductAttachment As New DataTable
    Private DtIdiomasArticulos As New DataTable
    Private DtImagenesTallasColores As New DataTable
    Private TablaImagenesColores As New DataTable
    Private TablaImagenes As New DataTable
    Private TablaImagenesCategorias As New DataTable
    Private DtTipoImagen As New DataTable
    Private CoeficienteAnchoAlto As Single = 0
    Private AnchoEsperado As Integer = 0
    Private AltoEsperado As Integer = 0
    Private Ancho As Integer = 0
    Private Alto As Integer = 0
    Private MargenIzquierda As Integer = 0
    Private MargenSuperior As Integer = 0
    Private FuenteMarcaAguaImagenes As New Font("Arial", 25.0F, FontStyle.Bold, GraphicsUnit.Pixel)
    ''' <summary>
    ''' Reading the colour from the MarcaAgua form uses its default instance, creating it if needed,
    ''' when the module is first used.
    ''' </summary>
    Private ReadOnly DrawBrushMarcaAguaImagenes As New SolidBrush(My.Forms.MarcaAgua.Label1.ForeColor)
    Private ReadOnly DrawFormatMarcaAguaImagenes As New StringFormat With {.Alignment = StringAlignment.Near}
    Private ReadOnly TextoMarcaAguaImagenes As String = "obnovo"
    ''' <summary>
    ''' This table, unlike the ones above, compares strings case-sensitively.
    ''' </summary>
    Private DtProductosCategoriasSubir As New DataTable With {.CaseSensitive = True}

#Region "INICIALIZAR TODO"
    ''' <summary>
    ''' Entry point for unattended runs. The order matters: settings are read before the ERP
    ''' connection is opened, and the language list, tunnel and shop client come after it. Failures
    ''' while reading settings or opening the ERP connection end the whole process with End, while a
    ''' failure loading languages is only logged and the run continues.
    ''' </summary>
    Public Sub Inicializar_todo()
        'Esta funcion al final no deberia ser necesaria porque cuando abrimos el conf_del programa
        'ya inicializa todas las varibales que hay que inicializar y nos abre varias conex a las
        'bases de datos.
        'Esta funcion esta para el modo desatendido
        PararProceso = False
        RecuperarTodosValoresConfiguracionEurowin(False)
        getGestion()

        'Atributos de compra y reserva. Su atributo de EW tiene que llamarse igual
        Try
            IndiceAnteriorEjercicioPedido = ""
            RecuperarTodosValoresConfiguracionEurowin(True)

            'aqui recogemos los datos de la configuracion para el modo desatendido
            AtributoComprarNombre = Trim(RecuperarValoresConfiguracion("TextoCompra", False).ToString())
            AtributoReservarNombre = Trim(RecuperarValoresConfiguracion("TextoReserva", False).ToString())
            CarpetaPredetImagenes = Trim(RecuperarValoresConfiguracion("CarpetaPredetImagenes", False).ToString())

        Catch ex As Exception
            ' End stops the application immediately, so no later step runs with half-loaded
            ' settings.
            myLog("Error Inicializar_todo 1 " & ex.ToString, True, True)
            End
        End Try

        'LANZAMOS LA CONEXION A LA BASE DE DATOS DE EUROWIN
        Try : Conexion = getEurowinPwd() : Catch ex As Exception : myLog("Error Inicializar_todo 2 " & ex.ToString, True, True) : End : End Try
        'relativo al iva incuido o no en las tarifas
        TarifaIvaInc = myERP.getErp_Iva_inc

        '-REFRESCAR TABLA DE IDIOMAS-
        Try
            ' Gestion is loaded again here only if the earlier getGestion call left it unset.
            If IsNothing(Gestion) Then myERP.recuperarGestion()

            ' Clearing first makes the refresh replace the rows instead of appending to them. If
            ' Fill throws, the table is left empty and the run carries on without languages.
            TablaIdiomas.Clear()
            myERP.getIdiomasDatatable.Fill(TablaIdiomas)
        Catch ex As Exception
            myLog("Error en carga de TablaIdiomas: " & ex.Message, True, True)
        End Try
        'LANZAMOS EL SSH PARA CONECTARNOS A MYSQL
        DB_details_save(False)
        'Creamos las funciones para conectarnos a la tienda prestshop. Lo creamos siempre.
        myeShop = New Connect_Prestashop17
        ' CARGAMOS TODOS LOS ANCHOS DE LAS COLUMNAS DE EUROWIN EN LA VARIABLES PUBLICAS
        'Y EN EL CASO DE REDSYS, CARGAMOS TODAS LAS VARIABLES PUBLICAS DE ESTA PASARELA
        myERP.asignarAnchosColumnasyVariablesComunes()


    End Sub
#End Region
End Module
