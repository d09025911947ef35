' Brings the SQL Server databases named by Comunes, Gestion and MultiIdi up to the tables,
' columns, primary keys and indexes the rest of the program reads, then seeds default master rows,
' extra-field definitions, per-article extra-field rows and price rows. A control file on the home
' drive stores the assembly version of the last run, and the whole job is skipped when that text
' matches and force is False. Work goes through two connections, cnex and cn_Obnovo, both opened
' on the Comunes catalog, plus execERP for a few statements; Gestion, Comunes, MultiIdi, Instancia
' and the Form1 controls are shared state read throughout. Steps run in a fixed order, because
' data fixes must precede NOT NULL changes and key rebuilds, and most groups sit in their own Try
' so a failure is logged and later groups still run. The control file is rewritten only when the
' main sequence reaches its end, so an interrupted run repeats on the next call.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports MetroFramework
Imports System.Text.RegularExpressions
Imports System.Math
Partial Public Class connect_Obnovo_middleDB
    Inherits Connect_ERP_BBDD



    ''' <summary>
    ''' Builds or updates every structure in one pass and returns nothing; all outcomes are visible
    ''' only in the databases, the log and the control file. Passing force as True bypasses the
    ''' version check, so the whole sequence runs even when the control file already holds the
    ''' current version text. Nearly every statement is written as an existence check followed by a
    ''' create or alter, so running the method twice leaves the same result as running it once.
    ''' </summary>
    Public Sub crearEstructuras(Optional force As Boolean = False)
        Dim carpetaWindows As String = Environ("homedrive")
        ' Control file holding the version text of the last run, e.g.
        ' C:\Obnovo\crearestructuras.control when HOMEDRIVE is C:.
        Dim ficheroControlVersionCrearEstructuras As String = carpetaWindows & "\Obnovo\crearestructuras.control"

        ' Stays as initialised if reading the assembly version throws, and that same value is then
        ' logged and written to the control file at the end of the run.
        Dim txtversionCE As String = ""

        ' Outer guard: any exception not caught by an inner block is logged as a general error and
        ' the method returns normally, so callers never see an exception from this method.
        Try


            ' Declared here but only assigned once the Gestion values are known; it is closed
            ' after the main inner Try, whether or not that Try completed.
            Dim cnex As SqlConnection
            Try
                ' Rows where TitulosListado is null end up as 1, since isnull maps null to 1 and
                ' the filter then matches; rows already 1 are rewritten unchanged. The next
                ' statement does the same for tipoarchivo with 0. These run through execERP before
                ' any table check, so on a database where EwPrestashopListado doesn't exist yet
                ' the statement fails, is logged, and the run continues.
                execERP("UPDATE [" + Comunes + "].dbo.EwPrestashopListado set TitulosListado=1 where isnull(TitulosListado,1)=1", 4)
                execERP("UPDATE [" + Comunes + "].dbo.EwPrestashopListado set tipoarchivo=0 where isnull(tipoarchivo,0)=0", 4)
            Catch ex As Exception
                myLog("Error Actualizando campo EwPrestashopListado para evitar nulos" & ex.ToString, True, True)
            End Try

            Try
                ' Tables with the older hyphenated names are renamed before any creation check
                ' runs. The CREATE TABLE statements further down fire only when the new name is
                ' absent, so renaming first keeps the existing rows in the renamed table instead
                ' of leaving them behind while an empty table is created under the new name.
                execERP("if exists (Select table_name from Information_Schema.tables where table_name='EW-PrestaShop') exec sp_rename [EW-PrestaShop], [EWPrestaShop]", 4)
                execERP("if exists (Select table_name from Information_Schema.tables where table_name='EW-PrestaShop_Categorias') exec sp_rename [EW-PrestaShop_Categorias], [EWPrestaShopCategorias]", 4)
                execERP("if exists (Select table_name from Information_Schema.tables where table_name='EW-PrestaShop_MultAsign') exec sp_rename [EW-PrestaShop_MultAsign], [EWPrestaShopMultAsign]", 4)
            Catch ex As Exception
                myLog("error crearEstrucutras: corrige tablas antiguas." & ex.ToString, True, True)
            End Try
            '//GUARDAR VERSION CREARESTRUCTURAS.VB PARA COMPARAR LUEGO
            Try
                Dim Mayor As String = Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major
                Dim Minor As String = Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor
                Dim Build As String = Reflection.Assembly.GetExecutingAssembly().GetName().Version.Build
                Dim Revision As String = Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision
                txtversionCE = "Obnovo - " & Mayor & "." & Minor & "." & Build & "." & Revision

                ' The run is skipped only when force is False, the \Obnovo folder exists on the
                ' home drive, and the control file holds exactly the current version text.
                If force = False And My.Computer.FileSystem.DirectoryExists(Environ("homedrive") & "\Obnovo") Then
                    If My.Computer.FileSystem.FileExists(ficheroControlVersionCrearEstructuras) Then
                        ' ReadAllText returns the whole file, so the comparison is exact: a
                        ' trailing newline or any extra character in the file makes it differ and
                        ' the structures run again.
                        If My.Computer.FileSystem.ReadAllText(ficheroControlVersionCrearEstructuras) = txtversionCE Then
                            Exit Sub
                        End If
                    End If
                End If

            Catch ex As Exception
                ' A failure while reading the version or the file is only logged; execution falls
                ' through and the structures are rebuilt rather than skipped.
                Module_CommonFunctions.myLog(ex.ToString, True, True)
            End Try
            ' Reached on a forced run, when the folder or control file is missing, when the stored
            ' text differs, or after an error in the check above.
            myLog("no se encuentra " & ficheroControlVersionCrearEstructuras & " o la version no es la " & txtversionCE & ".Ejecutamos CrearEstructuras", True, True)
            ' Form_espere is touched only outside console mode; the same guard precedes every
            ' progress message in this method.
            If modoConsola = False Then Form_espere.TextBox1.Text = "Inicio estructuras..."

            ' Gestion, Lotes, MultiIdi and Ejercicio are shared fields used by the rest of this
            ' method; when Gestion has not been loaded yet they are filled from myERP before any
            ' database work starts.
            If IsNothing(Gestion) Then

                Try

                    If IsNothing(Gestion) Or Gestion = "" Or IsNothing(MultiIdi) Or IsNothing(Lotes) Then
                        Dim Empresa As String = RecuperarValoresConfiguracion("GrupoEmpresa", False)
                        Ejercicio = myERP.recuperarEjercicio()
                        Gestion = myERP.recuperarGestion()
                        Lotes = myERP.recuperarLotes()
                        MultiIdi = myERP.recuperarMultiIdi()
                    End If
                Catch ex As Exception
                    Module_CommonFunctions.myLog("Error estableciendo variables Gestion en crearEstructuras " & ex.ToString, True, True)
                    ' If loading these values throws, the method stops before opening any
                    ' connection, and the control file keeps its old contents, so the next call
                    ' tries again.
                    Exit Sub
                End Try
            End If

            ' SQL authentication against Instancia with Comunes as the initial catalog. Statements
            ' below that name a table or Information_Schema without a database prefix therefore
            ' act on Comunes, while objects in Gestion and MultiIdi are reached through bracketed
            ' three-part names built from those fields.
            cnex = New SqlClient.SqlConnection With {.ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"}
            Try
                cnex.Open()
                ' Article, family, subfamily, brand and carac rows whose name is empty or only
                ' spaces get their code as name. rtrim of a null name is null, so null names are
                ' not matched and stay null.
                Dim cmdTemp As New SqlClient.SqlCommand With {.Connection = cnex, .CommandText = "update [" + Gestion + "].dbo.articulo set nombre=codigo where rtrim(nombre)=''"}
                With cmdTemp
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "update [" + Gestion + "].dbo.familias set nombre=codigo where rtrim(nombre)=''"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "update [" + Gestion + "].dbo.subfam set nombre=codigo where rtrim(nombre)=''"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "update [" + Gestion + "].dbo.marcas set nombre=codigo where rtrim(nombre)=''"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "update [" + Gestion + "].dbo.carac set nombre=codigo where rtrim(nombre)=''"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    If modoConsola = False Then Form_espere.TextBox1.Text = "tablas..."
                    ' Changing one of these CREATE TABLE definitions only affects databases where
                    ' the table does not exist yet; existing tables change only through the
                    ' separate IF NOT EXISTS column additions and the key rebuilds further down,
                    ' so a new column needs one of those statements as well.
                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShop') CREATE TABLE [EWPrestaShop] ([Configuracion] VARCHAR(254) NOT NULL primary key,[valor] VARCHAR(254) NOT NULL,NumTienda [integer] default 0 null)"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    Try
                        ' The key is dropped first because SQL Server refuses ALTER COLUMN on a
                        ' column that belongs to a primary key; pk_Tienda_Config is rebuilt on
                        ' (NumTienda, Configuracion) in the key block further down. OBJECT_ID
                        ' resolves in Comunes, the connection's catalog.
                        .CommandText = " IF (OBJECT_ID('dbo.[pk_Tienda_Config]') IS NOT NULL)    ALTER TABLE [dbo].[EWPrestaShop] DROP CONSTRAINT [pk_Tienda_Config]   "
                        myLog(.CommandText, True, True)
                        .ExecuteNonQuery()

                        .CommandText = "ALTER TABLE [" + Comunes + "].[dbo].EWPrestaShop ALTER COLUMN [valor] VARCHAR (254) not null"
                        myLog(.CommandText, True, True)
                        .ExecuteNonQuery()
                        ' Narrows Configuracion to varchar(50); if any stored value is longer the
                        ' statement fails, the Catch below logs it, and the NumTienda addition
                        ' that follows in this same Try is not reached on this pass.
                        .CommandText = "alter table [" + Comunes + "].[dbo].[EWPrestaShop] alter column [Configuracion] [varchar](50) not null"
                        myLog(.CommandText, True, True)
                        .ExecuteNonQuery()
                        .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShop' and column_name='NumTienda') alter table [" + Comunes + "].[dbo].[EWPrestaShop] add NumTienda [integer] default 0 null"
                        myLog(.CommandText, True, True)
                        .ExecuteNonQuery()
                    Catch ex As Exception
                        myLog("Error expanding column configuracion de la taula EWPrestaShop" & ex.ToString, True, True)
                    End Try


                    ' A fresh categories table already has most category columns, but Position,
                    ' nleft, nright, active, the Meta columns, the second ordering columns and
                    ' NumTienda come only from the additions below. seleccionado is NOT NULL with
                    ' no default, so every insert must supply it.
                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopCategorias') CREATE TABLE [EWPrestaShopCategorias] ([Id] [integer] NOT NULL primary key,[Padre] [integer] NOT NULL,[Nombre] [char](128) NOT NULL,[Descripcion] text default '' null,[FamiliaEw] [char](18),[SubFamiliaEw] [char](18),[MarcaEw] [char](18),[CaracEw] [char](18),[AdicionalesEW] [varchar](1500),[PrecioDesde] [numeric](15, 6) NULL DEFAULT ((0)),[PrecioHasta] [numeric](15, 6) NULL DEFAULT ((0)),[imagen] [char](150),seleccionado [integer] NOT NULL,[Peso] [numeric](15, 6) NULL DEFAULT ((0)),Inactiva bit default 0 null,OrdenProductos [integer] default 0 null,OrdenProdAscDes [integer] default 0 null,OrdenProdCampoAdi char(3) default '' null,ExcluirGrupos char(128) default '' null)"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    ' Every column in a SQL Server primary key is implicitly NOT NULL, so the four
                    ' char columns here cannot hold null. The key block below replaces this key
                    ' with pk_Tienda_IdFamSubMarCar once NumTienda has been added.
                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopMultAsign') CREATE TABLE [EWPrestaShopMultAsign] ([Id] [integer] NOT NULL,[FamiliaEw] [char](18),[SubFamiliaEw] [char](18),[MarcaEw] [char](18),[CaracEw] [char](18),Seleccionado [integer] NOT NULL, CONSTRAINT [PK_EW-PrestaShop_MultAsign] PRIMARY KEY CLUSTERED ([Id] ASC,[FamiliaEw] ASC,[SubFamiliaEw] ASC,[MarcaEw] ASC,[CaracEw] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    ' EWPrestaShopCatArt carries NumTienda in its key from creation and is left
                    ' out of the key rebuild block, so the name given here stays.
                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopCatArt') CREATE TABLE [EWPrestaShopCatArt] ([Id] [integer] NOT NULL,[Articulo] [char](28),[NumTienda] [int] NOT NULL,Seleccionado [integer] NOT NULL, CONSTRAINT [PK_EW-PrestaShop_CatArt] PRIMARY KEY CLUSTERED ([Id] ASC,[Articulo] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    ' The key created here, (Id, Idioma, NumTienda), is later swapped for
                    ' pk_Tienda_CatIdiomaTienda on (NumTienda, Id, Idioma) because the key block
                    ' compares names only.
                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopCatIdioma') CREATE TABLE [EWPrestaShopCatIdioma] ([Id] [integer] NOT NULL,[Idioma] [char](3),[NumTienda] [int] NOT NULL,[Nombre] [char](250),[Descripcion] text default '',[MetaTitulo] [char](128),[MetaKeywords] [char](254),[MetaDescripcion] [char](254),Seleccionado [integer] NOT NULL, CONSTRAINT [PK_EW-PrestaShop_CatIdioma] PRIMARY KEY CLUSTERED ([Id] ASC,[Idioma] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopTextos') CREATE TABLE EWPrestaShopTextos ([Id] integer not null primary key,[Texto] [char](254) NOT NULL ,[NuevoTexto] [char](254) NOT NULL)"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    ' EWPrestaShopAdiIdioma is keyed on field, language, other field and
                    ' NumTienda, so one translation row can exist per combination for each store
                    ' number.
                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopAdiIdioma') CREATE TABLE [EWPrestaShopAdiIdioma] ([Campo] [char](3),[Idioma] [char](3),[OtroCampo] [char](3),[Traduccion] char(50) default '' null,[NumTienda] [int] NOT NULL,[existe] integer default 0 null, CONSTRAINT [PK_EW-PrestaShop_AdiIdioma] PRIMARY KEY CLUSTERED ([Campo] ASC,[Idioma] ASC,[OtroCampo] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EwPrestashopCron') CREATE TABLE [EwPrestashopCron] ([Id] [integer] NOT NULL,[Nombre] [char](40) NOT NULL,[tipo] integer NULL DEFAULT ((0)),[momento] integer NULL DEFAULT ((0)),[instruccion] [varchar](1000) default '',[NumTienda] [int] NOT NULL,[existe] [int] NOT NULL,  CONSTRAINT [PK_EW-PrestaShop_cron] PRIMARY KEY CLUSTERED ([id] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    ' The TitulosListado and tipoarchivo additions that follow bring older copies
                    ' of this table up to the same shape; on a table just created here they find
                    ' the columns already present and do nothing.
                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EwPrestashopListado') CREATE TABLE [EwPrestashopListado] ([Id] [integer] NOT NULL,[Nombre] [char](40) NOT NULL,[tipo] integer NULL DEFAULT ((0)),[tipoarchivo] integer NULL DEFAULT ((0)),[momento] integer NULL DEFAULT ((0)),[Direccion] [char](254) NOT NULL,[Usuario] [char](100) NOT NULL,[Contrasena] [char](100) NOT NULL,[instruccion] text default '',[TitulosListado] bit default 1 null,[NumTienda] [int] NOT NULL,[existe] [int] NOT NULL,  CONSTRAINT [PK_EW-PrestaShop_Listado] PRIMARY KEY CLUSTERED ([id] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EwPrestashopListado' and column_name='TitulosListado') alter table [" + Comunes + "].[dbo].EwPrestashopListado add [TitulosListado] bit default 1 null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EwPrestashopListado' and column_name='tipoarchivo') alter table [" + Comunes + "].[dbo].EwPrestashopListado add [tipoarchivo] integer NULL DEFAULT ((0))"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    ' The Icecat tables use Modern_Spanish_CS_AI, so comparisons on their char
                    ' columns are case-sensitive and accent-insensitive. None of them gets later
                    ' column additions, so they keep whatever definition they were first created
                    ' with.
                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatCategories') CREATE TABLE [dbo].[IcecatCategories]([ID] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[ParentCategory] [int] NULL,[LowPic] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Description] [text] COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatCategories] PRIMARY KEY CLUSTERED([ID] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatCategoryFeature') CREATE TABLE [dbo].[IcecatCategoryFeature]([CategoryFeature_ID] [int] NOT NULL,[CategoryFeatureGroup_ID] [int] NOT NULL,[ID] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[ID_Medida] [int] NULL,[Sign] [char](30) COLLATE Modern_Spanish_CS_AI NULL,[Activo] [bit] NULL,CONSTRAINT [PK_IcecatCategoryFeature] PRIMARY KEY CLUSTERED([CategoryFeature_ID] ASC,[CategoryFeatureGroup_ID] ASC,[ID] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY])ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatCategoryFeatureGroup') CREATE TABLE [dbo].[IcecatCategoryFeatureGroup]([CategoryFeatureGroup_id] [int] NOT NULL,[Category_Id] [int] NOT NULL,[FeatureGroup_id] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[LowPic] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatCategoryFeaturesList_1] PRIMARY KEY CLUSTERED([CategoryFeatureGroup_id] ASC,[Category_Id] ASC,[FeatureGroup_id] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatRestrictedValue') CREATE TABLE [dbo].[IcecatRestrictedValue]([ID] [int] NOT NULL,[RestrictedValue] [char](254) COLLATE Modern_Spanish_CS_AI NOT NULL,[Presta_ID] [int] NULL,[Imagen] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Activo] [bit] NULL,CONSTRAINT [PK_IcecatRestrictedValue] PRIMARY KEY CLUSTERED([ID] ASC,[RestrictedValue] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatFeatureGroup') CREATE TABLE [dbo].[IcecatFeatureGroup]([FeatureGroup_Id] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatFeatureGroup] PRIMARY KEY CLUSTERED ([FeatureGroup_Id] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatFeature') CREATE TABLE [dbo].[IcecatFeature]([Feature_Id] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatFeature] PRIMARY KEY CLUSTERED([Feature_Id] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatProduct') CREATE TABLE [dbo].[IcecatProduct]([Id_product] [int] NOT NULL,[Category] [int] NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Prod_id] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Title] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Supplier] [int] NULL,[ShortSummaryDescription] [text] COLLATE Modern_Spanish_CS_AI NULL,[LongSummaryDescription] [text] COLLATE Modern_Spanish_CS_AI NULL,[ReleaseDate] [smalldatetime] NULL,[EAN] [char](50) COLLATE Modern_Spanish_CS_AI NULL,[HighPic] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatProduct] PRIMARY KEY CLUSTERED([Id_product] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatProductFeatures') CREATE TABLE [dbo].[IcecatProductFeatures]([Id_product] [int] NOT NULL,[CategoryFeature_ID] [int] NOT NULL,[CategoryFeatureGroup_ID] [int] NOT NULL,[Feature_ID] [int] NOT NULL,[Value] [char](500) COLLATE Modern_Spanish_CS_AI NULL,[Presentation_Value] [char](500) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatProductFeatures] PRIMARY KEY CLUSTERED([Id_product] ASC,[CategoryFeature_ID] ASC,[CategoryFeatureGroup_ID] ASC,[Feature_ID] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()

                    ' Each addition checks Comunes' Information_Schema by table and column name
                    ' before altering, so repeat runs skip columns already there. Only some of
                    ' these statements are logged before they execute.
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Peso') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add Peso numeric(15, 6) default 0 null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='caracEW') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add caracEW [char](18) default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Position') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add Position [integer] default 0 null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='nleft') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add nleft [integer] default 0 null"
                    .ExecuteNonQuery()

                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='nright') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add nright [integer] default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='active') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add active [integer] default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='MetaTitulo') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add MetaTitulo char(128) default '' null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='MetaKeywords') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add MetaKeywords char(254) default '' null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='MetaDescripcion') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add MetaDescripcion char(254) default '' null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Descripcion') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add Descripcion text default '' null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Inactiva') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add Inactiva bit default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='ExcluirGrupos') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add ExcluirGrupos char(128) default '' null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopMultAsign' and column_name='Seleccionado') alter table [" + Comunes + "].[dbo].[EWPrestaShopMultAsign] add seleccionado [integer] default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='AdicionalesEW') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add AdicionalesEW varchar(1500) default '' null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='PrecioDesde') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add PrecioDesde numeric(15, 6) default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='PrecioHasta') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add PrecioHasta numeric(15, 6) default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProductos') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add OrdenProductos [integer] default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdAscDes') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add OrdenProdAscDes [integer] default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdCampoAdi') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add OrdenProdCampoAdi char(3) default '' null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProductos2') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add OrdenProductos2 [integer] default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdAscDes2') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add OrdenProdAscDes2 [integer] default 0 null"
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdCampoAdi2') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add OrdenProdCampoAdi2 char(3) default '' null"
                    .ExecuteNonQuery()
                    ' NumTienda is added as a nullable column with default 0; SQL Server leaves
                    ' existing rows null when a nullable column with a default is added, which is
                    ' why the updates below map nulls to 0 before the column is made NOT NULL.
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='NumTienda') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] add NumTienda [integer] default 0 null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopMultAsign' and column_name='NumTienda') alter table [" + Comunes + "].[dbo].[EWPrestaShopMultAsign] add NumTienda [integer] default 0 null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopTextos' and column_name='NumTienda') alter table [" + Comunes + "].[dbo].[EWPrestaShopTextos] add NumTienda [integer] default 0 null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()


                    ' isnull(NumTienda,99999)=99999 matches rows where NumTienda is null and rows
                    ' already holding 99999; a null becomes 99999 in the test and the row is set
                    ' to 0. The same filter repeats for the categories, assignment and texts
                    ' tables.
                    .CommandText = "update [" + Comunes + "].[dbo].[EWPrestaShop] set NumTienda=0 where isnull(NumTienda,99999)=99999"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "update [" + Comunes + "].[dbo].[EWPrestaShopCategorias] set NumTienda=0 where isnull(NumTienda,99999)=99999"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "update [" + Comunes + "].[dbo].[EWPrestaShopMultAsign] set NumTienda=0 where isnull(NumTienda,99999)=99999"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "update [" + Comunes + "].[dbo].[EWPrestaShopTextos] set NumTienda=0 where isnull(NumTienda,99999)=99999"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    ' NOT NULL can be set only after the nulls are gone, and it is also needed
                    ' because the key block below puts NumTienda in primary keys, which SQL Server
                    ' refuses on nullable columns. This statement on EWPrestaShop runs every time;
                    ' the next three run only while the column is still nullable.
                    .CommandText = "alter table [" + Comunes + "].[dbo].[EWPrestaShop] alter column NumTienda [integer] not null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='NumTienda' and is_nullable='YES') alter table [" + Comunes + "].[dbo].[EWPrestaShopCategorias] alter column NumTienda [integer] not null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopMultAsign' and column_name='NumTienda' and is_nullable='YES') alter table [" + Comunes + "].[dbo].[EWPrestaShopMultAsign] alter column NumTienda [integer] not null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopTextos' and column_name='NumTienda' and is_nullable='YES') alter table [" + Comunes + "].[dbo].[EWPrestaShopTextos] alter column NumTienda [integer] not null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()


                    ' From here the additions reach into Gestion: brand photos, language mapping
                    ' columns, and meta, long-text and notes fields on idi_art. colores.imagen is
                    ' the exception and lives in Comunes.
                    .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='marcas' and column_name='foto') alter table [" + Gestion + "].[dbo].marcas add [foto] [char](50) COLLATE Modern_Spanish_CS_AI default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='colores' and column_name='imagen') alter table [" + Comunes + "].[dbo].colores add [imagen] [char](75) COLLATE Modern_Spanish_CS_AI default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='idioma' and column_name='id_lang') alter table [" + Gestion + "].[dbo].[idioma] add id_lang [integer] default 0 null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='idioma' and column_name='name_lang') alter table [" + Gestion + "].[dbo].[idioma] add name_lang char(50) default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopAdiIdioma' and column_name='existe') alter table [" + Comunes + "].[dbo].[EWPrestaShopAdiIdioma] add existe integer default 1 null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopAdiIdioma' and column_name='Traduccion') alter table [" + Comunes + "].[dbo].[EWPrestaShopAdiIdioma] add [Traduccion] char(50) default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    ' Adding a NOT NULL column with a default makes SQL Server fill existing rows
                    ' with that default, here 0, so this addition succeeds on a populated table.
                    .CommandText = "if not exists (Select column_name from [" + Comunes + "].Information_Schema.Columns where table_name='EWPrestaShopAdiIdioma' and column_name='NumTienda') alter table [" + Comunes + "].[dbo].[EWPrestaShopAdiIdioma] add [NumTienda] [int] default 0 NOT NULL"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='idi_art' and column_name='MetaTitulo') alter table [" + Gestion + "].[dbo].[idi_art] add MetaTitulo varchar(1000) default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='idi_art' and column_name='MetaDescription') alter table [" + Gestion + "].[dbo].[idi_art] add MetaDescription varchar(1000) default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='idi_art' and column_name='MetaKeywords') alter table [" + Gestion + "].[dbo].[idi_art] add MetaKeywords varchar(1000) default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='idi_art' and column_name='amplia') alter table [" + Gestion + "].[dbo].[idi_art] add amplia text default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='idi_art' and column_name='observa') alter table [" + Gestion + "].[dbo].[idi_art] add observa text default '' null"
                    myLog(.CommandText, True, True)
                    .ExecuteNonQuery()
                    ' The MultiIdi articulo table gets the same three meta columns as idi_art, but
                    ' only when MultiIdi names a database, that is when it is not blank after
                    ' trimming.
                    If MultiIdi.Trim <> "" Then
                        .CommandText = "if not exists (Select column_name from [" + MultiIdi + "].Information_Schema.Columns where table_name='articulo' and column_name='MetaTitulo') alter table [" + MultiIdi + "].[dbo].[articulo] add MetaTitulo varchar(1000) default '' null"
                        myLog(.CommandText, True, True)
                        .ExecuteNonQuery()
                        .CommandText = "if not exists (Select column_name from [" + MultiIdi + "].Information_Schema.Columns where table_name='articulo' and column_name='MetaDescription') alter table [" + MultiIdi + "].[dbo].[articulo] add MetaDescription varchar(1000) default '' null"
                        myLog(.CommandText, True, True)
                        .ExecuteNonQuery()
                        .CommandText = "if not exists (Select column_name from [" + MultiIdi + "].Information_Schema.Columns where table_name='articulo' and column_name='MetaKeywords') alter table [" + MultiIdi + "].[dbo].[articulo] add MetaKeywords varchar(1000) default '' null"
                        myLog(.CommandText, True, True)
                        .ExecuteNonQuery()
                    End If
                    If modoConsola = False Then Form_espere.TextBox1.Text = "Alter tables..."
                    'si la configuracion de la tabla EWPresstaShop es diferente a la del crear_estructuras eliminar la q hubiera y crear nueva 
                    Try
                        ' For each table below, the current primary key name is read and compared
                        ' with the expected name. A different name drops the key and sets Crearla;
                        ' no key at all also sets Crearla; Crearla then adds the expected key. A
                        ' key whose name already matches is left alone, whatever its columns.
                        Dim PrimaryKey As String
                        Dim nombrePrimaryKey As String = "pk_Tienda_Config"
                        Dim Crearla As Boolean = False
                        ' sysobjects lists the table as T1 and its child objects as T2; filtering
                        ' T2 on xtype 'PK' returns the primary key object, so at most one row
                        ' comes back.
                        .CommandText = "SELECT T2.* FROM [" + Comunes + "].dbo.sysobjects T1 INNER JOIN [" + Comunes + "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShop' AND T2.xtype = 'PK'"
                        Dim rdTemp = .ExecuteReader()
                        If rdTemp.Read Then
                            PrimaryKey = Trim(rdTemp("name").ToString)
                            ' The reader is closed before the next ExecuteNonQuery because this
                            ' connection, opened without multiple active result sets, can serve
                            ' only one open reader at a time.
                            rdTemp.Close()
                            ' A key created by the CREATE TABLE earlier in this method gets a name
                            ' SQL Server generates, so on the first run it differs from
                            ' pk_Tienda_Config and is replaced.
                            If PrimaryKey <> nombrePrimaryKey Then
                                .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShop DROP CONSTRAINT [" & PrimaryKey & "]"
                                myLog(.CommandText, True, True)
                                .ExecuteNonQuery()
                                Crearla = True
                            End If
                        Else
                            Crearla = True
                            rdTemp.Close()
                        End If
                        If Crearla Then
                            ' Adding the key fails if two rows share the same NumTienda and
                            ' Configuracion; the exception then jumps to the Catch below, leaving
                            ' the old key dropped and skipping the remaining tables in this block
                            ' and the ofertas column.
                            .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShop ADD CONSTRAINT " & nombrePrimaryKey & " PRIMARY KEY (NumTienda,Configuracion)"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                        End If

                        ' Categories become unique per store and Id, so the same category Id can
                        ' be reused under a different NumTienda.
                        nombrePrimaryKey = "pk_Tienda_Id"
                        Crearla = False
                        .CommandText = "SELECT T2.* FROM [" + Comunes + "].dbo.sysobjects T1 INNER JOIN [" + Comunes + "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopCategorias' AND T2.xtype = 'PK'"
                        myLog(.CommandText, True, True)
                        rdTemp = .ExecuteReader()
                        If rdTemp.Read Then
                            PrimaryKey = Trim(rdTemp("name").ToString)
                            rdTemp.Close()
                            If PrimaryKey <> nombrePrimaryKey Then
                                .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShopCategorias DROP CONSTRAINT [" & PrimaryKey & "]"
                                myLog(.CommandText, True, True)
                                .ExecuteNonQuery()
                                Crearla = True
                            End If
                        Else
                            Crearla = True
                            rdTemp.Close()
                        End If
                        If Crearla Then
                            .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShopCategorias ADD CONSTRAINT " & nombrePrimaryKey & " PRIMARY KEY (NumTienda,Id)"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                        End If

                        ' The assignment key spans NumTienda plus every column of the old
                        ' five-column key.
                        nombrePrimaryKey = "pk_Tienda_IdFamSubMarCar"
                        Crearla = False
                        .CommandText = "SELECT T2.* FROM [" + Comunes + "].dbo.sysobjects T1 INNER JOIN [" + Comunes + "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopMultAsign' AND T2.xtype = 'PK'"
                        rdTemp = .ExecuteReader()
                        If rdTemp.Read Then
                            PrimaryKey = Trim(rdTemp("name").ToString)
                            rdTemp.Close()
                            If PrimaryKey <> nombrePrimaryKey Then
                                .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShopMultAsign DROP CONSTRAINT [" & PrimaryKey & "]"
                                myLog(.CommandText, True, True)
                                .ExecuteNonQuery()
                                Crearla = True
                            End If
                        Else
                            Crearla = True
                            rdTemp.Close()
                        End If
                        If Crearla Then
                            .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShopMultAsign ADD CONSTRAINT " & nombrePrimaryKey & " PRIMARY KEY (NumTienda,Id,FamiliaEw,SubFamiliaEw,MarcaEw,CaracEw)"
                            .ExecuteNonQuery()
                        End If

                        ' Category translations are keyed by store, category and language.
                        nombrePrimaryKey = "pk_Tienda_CatIdiomaTienda"
                        Crearla = False
                        .CommandText = "SELECT T2.* FROM [" + Comunes + "].dbo.sysobjects T1 INNER JOIN [" + Comunes + "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopCatIdioma' AND T2.xtype = 'PK'"
                        rdTemp = .ExecuteReader()
                        If rdTemp.Read Then
                            PrimaryKey = Trim(rdTemp("name").ToString)
                            rdTemp.Close()
                            If PrimaryKey <> nombrePrimaryKey Then
                                .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShopCatIdioma DROP CONSTRAINT [" & PrimaryKey & "]"
                                myLog(.CommandText, True, True)
                                .ExecuteNonQuery()
                                Crearla = True
                            End If
                        Else
                            Crearla = True
                            rdTemp.Close()
                        End If
                        If Crearla Then
                            .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShopCatIdioma ADD CONSTRAINT " & nombrePrimaryKey & " PRIMARY KEY (NumTienda,Id,Idioma)"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                        End If

                        ' Texts are keyed by store and Id, letting each store keep its own
                        ' replacement text for the same Id.
                        nombrePrimaryKey = "pk_Tienda_IdTxt"
                        Crearla = False
                        .CommandText = "SELECT T2.* FROM [" + Comunes + "].dbo.sysobjects T1 INNER JOIN [" + Comunes + "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopTextos' AND T2.xtype = 'PK'"
                        rdTemp = .ExecuteReader()
                        If rdTemp.Read Then
                            PrimaryKey = Trim(rdTemp("name").ToString)
                            rdTemp.Close()
                            If PrimaryKey <> nombrePrimaryKey Then
                                .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShopTextos DROP CONSTRAINT [" & PrimaryKey & "]"
                                myLog(.CommandText, True, True)
                                .ExecuteNonQuery()
                                Crearla = True
                            End If
                        Else
                            Crearla = True
                            rdTemp.Close()
                        End If
                        If Crearla Then
                            .CommandText = "ALTER TABLE [" + Comunes + "].dbo.EWPrestaShopTextos ADD CONSTRAINT " & nombrePrimaryKey & " PRIMARY KEY (NumTienda,Id)"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                        End If

                        ' ofertas.tarifa is added inside the key block's Try, so any failure in
                        ' the key rebuilds above means it is not attempted on this pass.
                        .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='ofertas' and column_name='tarifa') alter table [" + Gestion + "].[dbo].[ofertas] add tarifa char(2) COLLATE Modern_Spanish_CS_AI default '' null"
                        .ExecuteNonQuery()
                    Catch ex As Exception
                        myLog(ex.ToString, True, True)
                    End Try
                End With
                '1-03-2023 comprobamos que exista la familia,subfamilia y marca por defecto y si no creamos tmb el articulo q ostenta dicha seleccion en caso de q tuviera algun otro codigo de FAM/SUBFAM/MARCA
                '16/03/2023
                If modoConsola = False Then Form_espere.TextBox1.Text = "comprobando familias..."
                ' A second connection to Comunes with the same credentials; it carries all
                ' remaining work in this method and is closed near the end, while cnex stays open
                ' until after that.
                Dim cn_Obnovo As New SqlConnection
                Dim cmd_obnovo As New SqlClient.SqlCommand
                Try
                    ' CommandTimeout is in seconds, so 12000 allows each statement up to 200
                    ' minutes, covering the large block inserts into multicam and pvp below.
                    cmd_obnovo.CommandTimeout = 12000
                    If cn_Obnovo.State = ConnectionState.Open Then
                        cn_Obnovo.Close()
                    End If
                    cn_Obnovo.ConnectionString = "data source=" & Instancia & "; initial catalog=" & Comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
                    cn_Obnovo.Open()
                    cmd_obnovo.Connection = cn_Obnovo
                    ' Each default code is the start of PrefijoFamiliasSubfamiliasMarcas cut to
                    ' that table's code length; with a prefix of ABCDE and a family length of 3
                    ' the family code is ABC, and Left returns the whole prefix when the length
                    ' exceeds it. Single quotes are doubled so the code can sit inside a SQL
                    ' string literal.
                    Dim codFamilia As String = Replace(Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia), "'", "''")
                    Dim codSubFamilia As String = Replace(Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia), "'", "''")
                    Dim codMarca As String = Replace(Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca), "'", "''")
                    ' The account codes are quoted the same way because they are placed inside the
                    ' family INSERT literals, both here and in the bulk family insert further
                    ' down.
                    Dim ctaCompraSQL As String = Replace(CtaCompra, "'", "''")
                    Dim ctaVentaSQL As String = Replace(CtaVenta, "'", "''")
                    ' The default family, subfamily and brand are inserted only when their code is
                    ' absent, so an existing row keeps its name and accounts.
                    cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.familias where codigo='" & codFamilia & "') insert into [" & Gestion & "].dbo.familias (codigo,nombre,cta_compra,cta_venta) values ('" & codFamilia & "','Varios','" & ctaCompraSQL & "','" & ctaVentaSQL & "')"
                    myLog(cmd_obnovo.CommandText, True, True)
                    cmd_obnovo.ExecuteNonQuery()
                    cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.subfam where codigo='" & codSubFamilia & "') insert into [" & Gestion & "].dbo.subfam (codigo,nombre) values ('" & codSubFamilia & "','Varios')"
                    myLog(cmd_obnovo.CommandText, True, True)
                    cmd_obnovo.ExecuteNonQuery()
                    cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.marcas where codigo='" & codMarca & "') insert into [" & Gestion & "].dbo.marcas (codigo,nombre) values ('" & codMarca & "','No definida')"
                    myLog(cmd_obnovo.CommandText, True, True)
                    cmd_obnovo.ExecuteNonQuery()
                    ' Articles with an empty or all-space subfamily are pointed at the default
                    ' subfamily, which exists by now because it was ensured just above.
                    cmd_obnovo.CommandText = "update [" & Gestion & "].dbo.articulo set subfamilia='" & codSubFamilia & "' where rtrim(subfamilia)=''"
                    cmd_obnovo.ExecuteNonQuery()

                    ' Any brand, family or subfamily code used by an article but missing from its
                    ' master table is created with the code as its name. GROUP BY collapses
                    ' repeats, so each missing code is inserted once rather than once per article.
                    cmd_obnovo.CommandText = "insert into [" & Gestion & "].dbo.marcas (codigo,nombre) select marca as codigo,marca as nombre from [" & Gestion & "].dbo.articulo where rtrim(marca)<>'' and marca not in (select codigo from [" & Gestion & "].dbo.marcas) group by marca"
                    myLog(cmd_obnovo.CommandText, True, True)
                    cmd_obnovo.ExecuteNonQuery()

                    cmd_obnovo.CommandText = "insert into [" & Gestion & "].dbo.familias (codigo,nombre,cta_compra,cta_venta) select familia as codigo,familia as nombre,'" & ctaCompraSQL & "','" & ctaVentaSQL & "' from [" & Gestion & "].dbo.articulo where rtrim(familia)<>'' and familia not in (select codigo from [" & Gestion & "].dbo.familias) group by familia"
                    myLog(cmd_obnovo.CommandText, True, True)
                    cmd_obnovo.ExecuteNonQuery()

                    cmd_obnovo.CommandText = "insert into [" & Gestion & "].dbo.subfam (codigo,nombre) select subfamilia as codigo,subfamilia as nombre from [" & Gestion & "].dbo.articulo where rtrim(subfamilia)<>'' and subfamilia not in (select codigo from [" & Gestion & "].dbo.subfam) group by subfamilia"
                    myLog(cmd_obnovo.CommandText, True, True)
                    cmd_obnovo.ExecuteNonQuery()
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try
                If modoConsola = False Then Form_espere.TextBox1.Text = "Campos adicionales."
                Try
                    ' The whole extra-field block is skipped when ComboBox30 has index 2 selected;
                    ' otherwise each field below is created or deleted to match the settings and
                    ' checkboxes.
                    If Form1.ComboBox30.SelectedIndex <> 2 Then
                        myLog(Now & " Creando campo adicional", True, True)
                        ' The setting is compared as text, so only a stored value that converts to
                        ' exactly True removes the ### field; anything else keeps it.
                        If RecuperarValoresConfiguracion("OpcPublicar", False).ToString <> "True" Then
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='###') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('###','No publicar Prestashop',1,1,'L',1,0)"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                            If RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True" Then
                                ' The field is inserted once, but its label is rewritten on every
                                ' run from PorDefectoNoPublicar, so changing that setting relabels
                                ' an existing field without recreating it.
                                cmd_obnovo.CommandText = "update [" & Gestion & "].dbo.mcampos set nombre='Publicar en Prestashop' where codigo='###'"
                                myLog(cmd_obnovo.CommandText, True, True)
                                cmd_obnovo.ExecuteNonQuery()
                            Else
                                cmd_obnovo.CommandText = "update [" & Gestion & "].dbo.mcampos set nombre='No publicar Prestashop' where codigo='###'"
                                myLog(cmd_obnovo.CommandText, True, True)
                                cmd_obnovo.ExecuteNonQuery()
                            End If
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='###' ", 4)
                        End If
                        ' Pattern for the checkboxes that follow: unchecked ensures the field
                        ' exists, checked deletes its definition through execERP. The @#@ and #@@
                        ' fields have no checkbox and are always ensured while this block runs.
                        If Form1.CheckBox45.Checked = False Then
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='##$') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('##$','No Venta Prestashop',1,1,'L',1,0)"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='##$' ", 4)
                        End If
                        cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='@#@') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('@#@','Destacado Prestashop',1,1,'L',1,0)"
                        myLog(cmd_obnovo.CommandText, True, True)
                        cmd_obnovo.ExecuteNonQuery()
                        If Form1.CheckBox39.Checked = False Then
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#@#') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#@#','Txt Si  Disponible',1,1,'C',50,0)"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#@#' ", 4)
                        End If
                        If Form1.CheckBox27.Checked = False Then
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='##@') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('##@','Txt No Disponible',1,1,'C',50,0)"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='##@' ", 4)
                        End If
                        cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#@@') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#@@','Peso Prestashop',1,1,'C',20,0)"
                        myLog(cmd_obnovo.CommandText, True, True)
                        cmd_obnovo.ExecuteNonQuery()
                        If Form1.CheckBox40.Checked = False Then
                            ' When #A0 already exists the else branch resets its longitud to 128,
                            ' so an older definition with another length is corrected; #A1 to #A4
                            ' do the same with their own lengths.
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A0') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A0','Meta Título',1,1,'C',128,0) else update [" & Gestion & "].dbo.mcampos set longitud=128 where codigo='#A0'"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A0' ", 4)
                        End If
                        If Form1.CheckBox42.Checked = False Then
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A1') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A1','Meta Keywords',1,1,'C',254,0) else update [" & Gestion & "].dbo.mcampos set longitud=254 where codigo='#A1'"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A1' ", 4)
                        End If
                        If Form1.CheckBox41.Checked = False Then
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A2') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A2','Meta Description',1,1,'C',254,0) else update [" & Gestion & "].dbo.mcampos set longitud=254 where codigo='#A2'"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A2' ", 4)
                        End If
                        If Form1.CheckBox73.Checked = False Then
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A3') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A3','Nombre Web',1,1,'C',254,0) else update [" & Gestion & "].dbo.mcampos set longitud=254 where codigo='#A3'"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A3' ", 4)
                        End If
                        If Form1.CheckBox76.Checked = False Then
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A4') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A4','Incremento Portes',1,1,'C',20,0) else update [" & Gestion & "].dbo.mcampos set longitud=20 where codigo='#A4'"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A4' ", 4)
                        End If
                        ' CheckBox77 works the other way round from the others: checked creates
                        ' #A5, unchecked deletes it.
                        If Form1.CheckBox77.Checked = True Then
                            cmd_obnovo.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A5') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A5','Artículo Montaje',1,1,'L',1,0)"
                            myLog(cmd_obnovo.CommandText, True, True)
                            cmd_obnovo.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A5' ", 4)
                        End If
                        '//en el anterior no lo metia luego hay q borrarlo xa el otro
                        execERP("delete  from [" & Gestion & "].dbo.multicam where campo Not in (select codigo from [" & Gestion & "].dbo.mcampos) And rtrim(ltrim(valor)) = ''", 4)
                    End If
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try
                If modoConsola = False Then Form_espere.TextBox1.Text = "Campos adicionales..."

                With cmd_obnovo
                    ' The filter 1=2 returns no rows, so the reader only carries column metadata;
                    ' GetSchemaTable exposes it and ColumnSize gives the declared width, for
                    ' example 28 for a char(28) codigo.
                    .CommandText = "select t1.codigo from [" + Gestion + "].dbo.articulo t1 where 1=2"
                    Dim oRdr As SqlClient.SqlDataReader = .ExecuteReader()
                    Dim oDataTable As DataTable = oRdr.GetSchemaTable()
                    Dim oRows() As DataRow = oDataTable.Select("ColumnName='codigo'")
                    Dim LargoCampoCodigoArticulo As Integer = oRows(0).Item("ColumnSize")
                    oRdr.Close()

                    .CommandText = "select t1.codigo from [" + Gestion + "].dbo.multicam t1 where 1=2"
                    oRdr = .ExecuteReader()
                    oDataTable = oRdr.GetSchemaTable()
                    oRows = oDataTable.Select("ColumnName='codigo'")
                    Dim LargoCampoCodigoMulticam As Integer = oRows(0).Item("ColumnSize")
                    oRdr.Close()

                    Try
                        'con esta comprobacion nos aseguramos q siempre estan las dim con el tamaño correcto
                        If LargoCampoCodigoArticulo > LargoCampoCodigoMulticam Or AnchoMaximoValorMulticam < 254 Then
                            ' The key name embeds the Gestion database name; with Gestion set to
                            ' EMP01 it is pk__EMP01__multicam__ficcodcam. The same name is used
                            ' when the key is recreated at the end of this branch.
                            .CommandText = "IF  EXISTS (SELECT * FROM [" + Gestion + "].sys.indexes WHERE object_id = OBJECT_ID(N'[" + Gestion + "].[dbo].[multicam]') AND name = N'pk__" + Gestion + "__multicam__ficcodcam') ALTER TABLE [" + Gestion + "].[dbo].[multicam] DROP CONSTRAINT [pk__" + Gestion + "__multicam__ficcodcam]"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            .CommandText = "IF  EXISTS (SELECT * FROM [" + Gestion + "].sys.indexes WHERE object_id = OBJECT_ID(N'[" + Gestion + "].[dbo].[multicam]') AND name = N'campo') DROP INDEX [campo] ON [" + Gestion + "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            .CommandText = "IF  EXISTS (SELECT * FROM [" + Gestion + "].sys.indexes WHERE object_id = OBJECT_ID(N'[" + Gestion + "].[dbo].[multicam]') AND name = N'codigo') DROP INDEX [codigo] ON [" + Gestion + "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            .CommandText = "IF  EXISTS (SELECT * FROM [" + Gestion + "].sys.indexes WHERE object_id = OBJECT_ID(N'[" + Gestion + "].[dbo].[multicam]') AND name = N'fcvalor') DROP INDEX [fcvalor] ON [" + Gestion + "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            .CommandText = "IF  EXISTS (SELECT * FROM [" + Gestion + "].sys.indexes WHERE object_id = OBJECT_ID(N'[" + Gestion + "].[dbo].[multicam]') AND name = N'campcod') DROP INDEX [campcod] ON [" + Gestion + "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            .CommandText = "IF  EXISTS (SELECT * FROM [" + Gestion + "].sys.indexes WHERE object_id = OBJECT_ID(N'[" + Gestion + "].[dbo].[multicam]') AND name = N'primary2') DROP INDEX [primary2] ON [" + Gestion + "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            ' codigo is only widened when articulo.codigo is wider than
                            ' multicam.codigo. For example, articulo.codigo char(28) makes
                            ' multicam.codigo char(28). When only valor needs resizing, the
                            ' rebuild still runs but codigo keeps its width.
                            If LargoCampoCodigoArticulo > LargoCampoCodigoMulticam Then
                                myLog(.CommandText, True, True)
                                .CommandText = "alter table [" + Gestion + "].dbo.multicam ALTER column [CODIGO] [char](" & LargoCampoCodigoArticulo & ") COLLATE Modern_Spanish_CS_AI NOT NULL"
                                .ExecuteNonQuery()
                            End If
                            .CommandText = "alter table [" + Gestion + "].dbo.multicam ALTER column [valor] [char](254) COLLATE Modern_Spanish_CS_AI NULL"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            If modoConsola = False Then Form_espere.TextBox1.Text = "creamos indices..."
                            ' The indexes are rebuilt on the eurowini filegroup and the primary
                            ' key on eurowind; both filegroups must exist in the Gestion database,
                            ' otherwise the create fails and the Catch below logs it.
                            .CommandText = "CREATE NONCLUSTERED INDEX [campo] ON [" + Gestion + "].[dbo].[multicam] ( [CAMPO] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            .CommandText = "CREATE NONCLUSTERED INDEX [codigo] ON [" + Gestion + "].[dbo].[multicam] ( [CODIGO] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            .CommandText = "CREATE NONCLUSTERED INDEX [fcvalor] ON [" + Gestion + "].[dbo].[multicam] ( [fichero] ASC,[campo] ASC,[valor] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            .CommandText = "CREATE NONCLUSTERED INDEX [campcod] ON [" + Gestion + "].[dbo].[multicam] ( [CODIGO] ASC,[campo] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            .CommandText = "CREATE NONCLUSTERED INDEX [primary2] ON [" + Gestion + "].[dbo].[multicam] ( [fichero] ASC,[CODIGO] ASC,[campo] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                            ' The clustered key on (FICHERO, CODIGO, CAMPO) allows one multicam
                            ' row per file, code and field, which is the pair the fill loop below
                            ' looks for before inserting.
                            .CommandText = "ALTER TABLE [" + Gestion + "].[dbo].[multicam] ADD  CONSTRAINT [pk__" + Gestion + "__multicam__ficcodcam] PRIMARY KEY CLUSTERED ([FICHERO] ASC,[CODIGO] ASC,[CAMPO] ASC)WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowind]"
                            myLog(.CommandText, True, True)
                            .ExecuteNonQuery()
                        End If
                    Catch ex As Exception
                        myLog(ex.ToString, True, True)
                    End Try


                    'CREAR TODOS LOS CAMPOS EN LA TABLA MULTICAM PARA EWPRESTASHOP para q tengan 1 fila
                    Try
                        ' registros counts inserted blocks, not rows; it feeds only the progress
                        ' text and the log.
                        Dim registros As Single = 0
                        .CommandText = "select count(*) as contador from [" + Gestion + "].dbo.articulo"
                        myLog(.CommandText, True, True)
                        oRdr = .ExecuteReader
                        If oRdr.Read Then
                            ' The fill runs only when articulo has at least one row; the reader is
                            ' closed on every branch before the connection is reused.
                            If oRdr("contador") > 0 Then
                                oRdr.Close()
                                ' isnull(codigo,'########')='########' matches rows whose code is
                                ' null, plus any row whose code is literally that text; such rows
                                ' are removed from articulo, mcampos and multicam before the join
                                ' below compares codes.
                                .CommandText = "delete from [" + Gestion + "].dbo.articulo where isnull(codigo,'########')='########'"
                                myLog(.CommandText, True, True)
                                .ExecuteNonQuery()
                                .CommandText = "delete from [" + Gestion + "].dbo.mcampos where isnull(codigo,'########')='########'"
                                myLog(.CommandText, True, True)
                                .ExecuteNonQuery()
                                .CommandText = "delete from [" + Gestion + "].dbo.multicam where isnull(codigo,'########')='########'"
                                myLog(.CommandText, True, True)
                                .ExecuteNonQuery()
                                ' The right join on 1=1 pairs every article with every field
                                ' definition, and the left join to multicam finds whether that
                                ' pair already has a row; pairs where t3 found nothing are the
                                ' missing ones. Only fields flagged articulo=1 and listed in the
                                ' IN clause count.
                                .CommandText = "select TOP 1 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" + Gestion + "].dbo.articulo t1 right join [" + Gestion + "].dbo.mcampos t2 on 1=1 left join [" + Gestion + "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t2.codigo in ('###','##$','@#@','#@#','##@','#@@','#A0','#A1','#A2','#A3','#A4','#A5','#A6') "
                                myLog(.CommandText, True, True)
                                oRdr = .ExecuteReader
                                ' Each pass closes the probe reader, inserts up to 10000 missing
                                ' pairs, then probes again; the loop ends when no missing pair
                                ' remains. With 25000 articles and 3 missing fields each, 75000
                                ' pairs need eight inserts, seven of 10000 and one of 5000.
                                Do While oRdr.Read
                                    registros += 1
                                    If modoConsola = False Then Form_espere.TextBox1.Text = "Creando campos adicionales: " & registros
                                    myLog(Now & " Añadiendo bloque: " & registros, True, True)
                                    ' The probe reader has to be closed before the insert, because
                                    ' the connection serves only one active command result at a
                                    ' time.
                                    oRdr.Close()
                                    .CommandText = "insert into [" + Gestion + "].dbo.multicam (fichero,codigo,campo,valor) select TOP 10000 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" + Gestion + "].dbo.articulo t1 right join [" + Gestion + "].dbo.mcampos t2 on 1=1 left join [" + Gestion + "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t2.codigo in ('###','##$','@#@','#@#','##@','#@@','#A0','#A1','#A2','#A3','#A4','#A5','#A6') "
                                    myLog(.CommandText, True, True)
                                    .ExecuteNonQuery()
                                    .CommandText = "select TOP 1 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" + Gestion + "].dbo.articulo t1 right join [" + Gestion + "].dbo.mcampos t2 on 1=1 left join [" + Gestion + "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t2.codigo in ('###','##$','@#@','#@#','##@','#@@','#A0','#A1','#A2','#A3','#A4','#A5','#A6') "
                                    myLog(.CommandText, True, True)
                                    oRdr = .ExecuteReader
                                Loop
                                oRdr.Close()
                                ' Any null valor left in multicam, from this fill or elsewhere, is
                                ' turned into an empty string.
                                .CommandText = "update [" + Gestion + "].dbo.multicam set valor='' where isnull(valor,'########')='########'"
                                myLog(.CommandText, True, True)
                                .ExecuteNonQuery()
                                If modoConsola = False Then Form_espere.TextBox1.Text = "Espere..."
                            Else
                                oRdr.Close()
                            End If
                        Else
                            oRdr.Close()
                        End If
                    Catch ex As Exception
                        myLog(ex.ToString, True, True)
                    End Try

                    'creamos pvp
                    Try
                        ' Same batched pattern for prices: every article paired with every tariff,
                        ' keeping pairs with no pvp row, inserted 5000 at a time with zero prices
                        ' until the probe finds none. For 2000 articles and 4 tariffs with no
                        ' prices, 8000 pairs take two inserts, 5000 and 3000.
                        .CommandText = "select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" + Gestion + "].dbo.articulo t1 left join [" + Gestion + "].dbo.tarifas t2 on 1=1 left join [" + Gestion + "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
                        oRdr = .ExecuteReader()
                        While oRdr.Read
                            oRdr.Close()
                            'inserta los precios a los articulos
                            .CommandText = "insert into [" + Gestion + "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select top 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" + Gestion + "].dbo.articulo t1 left join [" + Gestion + "].dbo.tarifas t2 on 1=1 left join [" + Gestion + "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
                            .ExecuteNonQuery()
                            .CommandText = "select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" + Gestion + "].dbo.articulo t1 left join [" + Gestion + "].dbo.tarifas t2 on 1=1 left join [" + Gestion + "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
                            oRdr = .ExecuteReader()
                        End While
                        oRdr.Close()
                    Catch ex As Exception
                        myLog(ex.ToString, True, True)
                    End Try

                    Try
                        'internet en lugar de un ewtable
                        myLog(Now & " Creando campos 'internet'", True, True)
                        ' Adds an Internet bit, default 0, to families, subfamilies, brands and
                        ' field definitions, plus Fecha on d_pedive and puntos on articulo, each
                        ' only when absent.
                        .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='familias' and column_name='Internet') alter table [" + Gestion + "].[dbo].familias add Internet bit default 0 null"
                        .ExecuteNonQuery()
                        .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='subfam' and column_name='Internet') alter table [" + Gestion + "].[dbo].subfam add Internet bit default 0 null"
                        .ExecuteNonQuery()
                        .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='marcas' and column_name='Internet') alter table [" + Gestion + "].[dbo].marcas add Internet bit default 0 null"
                        .ExecuteNonQuery()
                        .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='mcampos' and column_name='Internet') alter table [" + Gestion + "].[dbo].mcampos add Internet bit default 0 null"
                        .ExecuteNonQuery()
                        .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='d_pedive' and column_name='Fecha') alter table [" + Gestion + "].[dbo].d_pedive add Fecha [smalldatetime] NULL"
                        .ExecuteNonQuery()
                        .CommandText = "if not exists (Select column_name from [" + Gestion + "].Information_Schema.Columns where table_name='articulo' and column_name='puntos') alter table [" + Gestion + "].[dbo].articulo add puntos numeric(20,4) default 0 null"
                        .ExecuteNonQuery()
                        ' modCol is given the categories table, the column name menu and a bit NOT
                        ' NULL definition with default 0.
                        modCol("EWPrestaShopCategorias", "menu", " bit default 0 not null ", "")
                    Catch ex As Exception
                        myLog("Error creando campos internet" & ex.ToString, True, True)
                    End Try


                    ' Only the local references are cleared here; the connection itself is closed
                    ' explicitly afterwards.
                    oRdr = Nothing
                    cmd_obnovo = Nothing
                    cmd_obnovo = Nothing
                    oRdr = Nothing
                End With
                cn_Obnovo.Close()
                ' The control file is written once the structures have run to here. A run that
                ' stops earlier leaves it as it was, so the next call runs it again.
                My.Computer.FileSystem.WriteAllText(ficheroControlVersionCrearEstructuras, txtversionCE, False)
            Catch ex As Exception
                myLog(ex.ToString, True, True)
            End Try
            ' Runs after the main Try whether it completed or failed, so cnex is closed on both
            ' paths that reach here.
            cnex.Close()
            ' The Amazon tables (filters, Rainforest data, products) of Comunes.
            ErpToAmazon.crearTaulesAmazon()


        Catch ex As Exception
            ' Catches anything escaping the inner blocks, including a failure in the table routine
            ' above, and only logs it, so the caller continues normally.
            myLog("Error general en crearEstructuras " & ex.ToString, True, True)
        End Try

    End Sub


End Class
