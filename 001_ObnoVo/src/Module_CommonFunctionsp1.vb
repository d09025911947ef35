Imports System.Diagnostics.Process

Imports System.ServiceProcess
Imports System.IO
Imports System.Management

Imports System.Data
Imports System.Data.SqlClient

Imports System.Text.RegularExpressions
Imports System.Net'Para el web Client ( fer login al Prestashop y descargar Imagenes)
Imports System.Net.Mail


Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Imports WinSCP 'Carcarem les dll al projecte.

Imports ThoughtWorks.QRCode
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Util


Partial Public Module Module_CommonFunctions


    Public Const Numtiendasporgrupo As Integer = 10

    Public reusableConnexionEurowin As SqlConnection
    Public EmpresaStock As String
    Public AlmacenTienda As String

    Public Es_EW_Electrodomesticos As Boolean
    Public Es_EW_STD As Boolean
    Public OfertasConCampoTarifa As Boolean

    Public TieneNombre2Articulo As Boolean
    Public TieneAltoArticulo As Boolean
    Public TieneAnchoArticulo As Boolean
    Public TieneFondoArticulo As Boolean
    Public TieneTipo_PVPArticulo As Boolean
    Public TieneLinea_EscandalloArticulo As Boolean
    Public TieneTallaColor_EscandalloArticulo As Boolean
    Public TieneDescuentoMarca As Boolean
    Public TieneDescuentoUniMin As Boolean
    Public TieneLineaDescuentoMarca As Boolean
    Public TieneActuaColo As Boolean

    Public ExistePredivIva As Boolean
    Public ExisteImpdivIva As Boolean
    Public ExistePrecioDivIva As Boolean
    Public ExisteImportedivIva As Boolean

    Public LongitudCodigoFamilia As Integer
    Public LongitudCodigoSubFamilia As Integer
    Public LongitudCodigoMarca As Integer
    Public LongitudCodigoArticulo As Integer

    Public LongitudNombreArticulo As Integer
    Public LongitudTalla As Integer
    Public LongitudColor As Integer
    Public LongitudDireccion As Integer
    Public LongitudPoblacion As Integer
    Public LongitudProvincia As Integer
    Public LongitudImagen As Integer
    Public AnchoMaximoValorMulticam As Integer

    Public CtaCompra As String
    Public CtaVenta As String

    'Para recoger el evento del click en la clave de las opciones
    Public ArgNodoSelect As TreeViewEventArgs

    ' Matriz para saber los distintos codigos de los Idiomas, que se sacan de la tabla Prestashop
    Public RowsIdiomas As DataRow()

    ' Matriz para saber los controles que estan en cada Form
    Public ListaControles As Control()

    'Para recuperar el Logo de empresa y convertirlo en carpeta
    Public CarpetaPredetImagenes As String
    Public ArchivoDescargar As String

    'Para buscar el numero maximo de filas y columnas con datos en la importacion de excel
    Public myLastRow As Long
    Public myLastCol As Long

    'Para el registro de windows.

    'Para los comandos que se piden al servidor

    'Sirve para separa campos usando **-**
    Public reg As Regex
    'Para Crear un objeto Excel
    Public oExcelApplication As Microsoft.Office.Interop.Excel.Application
    Public oExcelWorkbook As Microsoft.Office.Interop.Excel.Workbook
    Public oExcelWorksheet As Microsoft.Office.Interop.Excel.Worksheet

    Public myDir As String = Environment.GetEnvironmentVariable("homedrive") & String.Format("\{0}\", My.Settings.BaseDir)
    Private ReadOnly myLogDir As String = myDir & String.Format("{0}\", My.Settings.LogsDir)
    Private logfileName = My.Settings.LogFileName
    Private ReadOnly logfileExtension = My.Settings.LogFileExtension

    Public obnovoVersion As String = ""
    Public DireccionIP As String = ""
    Public myLicencia As String = ""
    Public myHostName As String = ""
    Public diskID As String = ""
    Public diskSize As String = ""
    Public RamID As String = ""
    Public RamSerialID As String = ""
    Public BIOSID As String = ""

    'Para buscar los tamaños de todos los MPN de amazon.
    Public strComputer As String = "."

    'Guarda global del FeedID que se está buscando pendiente de su resultado - ya que no puede hacerse un puente a través de un timer de otro formulario.
    Public theAmazonFeedID As String = ""

    'Definiciones de atributos que estamos transmitiendo en este proyecto:
    Public AtributoComprar As Integer = 1
    Public AtributoReservar As Integer = 2

    Public AtributoComprarNombre As String = ""
    Public AtributoReservarNombre As String = ""

    'Lista de parámetros
    Public Parametres As New ConfiguracioParametres

    'Otras Vars
    Public modoConsola As Boolean = False

    Public modoConfiguracion As String = "registry"

    Public Tienda_activa As Integer = 0
    Public GrupoActual As Integer = 0
    Public Rutaterminal As String = ""
    Public PwdSQL As String = ""

    Public ValoresConfiguracion As New Dictionary(Of String, String) From {
            {"", ""}
        }

    Public LongitudCodigoPedido As Integer = 10

    Public PrefijoFamiliasSubfamiliasMarcas As String = "-------------"

    Public EstamosImportando As Boolean = False
    Public PararProceso As Boolean = False
    Public PararProcesoStock As Boolean = False
    Public PararProcesoPrecios As Boolean = False
    Public PararProcesoIcecat As Boolean = False

    Public PararExportacion As Boolean = False
    Public PararImportacion As Boolean = False

    'Para controlar los botones de cancelar
    Public BotonPresionado As String = ""

    'Parala imagen por defecto de las nuevas categorias
    Public ImagenCategoriaTemp As String = ""

    'Tablas globales. Esta tablas se pueden utilizar en cualquier modulo o formulario.
    Public DtCategoriasMultAsign As New DataTable
    Public DtCategoriasArticulos As New DataTable
    Public DtCategoriasIdiomas As New DataTable
    Public DtProductoIdiomas As New DataTable
    Public TablaMultiAsignaciones As New DataTable
    Public TablaTodosArticulosSeleccionar As New DataTable

    'Listado tablas a modificar
    Public ListadoTablasObnovo As String = "'ewprestashop','ewprestashopadiidioma','ewprestashopcron','ewprestashoptextos','ewprestashopcategorias','ewprestashopcatIdioma','ewprestashopmultasign','ewprestashopcatart','ewprestashoplistado'"
    Public ListadoTablasConfiguraciones As String = "'ewprestashop','ewprestashopadiidioma','ewprestashopcron','ewprestashoptextos','ewprestashoplistado'"
    Public ListadoTablasCategorias As String = "'ewprestashopcategorias','ewprestashopcatIdioma','ewprestashopmultasign','ewprestashopcatart'"

    Public Conexion As New SqlConnection


    'PARA COMPROBAR QUE LAS TABLAS ESTEN CREADAS ANTES DE QUE ENTRE EN MODULO DE CONFIGURACION
    Public EstructurasCreadas As Boolean = False

    'Para evitar el refresco por Oninde Changed en los combos de SelectIndexChanged
    Public NoRefrescarConSelect As Boolean = False
    Public PrimeraEntradatextos As Boolean = False

    'Tabla para recoger los idiomas de la tienda, al inicializar el programa
    Public TablaIdiomas As New DataTable
    Public Id_lang_Principal As Integer = 3

    'Para recuperar la informacion de la BBDD de Prestashop de las tablas de clientes y direcciones
    Public DtMysqlClientes As New DataTable
    Public DtMysqlDireccionesClientes As New DataTable

    'Categoria Principal de Home, si es 1 los articulos parecen en primera posicion en el Home.
    Public CategoriaDestacados As Integer = 1
    Public CategoriaDescatalogados As Integer = 10000000
    Public CategoriaDescatalogadosDefault As Integer = 0 'initial value.
    Public CategoriaPacks As Integer = 10000001

    'Para guardar el ejercicio-indice que se consulta actualmente, en la venta de pedidos de Prestashop
    Public IndiceAnteriorEjercicioPedido As String = ""

    'Para almacenar los datos de la conexion con Prestashop  
    Public ServidorBBDD As String = ""
    Public UsuarioBBDD As String = ""
    Public ContrasenaBBDD As String = ""
    Public BBDD As String = ""
    Public PrefijoTablasBBDD As String = ""
    Public VersionBBDD As String = ""
    Public COOKIE_KEY As String = ""
    Public Url As String = ""
    'Al importar imagenes, para saber si debemos buscarla en el FTP
    Public RefrescarConCombo As Boolean = False

    'Para controlar el tiempo restante del proceso de importar o exportar datos
    Public TiempoRestante As Integer = 0
    Public TiempoRestantePedidos As Integer = 0
    Public TiempoRestantePrecios As Integer = 0
    Public TiempoRestanteTodo As Integer = 0

    'Para saber si los importes se exportan con impuestos incluidos o no
    Public TarifaIvaInc As Boolean = True
    Public TarifaIvaIncPedidos As Boolean = True

    'Para controlar el boton MultiGrupo
    Public BotonMultiGrupo As Boolean = False
    'Tabla con los numero de grupo-tienda creados
    Public TablaGrupos As New DataTable

    'Para controlar los comandos que se usan para mandar avisos desde el servidor
    Public ComandoGrupo As String = ""
    Public ComandoTienda As String = ""
    Public ComandoOpcion As String = ""

    Public SubOpcion As String = ""


    'Definimos la tabla de crons
    Public DtCrons As New DataTable
    'Definimos la tabla de listados
    Public DtListados As New DataTable

    'Numero Total de Grupos que podemos tener
    Public NumTotalGrupos As Integer = 4

    'Cada tabla de pedidos tiene un indice distinto, guardo la tienta-tabla y el campo que contine el indice para recogerlo luego actualizarlo
    Public CampoTablaPedidos As String = ""

    Public ArticuloLocalizar As String = ""

    'Asignamos la fecha de actualizacion del código porque la usaremos en el About.
    Public FechaActualizacion As String = Year(Now) & "-" & Right("0" & Month(Now), 2) & "-" & Right("0" & Day(Now), 2) & " " & TimeOfDay

    'Para establecer en que id_shop actuamos para los precios específicos (cambio de precio especial por tiendas multitienda).
    Public id_shop As Integer = 1

    'Para el caso donde las tiendas se hayan configurado en "Grupo de Tienda", capturaremos ese nº que muchas veces será igual al id_shop (cuando solo tenemos 1 tienda por grupo) pero a veces no será así.
    Public id_shop_group As Integer = 0

    'si hemos de saltar la iteracion actual del loop, para capturar a end while
    Public jumpCurrentLoop As Boolean = False

    Public Function getTamFile(ByVal path As String) As String
        Dim Tam As New IO.FileInfo(path)
        If Tam.Exists Then
            'Detectamos si es superior a 1024 Kb = 1 Mb
            If Tam.Length / 1024 > 1024 Then
                Return Math.Round((Tam.Length / 1024) / 1024, 2).ToString & " Mb"
            Else
                Return Math.Round(Tam.Length / 1024, 2).ToString & " Kb"
            End If
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Parse string to JSON
    ''' </summary>
    ''' <param name="j"></param>
    ''' <returns></returns>
    Public Function json_decode(ByVal j As String) As JToken
        Dim data As JToken = ""
        Try
            Dim s = JsonConvert.DeserializeObject(j)
            Try
                data = JObject.Parse(s.ToString())
                Return data
            Catch
            End Try

            For Each row In s
                data = JObject.Parse(row.ToString())
            Next
        Catch ex As Exception
            myLog("Error in json_decode" & ex.ToString, True, True)
        End Try
        Return data
    End Function


    Public Function Normalizar(Texto As String)
        Texto = Replace(LCase(Texto), Chr(145), "")
        Texto = Replace(LCase(Texto), Chr(146), "")
        Texto = Replace(LCase(Texto), Chr(147), "")
        Texto = Replace(LCase(Texto), Chr(148), "")
        Texto = Replace(LCase(Texto), """", "")
        Texto = Replace(LCase(Texto), "&", "")
        Texto = Replace(LCase(Texto), "'", "")
        Texto = Replace(LCase(Texto), " ", "-")
        Texto = Replace(LCase(Texto), "_", "-")
        Texto = Replace(LCase(Texto), ">", "-")
        Texto = Replace(LCase(Texto), "<", "-")
        Texto = Replace(LCase(Texto), ".", "-")
        Texto = Replace(LCase(Texto), "+", "-")
        Texto = Replace(LCase(Texto), "/", "-")
        Texto = Replace(LCase(Texto), "\", "-")
        Texto = Replace(LCase(Texto), "|", "-")
        Texto = Replace(LCase(Texto), ",", "-")
        Texto = Replace(LCase(Texto), "ñ", "n")
        Texto = Replace(LCase(Texto), "Ñ", "N")
        Texto = Replace(LCase(Texto), "(", "-")
        Texto = Replace(LCase(Texto), ")", "-")
        Texto = Replace(LCase(Texto), "*", "-")
        Texto = Replace(LCase(Texto), ":", "-")
        Texto = Replace(LCase(Texto), "<", "-")
        Texto = Replace(LCase(Texto), ">", "-")
        Texto = Replace(LCase(Texto), "ç", "c")
        Texto = Replace(LCase(Texto), "'", "-")
        Texto = Replace(LCase(Texto), "?", "-")
        Texto = Replace(LCase(Texto), "¿", "-")
        Texto = Replace(LCase(Texto), "!", "-")
        Texto = Replace(LCase(Texto), "¡", "-")
        Texto = Replace(LCase(Texto), "·", "-")
        Texto = Replace(LCase(Texto), "º", "-")
        Texto = Replace(LCase(Texto), "ª", "-")
        Texto = Replace(LCase(Texto), "%", "-")
        Texto = Replace(LCase(Texto), "=", "-")
        Texto = Replace(LCase(Texto), "´", "")
        Texto = Replace(LCase(Texto), "`", "")
        Texto = Replace(LCase(Texto), "á", "a")
        Texto = Replace(LCase(Texto), "é", "e")
        Texto = Replace(LCase(Texto), "í", "i")
        Texto = Replace(LCase(Texto), "ó", "o")
        Texto = Replace(LCase(Texto), "ú", "u")
        Texto = Replace(LCase(Texto), "à", "a")
        Texto = Replace(LCase(Texto), "è", "e")
        Texto = Replace(LCase(Texto), "ì", "i")
        Texto = Replace(LCase(Texto), "ò", "o")
        Texto = Replace(LCase(Texto), "ù", "u")
        Texto = Replace(LCase(Texto), "Á", "A")
        Texto = Replace(LCase(Texto), "É", "E")
        Texto = Replace(LCase(Texto), "Í", "I")
        Texto = Replace(LCase(Texto), "Ó", "O")
        Texto = Replace(LCase(Texto), "Ú", "U")
        Texto = Replace(LCase(Texto), "À", "A")
        Texto = Replace(LCase(Texto), "È", "E")
        Texto = Replace(LCase(Texto), "Ì", "I")
        Texto = Replace(LCase(Texto), "Ò", "O")
        Texto = Replace(LCase(Texto), "Ù", "U")
        Texto = Replace(LCase(Texto), "ä", "a")
        Texto = Replace(LCase(Texto), "ë", "e")
        Texto = Replace(LCase(Texto), "ï", "i")
        Texto = Replace(LCase(Texto), "ö", "o")
        Texto = Replace(LCase(Texto), "ü", "u")
        Texto = Replace(LCase(Texto), "Ä", "A")
        Texto = Replace(LCase(Texto), "Ë", "E")
        Texto = Replace(LCase(Texto), "Ï", "I")
        Texto = Replace(LCase(Texto), "Ö", "0")
        Texto = Replace(LCase(Texto), "Ü", "U")
        Texto = Replace(LCase(Texto), "â", "a")
        Texto = Replace(LCase(Texto), "ê", "e")
        Texto = Replace(LCase(Texto), "î", "i")
        Texto = Replace(LCase(Texto), "ô", "o")
        Texto = Replace(LCase(Texto), "û", "u")
        Texto = Replace(LCase(Texto), "Â", "A")
        Texto = Replace(LCase(Texto), "Ê", "E")
        Texto = Replace(LCase(Texto), "Î", "I")
        Texto = Replace(LCase(Texto), "Ô", "0")
        Texto = Replace(LCase(Texto), "Û", "U")
        Texto = Replace(LCase(Texto), "@", "-")
        Texto = Replace(LCase(Texto), "#", "-")
        Texto = Replace(LCase(Texto), "&", "-")
        Texto = Replace(LCase(Texto), "$", "S")
        Texto = Replace(LCase(Texto), "€", "E")
        Texto = Replace(LCase(Texto), "Ø", "-")
        Texto = Replace(LCase(Texto), "ø", "-")
        Texto = Replace(LCase(Texto), "®", "-")
        'Eliminamos los guiones dobles
        Texto = Replace(LCase(Texto), "--", "-")
        Texto = Replace(LCase(Texto), "--", "-")
        Texto = Replace(LCase(Texto), "--", "-")
        If Right(Trim(Texto), 1) = "-" Then
            Texto = (Left(Trim(Texto), Len(Trim(Texto)) - 1))
        End If
        Return Texto
    End Function

    Public Function escapeMySql(input As String) As String
        Dim output As String = ""
        Try
            output = MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(input))

        Catch ex As Exception
            myLog("error in escapeSql." & ex.ToString, True, True)
        End Try
        Return output
    End Function


End Module
