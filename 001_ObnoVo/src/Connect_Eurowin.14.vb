' Brings the SQL Server databases used by the connector up to the schema it expects, and fills in
' data that later steps depend on, all inside one method of the partial Connect_Eurowin class.
' CrearEstructuras first normalises a few legacy values and table names. It then compares the
' running assembly version with a marker file on the home drive and returns early when they match,
' unless force is set. Otherwise it opens a SQL-authenticated connection to the Comunes database,
' reaches the Gestion and MultiIdi databases by three-part names, and runs a long sequence of
' guarded CREATE TABLE, ADD COLUMN and primary-key statements. A second connection with a long
' timeout then repairs master data, maintains the extra-field definitions in mcampos, resizes
' multicam and back-fills missing multicam and pvp rows in batches. The marker is rewritten only
' when that sequence reaches its end, and ErpToAmazon.crearTaulesAmazon is called last.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data
Imports WinSCP
Imports System.Security.Cryptography
Imports System.Math
Imports Newtonsoft
Imports Newtonsoft.Json
Imports System.Deployment.Application

Partial Public Class Connect_Eurowin
    Inherits Connect_ERP_BBDD
    ''' <summary>
    ''' Entry point for the schema work. With force False the version marker can cut the run short;
    ''' with force True the marker is ignored. Nearly every statement below is written so that a
    ''' second run finds it already applied: tables are created only when missing, columns are added
    ''' only when absent, and rows are inserted only where a matching row is missing. Calling this
    ''' repeatedly on the same databases is therefore expected.
    ''' </summary>
    Public Sub CrearEstructuras(Optional force As Boolean = False)
        ' Marker file holding the version string of the last run that got through the schema work.
        ' It lives in the Obnovo folder on the drive named by the HOMEDRIVE environment variable;
        ' for example, C: gives C:\Obnovo\crearestructuras.control.
        Dim carpeta As String = Environ("homedrive") & "\Obnovo\crearestructuras.control"
        ' Filled from the assembly version in the Try below, then compared with the marker and
        ' written to it at the end.
        Dim version As String = ""

        Try
            ' These two updates run on every call, before the marker check. They turn NULL
            ' TitulosListado into 1 and NULL tipoarchivo into 0, so readers of EwPrestashopListado
            ' see the column defaults. On a database where the table or these columns do not exist
            ' yet, the updates throw. The error is only logged, and the table and columns are
            ' created further down in this method.
            execERP("UPDATE [" & Comunes & "].dbo.EwPrestashopListado set TitulosListado=1 where isnull(TitulosListado,1)=1", 4)
            execERP("UPDATE [" & Comunes & "].dbo.EwPrestashopListado set tipoarchivo=0 where isnull(tipoarchivo,0)=0", 4)
        Catch ex As Exception
            myLog("Error Actualizando campo EwPrestashopListado para evitar nulos" & ex.ToString, True, True)
        End Try
        Try
            ' Legacy tables with hyphenated names are renamed before any create-if-missing check
            ' runs. In the other order, the checks would not find EWPrestaShop,
            ' EWPrestaShopCategorias or EWPrestaShopMultAsign and would create empty tables under
            ' the new names, after which the rename could not take a name already in use.
            execERP("if exists (Select table_name from Information_Schema.tables where table_name='EW-PrestaShop') exec sp_rename [EW-PrestaShop], [EWPrestaShop]", 4)
            execERP("if exists (Select table_name from Information_Schema.tables where table_name='EW-PrestaShop_Categorias') exec sp_rename [EW-PrestaShop_Categorias], [EWPrestaShopCategorias]", 4)
            execERP("if exists (Select table_name from Information_Schema.tables where table_name='EW-PrestaShop_MultAsign') exec sp_rename [EW-PrestaShop_MultAsign], [EWPrestaShopMultAsign]", 4)
        Catch ex As Exception
            myLog("error crearEstrucutras: corrige tablas antiguas." & ex.ToString, True, True)
        End Try
        Try
            Dim Major As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major
            Dim Minor As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor
            Dim Build As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Build
            Dim Revision As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision
            version = "Obnovo - " & Major & "." & Minor & "." & Build & "." & Revision

            ' The early return needs all three conditions: force False, the Obnovo folder present,
            ' and marker text equal to the current version string. A missing folder, a missing
            ' file, a different version or force True falls through to the full run. An exception
            ' while reading is logged and also falls through.
            If force = False And My.Computer.FileSystem.DirectoryExists(Environ("homedrive") & "\Obnovo") Then
                If My.Computer.FileSystem.FileExists(carpeta) Then
                    If My.Computer.FileSystem.ReadAllText(carpeta) = version Then
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try
        ' Logged on every run that goes on to the schema work, so the log records why it ran.
        myLog("no se encuentra " & carpeta & " o la version no es la " & version & ".Ejecutamos CrearEstructuras", True, True)

        ' Status text on the wait form is touched only outside console mode; the same guard
        ' precedes every later progress message in this method.
        If modoConsola = False Then Form_espere.TextBox1.Text = "Inicio estructuras..."

        ' Gestion, Ejercicio, Lotes and MultiIdi are loaded from the ERP object only when Gestion
        ' has never been set. The database names they hold are spliced into most statements below.
        ' If loading throws, the method returns at once, before any connection is opened. The
        ' marker is left untouched, so the next call tries again.
        If IsNothing(Gestion) Then
            Try
                If IsNothing(Gestion) Or Gestion = "" Or IsNothing(MultiIdi) Or IsNothing(Lotes) Then
                    ' The GrupoEmpresa configuration value is read before the ERP getters are
                    ' called.
                    Dim eur As String = RecuperarValoresConfiguracion("GrupoEmpresa", False)
                    Ejercicio = myERP.recuperarEjercicio
                    Gestion = myERP.recuperarGestion
                    Lotes = myERP.recuperarLotes
                    MultiIdi = myERP.recuperarMultiIdi
                End If
            Catch ex As Exception
                myLog("Error estableciendo variables Gestion en crearEstructuras " & ex.ToString, True, True)
                Exit Sub
            End Try
        End If

        ' The connection targets the Comunes database with SQL Server authentication. Unqualified
        ' names, such as the CREATE TABLE statements and the Information_Schema.tables checks,
        ' therefore resolve in Comunes. Gestion and MultiIdi objects are reached over the same
        ' connection by [database].dbo.table names.
        Dim conn As SqlConnection
        Dim sqlConn2 As New SqlConnection()
        sqlConn2.ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
        conn = sqlConn2

        Try
            ' If opening fails, the outer handler logs the error; the connection is then closed
            ' and the Amazon step still runs, but the marker is not written.
            conn.Open()

            'EN EUROWIN HA HABIDO UN PROBLEMA CON LA TABLA ARTICULO QUE A VECES PIERDE EL ENLACE CON EL NOMBRE REAL DEL ARTICULO, SUPONGO QUE POR UN TEMA DE QUE EL CAMPO NOMBRE FUE MODIFICADO EN ALGUN MOMENTO
            'POR ESO PARA ASEGURARNOS RELLENAMOS CON EL CODIGO EL NOMBRE DONDE FALLE:
            Dim comm As New SqlCommand
            ' One command object serves the whole first phase, with only its CommandText swapped.
            ' It keeps SqlCommand's default 30-second timeout, unlike the command built later for
            ' the long data fills.
            With comm
                .Connection = conn
            End With

            Dim Reader2 As SqlDataReader

            ' Blank names are replaced by the code, so later steps that read nombre get a
            ' non-empty value. rtrim(nombre)='' matches both '' and all-space values; NULL names
            ' do not match and stay NULL. The same rule is applied to familias, subfam, marcas and
            ' carac.
            comm.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=codigo where rtrim(nombre)=''"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()

            comm.CommandText = "update [" & Gestion & "].dbo.familias set nombre=codigo where rtrim(nombre)=''"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()

            comm.CommandText = "update [" & Gestion & "].dbo.subfam set nombre=codigo where rtrim(nombre)=''"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()

            comm.CommandText = "update [" & Gestion & "].dbo.marcas set nombre=codigo where rtrim(nombre)=''"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()

            comm.CommandText = "update [" & Gestion & "].dbo.carac set nombre=codigo where rtrim(nombre)=''"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()

            If modoConsola = False Then Form_espere.TextBox1.Text = "tablas..."
            ' EWPrestaShop holds configuration rows. A newly created table has Configuracion as
            ' its only key and NumTienda as a nullable column. Both are reworked below, ending
            ' with the composite key pk_Tienda_Config on (NumTienda, Configuracion).
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShop') CREATE TABLE [EWPrestaShop] ([Configuracion] VARCHAR(254) NOT NULL primary key,[valor] VARCHAR(254) NOT NULL,NumTienda [integer] default 0 null)"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' These four statements share one handler. A failure among them skips only the rest of
            ' this group; it is logged and the remaining table work still runs.
            Try
                ' Removes the composite key if present, since SQL Server will not alter a column
                ' that belongs to a primary key. The key block further down then finds no primary
                ' key on the table and adds pk_Tienda_Config again, so on each full run this key
                ' is dropped and re-created.
                comm.CommandText = " IF (OBJECT_ID('dbo.[pk_Tienda_Config]') IS NOT NULL)    ALTER TABLE [dbo].[EWPrestaShop] DROP CONSTRAINT [pk_Tienda_Config]   "
                myLog(comm.CommandText, True, True)
                comm.ExecuteNonQuery()
                ' valor is kept at varchar(254) NOT NULL.
                comm.CommandText = "ALTER TABLE [" & Comunes & "].[dbo].EWPrestaShop ALTER COLUMN [valor] VARCHAR (254) not null"
                myLog(comm.CommandText, True, True)
                comm.ExecuteNonQuery()
                ' Configuracion is set to varchar(50) NOT NULL. SQL Server rejects the change if
                ' any stored value is longer than 50 characters; such an error lands in the
                ' handler below.
                comm.CommandText = "alter table [" & Comunes & "].[dbo].[EWPrestaShop] alter column [Configuracion] [varchar](50) not null"
                myLog(comm.CommandText, True, True)
                comm.ExecuteNonQuery()
                ' Adds NumTienda to EWPrestaShop tables created before the column existed. Because
                ' the column is nullable and WITH VALUES is not used, existing rows get NULL
                ' rather than the default. The multi-store updates further down set those rows to
                ' 0.
                comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShop' and column_name='NumTienda') alter table [" & Comunes & "].[dbo].[EWPrestaShop] add NumTienda [integer] default 0 null"
                myLog(comm.CommandText, True, True)
                comm.ExecuteNonQuery()
            Catch ex As Exception
                myLog("Error expanding column configuracion de la taula EWPrestaShop" & ex.ToString, True, True)
            End Try

            ' Categories table. Its key starts as Id alone. After NumTienda is added below, the
            ' key block replaces it with pk_Tienda_Id on (NumTienda, Id), so the same Id can then
            ' occur once per store.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopCategorias') CREATE TABLE [EWPrestaShopCategorias] ([Id] [integer] NOT NULL primary key,[Padre] [integer] NOT NULL,[Nombre] [char](128) NOT NULL,[Descripcion] text default '' null,[FamiliaEw] [char](18),[SubFamiliaEw] [char](18),[MarcaEw] [char](18),[CaracEw] [char](18),[AdicionalesEW] [varchar](1500),[PrecioDesde] [numeric](15, 6) NULL DEFAULT ((0)),[PrecioHasta] [numeric](15, 6) NULL DEFAULT ((0)),[imagen] [char](150),seleccionado [integer] NOT NULL,[Peso] [numeric](15, 6) NULL DEFAULT ((0)),Inactiva bit default 0 null,OrdenProductos [integer] default 0 null,OrdenProdAscDes [integer] default 0 null,OrdenProdCampoAdi char(3) default '' null,ExcluirGrupos char(128) default '' null)"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Category assignments by family, subfamily, brand and characteristic code. Every
            ' primary key column is made NOT NULL by SQL Server, so no row can leave any of the
            ' four codes NULL. The key is rebuilt later with NumTienda in front.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopMultAsign') CREATE TABLE [EWPrestaShopMultAsign] ([Id] [integer] NOT NULL,[FamiliaEw] [char](18),[SubFamiliaEw] [char](18),[MarcaEw] [char](18),[CaracEw] [char](18),Seleccionado [integer] NOT NULL, CONSTRAINT [PK_EW-PrestaShop_MultAsign] PRIMARY KEY CLUSTERED ([Id] ASC,[FamiliaEw] ASC,[SubFamiliaEw] ASC,[MarcaEw] ASC,[CaracEw] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Per-article category links, created with NumTienda NOT NULL already in the key. Like
            ' the cron, listing and AdiIdioma tables below, it needs no NULL back-fill and is not
            ' touched by the key block.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopCatArt') CREATE TABLE [EWPrestaShopCatArt] ([Id] [integer] NOT NULL,[Articulo] [char](28),[NumTienda] [int] NOT NULL,Seleccionado [integer] NOT NULL, CONSTRAINT [PK_EW-PrestaShop_CatArt] PRIMARY KEY CLUSTERED ([Id] ASC,[Articulo] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Category texts per language and store. The created key PK_EW-PrestaShop_CatIdioma
            ' already covers Id, Idioma and NumTienda. The key block still swaps it for
            ' pk_Tienda_CatIdiomaTienda, ordered (NumTienda, Id, Idioma), because only the
            ' constraint name is compared there.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopCatIdioma') CREATE TABLE [EWPrestaShopCatIdioma] ([Id] [integer] NOT NULL,[Idioma] [char](3),[NumTienda] [int] NOT NULL,[Nombre] [char](250),[Descripcion] text default '',[MetaTitulo] [char](128),[MetaKeywords] [char](254),[MetaDescripcion] [char](254),Seleccionado [integer] NOT NULL, CONSTRAINT [PK_EW-PrestaShop_CatIdioma] PRIMARY KEY CLUSTERED ([Id] ASC,[Idioma] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Text replacements keyed by Id alone. NumTienda is added further down, and the key
            ' becomes (NumTienda, Id).
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopTextos') CREATE TABLE EWPrestaShopTextos ([Id] integer not null primary key,[Texto] [char](254) NOT NULL ,[NuevoTexto] [char](254) NOT NULL)"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Rows keyed by Campo, Idioma, OtroCampo and NumTienda, with a Traduccion text of up
            ' to 50 characters and an existe flag.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopAdiIdioma') CREATE TABLE [EWPrestaShopAdiIdioma] ([Campo] [char](3),[Idioma] [char](3),[OtroCampo] [char](3),[Traduccion] char(50) default '' null,[NumTienda] [int] NOT NULL,[existe] integer default 0 null, CONSTRAINT [PK_EW-PrestaShop_AdiIdioma] PRIMARY KEY CLUSTERED ([Campo] ASC,[Idioma] ASC,[OtroCampo] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Cron entries keyed by (id, NumTienda). tipo and momento default to 0, and
            ' instruccion holds up to 1000 characters.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EwPrestashopCron') CREATE TABLE [EwPrestashopCron] ([Id] [integer] NOT NULL,[Nombre] [char](40) NOT NULL,[tipo] integer NULL DEFAULT ((0)),[momento] integer NULL DEFAULT ((0)),[instruccion] [varchar](1000) default '',[NumTienda] [int] NOT NULL,[existe] [int] NOT NULL,  CONSTRAINT [PK_EW-PrestaShop_cron] PRIMARY KEY CLUSTERED ([id] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Listing definitions keyed by (id, NumTienda). TitulosListado defaults to 1 and
            ' tipoarchivo to 0, the same values the NULL clean-up at the top of the method writes.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EwPrestashopListado') CREATE TABLE [EwPrestashopListado] ([Id] [integer] NOT NULL,[Nombre] [char](40) NOT NULL,[tipo] integer NULL DEFAULT ((0)),[tipoarchivo] integer NULL DEFAULT ((0)),[momento] integer NULL DEFAULT ((0)),[Direccion] [char](254) NOT NULL,[Usuario] [char](100) NOT NULL,[Contrasena] [char](100) NOT NULL,[instruccion] text default '',[TitulosListado] bit default 1 null,[NumTienda] [int] NOT NULL,[existe] [int] NOT NULL,  CONSTRAINT [PK_EW-PrestaShop_Listado] PRIMARY KEY CLUSTERED ([id] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' The two column checks bring EwPrestashopListado tables made before these columns up
            ' to date; on a table just created here they find the columns and do nothing. Existing
            ' rows get NULL in the added columns, and the opening updates of the next call set
            ' them to 1 and 0.
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EwPrestashopListado' and column_name='TitulosListado') alter table [" & Comunes & "].[dbo].EwPrestashopListado add [TitulosListado] bit default 1 null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EwPrestashopListado' and column_name='tipoarchivo') alter table [" & Comunes & "].[dbo].EwPrestashopListado add [tipoarchivo] integer NULL DEFAULT ((0))"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()


            'icecat
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatCategories') CREATE TABLE [dbo].[IcecatCategories]([ID] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[ParentCategory] [int] NULL,[LowPic] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Description] [text] COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatCategories] PRIMARY KEY CLUSTERED([ID] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Category features keyed by CategoryFeature_ID, CategoryFeatureGroup_ID and ID, with
            ' a measure id, a sign text and an Activo flag.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatCategoryFeature') CREATE TABLE [dbo].[IcecatCategoryFeature]([CategoryFeature_ID] [int] NOT NULL,[CategoryFeatureGroup_ID] [int] NOT NULL,[ID] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[ID_Medida] [int] NULL,[Sign] [char](30) COLLATE Modern_Spanish_CS_AI NULL,[Activo] [bit] NULL,CONSTRAINT [PK_IcecatCategoryFeature] PRIMARY KEY CLUSTERED([CategoryFeature_ID] ASC,[CategoryFeatureGroup_ID] ASC,[ID] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY])ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Feature groups per category, keyed by (CategoryFeatureGroup_id, Category_Id,
            ' FeatureGroup_id).
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatCategoryFeatureGroup') CREATE TABLE [dbo].[IcecatCategoryFeatureGroup]([CategoryFeatureGroup_id] [int] NOT NULL,[Category_Id] [int] NOT NULL,[FeatureGroup_id] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[LowPic] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatCategoryFeaturesList_1] PRIMARY KEY CLUSTERED([CategoryFeatureGroup_id] ASC,[Category_Id] ASC,[FeatureGroup_id] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Restricted values keyed by (ID, RestrictedValue), each with an optional Presta_ID
            ' and image path.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatRestrictedValue') CREATE TABLE [dbo].[IcecatRestrictedValue]([ID] [int] NOT NULL,[RestrictedValue] [char](254) COLLATE Modern_Spanish_CS_AI NOT NULL,[Presta_ID] [int] NULL,[Imagen] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Activo] [bit] NULL,CONSTRAINT [PK_IcecatRestrictedValue] PRIMARY KEY CLUSTERED([ID] ASC,[RestrictedValue] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatFeatureGroup') CREATE TABLE [dbo].[IcecatFeatureGroup]([FeatureGroup_Id] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatFeatureGroup] PRIMARY KEY CLUSTERED ([FeatureGroup_Id] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatFeature') CREATE TABLE [dbo].[IcecatFeature]([Feature_Id] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatFeature] PRIMARY KEY CLUSTERED([Feature_Id] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' Products keyed by Id_product. IcecatProductFeatures below uses the same Id_product
            ' together with the category-feature, group and feature ids as its key.
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatProduct') CREATE TABLE [dbo].[IcecatProduct]([Id_product] [int] NOT NULL,[Category] [int] NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Prod_id] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Title] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Supplier] [int] NULL,[ShortSummaryDescription] [text] COLLATE Modern_Spanish_CS_AI NULL,[LongSummaryDescription] [text] COLLATE Modern_Spanish_CS_AI NULL,[ReleaseDate] [smalldatetime] NULL,[EAN] [char](50) COLLATE Modern_Spanish_CS_AI NULL,[HighPic] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatProduct] PRIMARY KEY CLUSTERED([Id_product] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatProductFeatures') CREATE TABLE [dbo].[IcecatProductFeatures]([Id_product] [int] NOT NULL,[CategoryFeature_ID] [int] NOT NULL,[CategoryFeatureGroup_ID] [int] NOT NULL,[Feature_ID] [int] NOT NULL,[Value] [char](500) COLLATE Modern_Spanish_CS_AI NULL,[Presentation_Value] [char](500) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatProductFeatures] PRIMARY KEY CLUSTERED([Id_product] ASC,[CategoryFeature_ID] ASC,[CategoryFeatureGroup_ID] ASC,[Feature_ID] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()


            '* Añadmos dia 5-7-2015 
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Peso') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add Peso numeric(15, 6) default 0 null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='caracEW') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add caracEW [char](18) default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Position') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add Position [integer] default 0 null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' From nleft on, the column additions run without a log line. A failure here therefore
            ' shows in the log only as the outer handler's exception, with the earlier statement
            ' as the last SQL text logged.
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='nleft') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add nleft [integer] default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='nright') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add nright [integer] default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='active') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add active [integer] default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='MetaTitulo') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add MetaTitulo char(128) default '' null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='MetaKeywords') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add MetaKeywords char(254) default '' null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='MetaDescripcion') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add MetaDescripcion char(254) default '' null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Descripcion') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add Descripcion text default '' null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Inactiva') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add Inactiva bit default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='ExcluirGrupos') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add ExcluirGrupos char(128) default '' null"
            comm.ExecuteNonQuery()
            ' Adds Seleccionado to EWPrestaShopMultAsign tables created before it was part of the
            ' CREATE; the CREATE above already defines it NOT NULL.
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopMultAsign' and column_name='Seleccionado') alter table [" & Comunes & "].[dbo].[EWPrestaShopMultAsign] add seleccionado [integer] default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='AdicionalesEW') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add AdicionalesEW varchar(1500) default '' null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='PrecioDesde') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add PrecioDesde numeric(15, 6) default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='PrecioHasta') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add PrecioHasta numeric(15, 6) default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProductos') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProductos [integer] default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdAscDes') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProdAscDes [integer] default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdCampoAdi') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProdCampoAdi char(3) default '' null"
            comm.ExecuteNonQuery()
            ' A second ordering triple, OrdenProductos2, OrdenProdAscDes2 and OrdenProdCampoAdi2,
            ' mirrors the first one with the same types and defaults.
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProductos2') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProductos2 [integer] default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdAscDes2') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProdAscDes2 [integer] default 0 null"
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdCampoAdi2') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProdCampoAdi2 char(3) default '' null"
            comm.ExecuteNonQuery()
            'MULTITIENDA
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='NumTienda') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] add NumTienda [integer] default 0 null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopMultAsign' and column_name='NumTienda') alter table [" & Comunes & "].[dbo].[EWPrestaShopMultAsign] add NumTienda [integer] default 0 null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopTextos' and column_name='NumTienda') alter table [" & Comunes & "].[dbo].[EWPrestaShopTextos] add NumTienda [integer] default 0 null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' isnull(NumTienda,99999)=99999 selects rows whose NumTienda is NULL. For example, a
            ' row added before the column existed holds NULL and becomes 0, which is store 0. A
            ' row that actually stores 99999 is matched as well and also becomes 0.
            comm.CommandText = "update [" & Comunes & "].[dbo].[EWPrestaShop] set NumTienda=0 where isnull(NumTienda,99999)=99999"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "update [" & Comunes & "].[dbo].[EWPrestaShopCategorias] set NumTienda=0 where isnull(NumTienda,99999)=99999"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "update [" & Comunes & "].[dbo].[EWPrestaShopMultAsign] set NumTienda=0 where isnull(NumTienda,99999)=99999"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "update [" & Comunes & "].[dbo].[EWPrestaShopTextos] set NumTienda=0 where isnull(NumTienda,99999)=99999"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' EWPrestaShop is altered unconditionally; the other three tables are altered only
            ' when Information_Schema still reports the column as nullable. The ALTER fails if any
            ' NULL remains, which the updates just above prevent.
            comm.CommandText = "alter table [" & Comunes & "].[dbo].[EWPrestaShop] alter column NumTienda [integer] not null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='NumTienda' and is_nullable='YES') alter table [" & Comunes & "].[dbo].[EWPrestaShopCategorias] alter column NumTienda [integer] not null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopMultAsign' and column_name='NumTienda' and is_nullable='YES') alter table [" & Comunes & "].[dbo].[EWPrestaShopMultAsign] alter column NumTienda [integer] not null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopTextos' and column_name='NumTienda' and is_nullable='YES') alter table [" & Comunes & "].[dbo].[EWPrestaShopTextos] alter column NumTienda [integer] not null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()

            'USADO
            comm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='marcas' and column_name='foto') alter table [" & Gestion & "].[dbo].marcas add [foto] [char](50) COLLATE Modern_Spanish_CS_AI default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='colores' and column_name='imagen') alter table [" & Comunes & "].[dbo].colores add [imagen] [char](75) COLLATE Modern_Spanish_CS_AI default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' The idioma table in Gestion gains id_lang and name_lang next to its own columns.
            comm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idioma' and column_name='id_lang') alter table [" & Gestion & "].[dbo].[idioma] add id_lang [integer] default 0 null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idioma' and column_name='name_lang') alter table [" & Gestion & "].[dbo].[idioma] add name_lang char(50) default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            'ICECAT
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopAdiIdioma' and column_name='existe') alter table [" & Comunes & "].[dbo].[EWPrestaShopAdiIdioma] add existe integer default 1 null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopAdiIdioma' and column_name='Traduccion') alter table [" & Comunes & "].[dbo].[EWPrestaShopAdiIdioma] add [Traduccion] char(50) default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            ' NumTienda is added NOT NULL with default 0. When such a column is added, SQL Server
            ' fills existing rows with the default, so the statement also works on a table that
            ' already has rows.
            comm.CommandText = "if not exists (Select column_name from [" & Comunes & "].Information_Schema.Columns where table_name='EWPrestaShopAdiIdioma' and column_name='NumTienda') alter table [" & Comunes & "].[dbo].[EWPrestaShopAdiIdioma] add [NumTienda] [int] default 0 NOT NULL"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()

            'MULTIIDIOMA


            comm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='MetaTitulo') alter table [" & Gestion & "].[dbo].[idi_art] add MetaTitulo varchar(1000) default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='MetaDescription') alter table [" & Gestion & "].[dbo].[idi_art] add MetaDescription varchar(1000) default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='MetaKeywords') alter table [" & Gestion & "].[dbo].[idi_art] add MetaKeywords varchar(1000) default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()

            comm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='amplia') alter table [" & Gestion & "].[dbo].[idi_art] add amplia text default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()
            comm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='observa') alter table [" & Gestion & "].[dbo].[idi_art] add observa text default '' null"
            myLog(comm.CommandText, True, True)
            comm.ExecuteNonQuery()

            ' The MultiIdi database gets the same three Meta columns on its articulo table; a
            ' blank or whitespace-only name skips them.
            If MultiIdi.Trim <> "" Then
                comm.CommandText = "if not exists (Select column_name from [" & MultiIdi & "].Information_Schema.Columns where table_name='articulo' and column_name='MetaTitulo') alter table [" & MultiIdi & "].[dbo].[articulo] add MetaTitulo varchar(1000) default '' null"
                myLog(comm.CommandText, True, True)
                comm.ExecuteNonQuery()
                comm.CommandText = "if not exists (Select column_name from [" & MultiIdi & "].Information_Schema.Columns where table_name='articulo' and column_name='MetaDescription') alter table [" & MultiIdi & "].[dbo].[articulo] add MetaDescription varchar(1000) default '' null"
                myLog(comm.CommandText, True, True)
                comm.ExecuteNonQuery()
                comm.CommandText = "if not exists (Select column_name from [" & MultiIdi & "].Information_Schema.Columns where table_name='articulo' and column_name='MetaKeywords') alter table [" & MultiIdi & "].[dbo].[articulo] add MetaKeywords varchar(1000) default '' null"
                myLog(comm.CommandText, True, True)
                comm.ExecuteNonQuery()
            End If

            If modoConsola = False Then Form_espere.TextBox1.Text = "Alter tables..."

            ' Primary keys are brought to fixed names and column lists. All five tables and the
            ' ofertas column share one handler. A failure on one table skips everything after it
            ' in this block, while the rest of the method continues.
            Try
                'comprobamos si ya existe una clave primaria y si es así si es la correcta, en caso de que no sea la correcta la eliminamos.
                Dim lastPKname As String
                Dim pkAEliminar As String
                Dim existePK As Boolean
                Dim Reader As SqlDataReader

                pkAEliminar = "pk_Tienda_Config"
                existePK = False
                comm.CommandText = "SELECT T2.* FROM [" & Comunes & "].dbo.sysobjects T1 INNER JOIN [" & Comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShop' AND T2.xtype = 'PK'"
                Reader = comm.ExecuteReader()
                ' Trace for a table made by the CREATE above: its key has a server-generated name,
                ' which differs, so the key is dropped and pk_Tienda_Config is added on
                ' (NumTienda, Configuracion). On the next run the name matches and nothing
                ' changes. After the drop of pk_Tienda_Config earlier in this method, no key is
                ' found and the else branch adds it again.
                If (Reader.Read()) Then
                    lastPKname = Trim(Reader("name").ToString)
                    ' The reader is closed before the next statement because, without
                    ' MultipleActiveResultSets in the connection string, the connection cannot run
                    ' another command while a reader is open on it.
                    Reader.Close()
                    If lastPKname <> pkAEliminar Then
                        comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShop DROP CONSTRAINT [" & lastPKname & "]"
                        myLog(comm.CommandText, True, True)
                        comm.ExecuteNonQuery()
                        existePK = True
                    End If
                Else
                    existePK = True
                    Reader.Close()
                End If
                If existePK = True Then
                    ' Adding the key fails if two rows share the same (NumTienda, Configuracion)
                    ' or if either column still allows NULL.
                    comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShop ADD CONSTRAINT " & pkAEliminar & " PRIMARY KEY (NumTienda,Configuracion)"
                    myLog(comm.CommandText, True, True)
                    comm.ExecuteNonQuery()

                End If

                ' EWPrestaShopCategorias ends with pk_Tienda_Id on (NumTienda, Id).
                pkAEliminar = "pk_Tienda_Id"
                existePK = False
                comm.CommandText = "SELECT T2.* FROM [" & Comunes & "].dbo.sysobjects T1 INNER JOIN [" & Comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopCategorias' AND T2.xtype = 'PK'"
                myLog(comm.CommandText, True, True)
                Reader = comm.ExecuteReader()
                If (Reader.Read()) Then
                    lastPKname = Trim(Reader("name").ToString)
                    Reader.Close()
                    If lastPKname <> pkAEliminar Then
                        comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShopCategorias DROP CONSTRAINT [" & lastPKname & "]"
                        myLog(comm.CommandText, True, True)
                        comm.ExecuteNonQuery()
                        existePK = True
                    End If
                Else
                    existePK = True
                    Reader.Close()
                End If
                If existePK = True Then
                    comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShopCategorias ADD CONSTRAINT " & pkAEliminar & " PRIMARY KEY (NumTienda,Id)"
                    myLog(comm.CommandText, True, True)
                    comm.ExecuteNonQuery()
                End If

                ' The MultAsign key gets NumTienda in front of Id and the four codes. The add
                ' statement for this key writes no log line.
                pkAEliminar = "pk_Tienda_IdFamSubMarCar"
                existePK = False
                comm.CommandText = "SELECT T2.* FROM [" & Comunes & "].dbo.sysobjects T1 INNER JOIN [" & Comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopMultAsign' AND T2.xtype = 'PK'"
                Reader = comm.ExecuteReader()
                If (Reader.Read()) Then
                    lastPKname = Trim(Reader("name").ToString)
                    Reader.Close()
                    If lastPKname <> pkAEliminar Then
                        comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShopMultAsign DROP CONSTRAINT [" & lastPKname & "]"
                        myLog(comm.CommandText, True, True)
                        comm.ExecuteNonQuery()
                        existePK = True
                    End If
                Else
                    existePK = True
                    Reader.Close()
                End If
                If existePK = True Then
                    comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShopMultAsign ADD CONSTRAINT " & pkAEliminar & " PRIMARY KEY (NumTienda,Id,FamiliaEw,SubFamiliaEw,MarcaEw,CaracEw)"
                    comm.ExecuteNonQuery()
                End If


                ' EWPrestaShopCatIdioma ends with pk_Tienda_CatIdiomaTienda on (NumTienda, Id,
                ' Idioma).
                pkAEliminar = "pk_Tienda_CatIdiomaTienda"
                existePK = False
                comm.CommandText = "SELECT T2.* FROM [" & Comunes & "].dbo.sysobjects T1 INNER JOIN [" & Comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopCatIdioma' AND T2.xtype = 'PK'"
                Reader = comm.ExecuteReader()
                If (Reader.Read()) Then
                    lastPKname = Trim(Reader("name").ToString)
                    Reader.Close()
                    If lastPKname <> pkAEliminar Then
                        comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShopCatIdioma DROP CONSTRAINT [" & lastPKname & "]"
                        myLog(comm.CommandText, True, True)
                        comm.ExecuteNonQuery()
                        existePK = True
                    End If
                Else
                    existePK = True
                    Reader.Close()
                End If
                If existePK = True Then
                    comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShopCatIdioma ADD CONSTRAINT " & pkAEliminar & " PRIMARY KEY (NumTienda,Id,Idioma)"
                    myLog(comm.CommandText, True, True)
                    comm.ExecuteNonQuery()
                End If

                ' EWPrestaShopTextos ends with pk_Tienda_IdTxt on (NumTienda, Id).
                pkAEliminar = "pk_Tienda_IdTxt"
                existePK = False
                comm.CommandText = "SELECT T2.* FROM [" & Comunes & "].dbo.sysobjects T1 INNER JOIN [" & Comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopTextos' AND T2.xtype = 'PK'"
                Reader = comm.ExecuteReader()
                If (Reader.Read()) Then
                    lastPKname = Trim(Reader("name").ToString)
                    Reader.Close()
                    If lastPKname <> pkAEliminar Then
                        comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShopTextos DROP CONSTRAINT [" & lastPKname & "]"
                        myLog(comm.CommandText, True, True)
                        comm.ExecuteNonQuery()
                        existePK = True
                    End If
                Else
                    existePK = True
                    Reader.Close()
                End If
                If existePK = True Then
                    comm.CommandText = "ALTER TABLE [" & Comunes & "].dbo.EWPrestaShopTextos ADD CONSTRAINT " & pkAEliminar & " PRIMARY KEY (NumTienda,Id)"
                    myLog(comm.CommandText, True, True)
                    comm.ExecuteNonQuery()
                End If


                ' Adds tarifa to ofertas. Because it sits inside the key block's handler, it is
                ' skipped when any key change above throws.
                comm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='ofertas' and column_name='tarifa') alter table [" & Gestion & "].[dbo].[ofertas] add tarifa char(2) COLLATE Modern_Spanish_CS_AI default '' null"
                comm.ExecuteNonQuery()

            Catch ex As Exception
                myLog(ex.ToString, True, True)

            End Try
            If modoConsola = False Then Form_espere.TextBox1.Text = "comprobando familias..."

            ' A second connection and command carry the data repairs and the large back-fills
            ' below, which can run far longer than the first command's default timeout.
            Dim conn2 As New SqlConnection()
            Dim cmd As New SqlCommand

            Try

                ' CommandTimeout is in seconds, so 12000 allows each statement up to 200 minutes.
                cmd.CommandTimeout = 12000

                If conn2.State = ConnectionState.Open Then
                    conn2.Close()
                End If

                ' Same server, database and credentials as the first connection.
                conn2.ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
                conn2.Open()


                '------------------------------------------------------ PROBLEMAS CON BBDDs DE EUROWIN QUE SE SEEN ALTERADAS 14-10-2020---------------------------------
                cmd.Connection = conn2
                ' Makes sure a default family, subfamily and brand exist, each inserted only when
                ' missing. Each code is the configured prefix cut to that level's code length; for
                ' example, prefix 'ZZZZZ' with a family length of 3 gives 'ZZZ'. The family row
                ' also gets the accounts CtaCompra and CtaVenta.
                cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.familias where codigo='" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "') insert into [" & Gestion & "].dbo.familias (codigo,nombre,cta_compra,cta_venta) values ('" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia) & "','Varios','" & CtaCompra & "','" & CtaVenta & "')"
                myLog(cmd.CommandText, True, True)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.subfam where codigo='" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia) & "') insert into [" & Gestion & "].dbo.subfam (codigo,nombre) values ('" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia) & "','Varios')"
                myLog(cmd.CommandText, True, True)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.marcas where codigo='" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca) & "') insert into [" & Gestion & "].dbo.marcas (codigo,nombre) values ('" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca) & "','No definida')"
                myLog(cmd.CommandText, True, True)
                cmd.ExecuteNonQuery()
                ' Articles with a blank subfamily are pointed at the default subfamily created
                ' just above, so they refer to a code that now exists in subfam. Blank families
                ' and brands are left as they are.
                cmd.CommandText = "update [" & Gestion & "].dbo.articulo set subfamilia='" & Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia) & "' where rtrim(subfamilia)=''"
                cmd.ExecuteNonQuery()
                ' Any brand, family or subfamily code used by an article but missing from its
                ' master table is inserted with the code as its name. group by gives one row per
                ' code, so a code is not inserted twice, and blank codes are skipped. For example,
                ' two articles with marca 'X1' and no 'X1' in marcas give one marcas row
                ' ('X1','X1').
                cmd.CommandText = "insert into [" & Gestion & "].dbo.marcas (codigo,nombre) select marca as codigo,marca as nombre from [" & Gestion & "].dbo.articulo where rtrim(marca)<>'' and marca not in (select codigo from [" & Gestion & "].dbo.marcas) group by marca"
                myLog(cmd.CommandText, True, True)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "insert into [" & Gestion & "].dbo.familias (codigo,nombre,cta_compra,cta_venta) select familia as codigo,familia as nombre,'" & CtaCompra & "','" & CtaVenta & "' from [" & Gestion & "].dbo.articulo where rtrim(familia)<>'' and familia not in (select codigo from [" & Gestion & "].dbo.familias) group by familia"
                myLog(cmd.CommandText, True, True)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "insert into [" & Gestion & "].dbo.subfam (codigo,nombre) select subfamilia as codigo,subfamilia as nombre from [" & Gestion & "].dbo.articulo where rtrim(subfamilia)<>'' and subfamilia not in (select codigo from [" & Gestion & "].dbo.subfam) group by subfamilia"
                myLog(cmd.CommandText, True, True)
                cmd.ExecuteNonQuery()
                '------------------------------------------------------ FIN PROBLEMAS CON BBDDs DE EUROWIN QUE SE SEEN ALTERADAS 14-10-2020---------------------------------

            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try

            If modoConsola = False Then Form_espere.TextBox1.Text = "Campos adicionales."

            'campos adicionales:
            Try
                ' ComboBox30 at index 2 skips this whole block, leaving mcampos and multicam
                ' untouched. Otherwise each article extra field in mcampos is created or removed
                ' according to the settings. A field is inserted only when its code is missing and
                ' is deleted through execERP when its option turns it off.
                If Form1.ComboBox30.SelectedIndex <> 2 Then

                    myLog(Now & " Creando campo adicional", True, True)
                    ' OpcPublicar equal to the exact text 'True' removes field '###'. Any other
                    ' value keeps the field, with its name chosen by PorDefectoNoPublicar.
                    If RecuperarValoresConfiguracion("OpcPublicar", False).ToString <> "True" Then
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='###') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('###','No publicar Prestashop',1,1,'L',1,0)"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                        ' Only the display name differs between the two modes: the code '###',
                        ' type 'L' and length 1 stay the same, and existing multicam values are
                        ' not rewritten.
                        If RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True" Then
                            cmd.CommandText = "update [" & Gestion & "].dbo.mcampos set nombre='Publicar en Prestashop' where codigo='###'"
                            myLog(cmd.CommandText, True, True)
                            cmd.ExecuteNonQuery()
                        Else
                            cmd.CommandText = "update [" & Gestion & "].dbo.mcampos set nombre='No publicar Prestashop' where codigo='###'"
                            myLog(cmd.CommandText, True, True)
                            cmd.ExecuteNonQuery()
                        End If
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='###' ", 4)
                    End If
                    ' For '##$', '#@#', '##@' and '#A0' to '#A4', an unchecked box creates the
                    ' field and a checked box deletes it. '@#@' and '#@@' are created on every
                    ' pass through this block.
                    If Form1.CheckBox45.Checked = False Then
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='##$') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('##$','No Venta Prestashop',1,1,'L',1,0)"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='##$' ", 4)
                    End If
                    cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='@#@') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('@#@','Destacado Prestashop',1,1,'L',1,0)"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    If Form1.CheckBox39.Checked = False Then
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#@#') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#@#','Txt Si  Disponible',1,1,'C',50,0)"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#@#' ", 4)
                    End If
                    If Form1.CheckBox27.Checked = False Then
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='##@') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('##@','Txt No Disponible',1,1,'C',50,0)"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='##@' ", 4)
                    End If
                    cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#@@') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#@@','Peso Prestashop',1,1,'C',20,0)"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    If Form1.CheckBox40.Checked = False Then
                        ' For '#A0' to '#A4', the else branch also resets longitud on an existing
                        ' field; for example, a '#A0' row with length 50 is set to 128.
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A0') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A0','Meta Título',1,1,'C',128,0) else update [" & Gestion & "].dbo.mcampos set longitud=128 where codigo='#A0'"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A0' ", 4)
                    End If
                    If Form1.CheckBox42.Checked = False Then
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A1') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A1','Meta Keywords',1,1,'C',254,0) else update [" & Gestion & "].dbo.mcampos set longitud=254 where codigo='#A1'"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A1' ", 4)
                    End If
                    If Form1.CheckBox41.Checked = False Then
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A2') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A2','Meta Description',1,1,'C',254,0) else update [" & Gestion & "].dbo.mcampos set longitud=254 where codigo='#A2'"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A2' ", 4)
                    End If

                    If Form1.CheckBox73.Checked = False Then
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A3') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A3','Nombre Web',1,1,'C',254,0) else update [" & Gestion & "].dbo.mcampos set longitud=254 where codigo='#A3'"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A3' ", 4)
                    End If
                    If Form1.CheckBox76.Checked = False Then
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A4') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A4','Incremento Portes',1,1,'C',20,0) else update [" & Gestion & "].dbo.mcampos set longitud=20 where codigo='#A4'"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A4' ", 4)
                    End If

                    ' '#A5' works the other way round from the boxes above: it exists only while
                    ' CheckBox77 is checked.
                    If (Form1.CheckBox77.Checked) Then
                        cmd.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A5') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A5','Artículo Montaje',1,1,'L',1,0)"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                    Else
                        execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A5' ", 4)
                    End If

                    ' After fields are removed, multicam rows whose campo no longer exists in
                    ' mcampos are deleted, but only when their valor is blank; rows holding data
                    ' stay.
                    execERP("delete  from [" & Gestion & "].dbo.multicam where campo Not in (select codigo from [" & Gestion & "].dbo.mcampos) And rtrim(ltrim(valor)) = ''", 4)

                End If
            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try

            If modoConsola = False Then Form_espere.TextBox1.Text = "Campos adicionales..."


            ' The widths of articulo.codigo and multicam.codigo are read from the result schema of
            ' queries whose WHERE 1=2 returns no rows, so only metadata is fetched. ColumnSize is
            ' the declared size; for example, char(28) gives 28. These reads sit outside the inner
            ' handlers, so a failure here goes to the outer handler and the marker is not written.
            Dim ds As DataTable
            Dim da3 As DataRow()
            Dim tam1 As Integer
            Dim tam2 As Integer
            cmd.CommandText = "select t1.codigo from [" & Gestion & "].dbo.articulo t1 where 1=2"
            Reader2 = cmd.ExecuteReader
            ds = Reader2.GetSchemaTable
            da3 = ds.Select("ColumnName='codigo'")
            tam1 = da3(0)("ColumnSize")
            Reader2.Close()
            cmd.CommandText = "select t1.codigo from [" & Gestion & "].dbo.multicam t1 where 1=2"
            Reader2 = cmd.ExecuteReader
            ds = Reader2.GetSchemaTable
            da3 = ds.Select("ColumnName='codigo'")
            tam2 = da3(0)("ColumnSize")
            Reader2.Close()
            Try

                ' multicam is rebuilt when its codigo is narrower than articulo.codigo or when
                ' AnchoMaximoValorMulticam is below 254; for example, an article code of 28
                ' against a multicam code of 20 triggers it. The primary key and the five indexes
                ' are dropped first, because SQL Server refuses to alter a column that a key or
                ' index uses. They are recreated afterwards with the same names and columns.
                If tam1 > tam2 Or AnchoMaximoValorMulticam < 254 Then
                    ' The key name follows the pattern pk__<Gestion>__multicam__ficcodcam, so a
                    ' Gestion database named DB01 gives pk__DB01__multicam__ficcodcam. Each drop
                    ' is guarded by a sys.indexes lookup, so a missing index is skipped.
                    cmd.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'pk__" & Gestion & "__multicam__ficcodcam') ALTER TABLE [" & Gestion & "].[dbo].[multicam] DROP CONSTRAINT [pk__" & Gestion & "__multicam__ficcodcam]"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'campo') DROP INDEX [campo] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'codigo') DROP INDEX [codigo] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'fcvalor') DROP INDEX [fcvalor] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'campcod') DROP INDEX [campcod] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'primary2') DROP INDEX [primary2] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    ' multicam.codigo is only widened when tam1 is over tam2. Otherwise only
                    ' valor changes before the indexes come back.
                    If tam1 > tam2 Then
                        myLog(cmd.CommandText, True, True)
                        ' codigo takes the article code width, for example char(28), and stays NOT
                        ' NULL so it can be part of the primary key again.
                        cmd.CommandText = "alter table [" & Gestion & "].dbo.multicam ALTER column [CODIGO] [char](" & tam1 & ") COLLATE Modern_Spanish_CS_AI NOT NULL"
                        cmd.ExecuteNonQuery()
                    End If
                    ' valor is set to char(254) NULL on every pass through this block, whichever
                    ' condition triggered it.
                    cmd.CommandText = "alter table [" & Gestion & "].dbo.multicam ALTER column [valor] [char](254) COLLATE Modern_Spanish_CS_AI NULL"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()

                    If modoConsola = False Then Form_espere.TextBox1.Text = "creamos indices..."
                    ' Indexes go on the eurowini filegroup and the clustered key on eurowind. If
                    ' the Gestion database lacks either filegroup, the statement fails and the
                    ' handler logs it; multicam is then left without the indexes not yet
                    ' recreated, until a later pass through this block.
                    cmd.CommandText = "CREATE NONCLUSTERED INDEX [campo] ON [" & Gestion & "].[dbo].[multicam] ( [CAMPO] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "CREATE NONCLUSTERED INDEX [codigo] ON [" & Gestion & "].[dbo].[multicam] ( [CODIGO] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "CREATE NONCLUSTERED INDEX [fcvalor] ON [" & Gestion & "].[dbo].[multicam] ( [fichero] ASC,[campo] ASC,[valor] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "CREATE NONCLUSTERED INDEX [campcod] ON [" & Gestion & "].[dbo].[multicam] ( [CODIGO] ASC,[campo] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "CREATE NONCLUSTERED INDEX [primary2] ON [" & Gestion & "].[dbo].[multicam] ( [fichero] ASC,[CODIGO] ASC,[campo] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                    ' The clustered key (FICHERO, CODIGO, CAMPO) is added last; it fails if
                    ' multicam holds duplicate triples.
                    cmd.CommandText = "ALTER TABLE [" & Gestion & "].[dbo].[multicam] ADD  CONSTRAINT [pk__" & Gestion & "__multicam__ficcodcam] PRIMARY KEY CLUSTERED ([FICHERO] ASC,[CODIGO] ASC,[CAMPO] ASC)WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowind]"
                    myLog(cmd.CommandText, True, True)
                    cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try

            Try
                ' Counts back-fill batches for the progress text and the log.
                Dim contador As Single = 0
                cmd.CommandText = "select count(*) as contador from [" & Gestion & "].dbo.articulo"
                myLog(cmd.CommandText, True, True)
                Reader2 = cmd.ExecuteReader
                If Reader2.Read Then
                    ' The multicam back-fill runs only when articulo has rows; with none, the
                    ' reader is closed and the block ends.
                    If Reader2("contador") > 0 Then

                        Reader2.Close()
                        ' Rows with a NULL codigo are removed from articulo, mcampos and multicam
                        ' before the joins below, which compare trimmed codes. The isnull test
                        ' also matches a row that stores the text '########'.
                        cmd.CommandText = "delete from [" & Gestion & "].dbo.articulo where isnull(codigo,'########')='########'"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "delete from [" & Gestion & "].dbo.mcampos where isnull(codigo,'########')='########'"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "delete from [" & Gestion & "].dbo.multicam where isnull(codigo,'########')='########'"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()

                        ' Probe for remaining work. The right join on 1=1 pairs every article with
                        ' every mcampos field, and the left join to multicam keeps only pairs with
                        ' no multicam row. Only article fields (articulo=1) with the listed codes
                        ' count. TOP 1 keeps the probe cheap: any row means at least one pair is
                        ' still missing.
                        cmd.CommandText = "select TOP 1 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t2.codigo in ('###','##$','@#@','#@#','##@','#@@','#A0','#A1','#A2','#A3','#A4','#A5','#A6') "
                        myLog(cmd.CommandText, True, True)
                        Reader2 = cmd.ExecuteReader
                        ' Probe, insert, probe again. Each pass closes the probe reader, inserts
                        ' up to 10000 missing pairs with an empty valor, and probes again; the
                        ' loop ends when the probe finds nothing. For example, 25000 articles with
                        ' 12 missing fields each make 300000 pairs, filled in 30 passes.
                        Do While Reader2.Read
                            contador = contador + 1
                            If modoConsola = False Then Form_espere.TextBox1.Text = "Creando campos adicionales: " & contador
                            myLog(Now & " Añadiendo bloque: " & contador, True, True)
                            ' The reader must be closed before the insert runs on the same
                            ' connection.
                            Reader2.Close()
                            ' The insert uses the same joins and filters as the probe, so each
                            ' pass fills pairs the probe saw as missing, and the number of missing
                            ' pairs drops by up to 10000.
                            cmd.CommandText = "insert into [" & Gestion & "].dbo.multicam (fichero,codigo,campo,valor) select TOP 10000 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t2.codigo in ('###','##$','@#@','#@#','##@','#@@','#A0','#A1','#A2','#A3','#A4','#A5','#A6') "

                            myLog(cmd.CommandText, True, True)
                            cmd.ExecuteNonQuery()
                            cmd.CommandText = "select TOP 1 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t2.codigo in ('###','##$','@#@','#@#','##@','#@@','#A0','#A1','#A2','#A3','#A4','#A5','#A6') "
                            myLog(cmd.CommandText, True, True)
                            Reader2 = cmd.ExecuteReader
                        Loop
                        Reader2.Close()
                        ' Any remaining NULL valor is set to '', so multicam values read as blank
                        ' text rather than NULL.
                        cmd.CommandText = "update [" & Gestion & "].dbo.multicam set valor='' where isnull(valor,'########')='########'"
                        myLog(cmd.CommandText, True, True)
                        cmd.ExecuteNonQuery()
                        If modoConsola = False Then Form_espere.TextBox1.Text = "Espere..."
                    Else
                        Reader2.Close()
                    End If
                Else
                    Reader2.Close()
                End If

            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try

            Try

                ' Same probe-and-batch pattern for prices. Every article is paired with every
                ' tariff, and each pair with no pvp row gets one with pvp and pvpiva at 0, up to
                ' 5000 per pass. For example, 1000 articles and 3 tariffs with no prices make 3000
                ' pairs, filled in a single pass, after which the probe returns no row.
                cmd.CommandText = "select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
                Reader2 = cmd.ExecuteReader
                Do While Reader2.Read
                    Reader2.Close()
                    cmd.CommandText = "insert into [" & Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select top 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
                    Reader2 = cmd.ExecuteReader
                Loop
                Reader2.Close()

            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try

            Try
                ' Internet flags on familias, subfam, marcas and mcampos, Fecha on d_pedive and
                ' puntos on articulo are added only where missing. These statements write no log
                ' line.
                myLog(Now & " Creando campos 'internet'", True, True)
                cmd.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='familias' and column_name='Internet') alter table [" & Gestion & "].[dbo].familias add Internet bit default 0 null"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='subfam' and column_name='Internet') alter table [" & Gestion & "].[dbo].subfam add Internet bit default 0 null"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='marcas' and column_name='Internet') alter table [" & Gestion & "].[dbo].marcas add Internet bit default 0 null"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='mcampos' and column_name='Internet') alter table [" & Gestion & "].[dbo].mcampos add Internet bit default 0 null"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='d_pedive' and column_name='Fecha') alter table [" & Gestion & "].[dbo].d_pedive add Fecha [smalldatetime] NULL"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='puntos') alter table [" & Gestion & "].[dbo].articulo add puntos numeric(20,4) default 0 null"
                cmd.ExecuteNonQuery()
                ' modCol is called with the table EWPrestaShopCategorias, the column menu and the
                ' definition bit default 0 not null.
                modCol("EWPrestaShopCategorias", "menu", " bit default 0 not null ", "")


            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try


            ' The command and reader references are released before the second connection is
            ' closed.
            Reader2 = Nothing
            cmd = Nothing
            cmd = Nothing
            Reader2 = Nothing
            ' Only conn2 is closed here; the first connection is closed after the outer handler.
            conn2.Close()

            ' The marker is written once the schema work has run to here. A run that stops
            ' earlier leaves it as it was, so the next call runs it again. If the write throws,
            ' the error is logged.
            My.Computer.FileSystem.WriteAllText(carpeta, version, False)
        Catch ex As Exception
            myLog(ex.ToString, True, True)
        End Try
        ' Closing here covers both the normal path and a logged failure. The two early returns
        ' above leave before this point, so on those calls neither the close nor the Amazon step
        ' runs.
        conn.Close()
        ' The Amazon tables (filters, Rainforest data, products) of Comunes.
        ErpToAmazon.crearTaulesAmazon()


    End Sub


End Class
