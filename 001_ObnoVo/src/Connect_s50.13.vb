' Brings the shared comunes database and the company databases named by Gestion and MultiIdi up to
' the schema the rest of the program reads and writes. It renames old tables, creates missing
' EWPrestaShop and Icecat tables, adds missing columns and rebuilds the EWPrestaShop primary keys
' so they lead with NumTienda. It then seeds default families, subfamilies, brands and extra
' fields, and fills multicam and pvp rows. A control file stamped with the running assembly
' version makes crearEstructuras skip all of this on later starts, unless force is True. Schema
' work runs on cnWeb and data work on a second connection, scn; a failing block is usually logged
' through myLog and the next block runs.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports WinSCP

Partial Public Class Connect_s50
    Inherits Connect_ERP_BBDD

    ''' <summary>
    ''' Idempotent schema upgrade. Each CREATE and ADD is guarded by an existence check against
    ''' Information_Schema or sysobjects, so a rerun on an up-to-date database changes no structure.
    ''' Passing force = True bypasses only the version-file check. The two blocks before that check,
    ''' the NULL clean-up and the table renames, run on every call, even when the rest is skipped.
    ''' </summary>
    Public Sub crearEstructuras(Optional force As Boolean = False)
        ' With homedrive set to "C:", this is "C:\Obnovo\crearestructuras.control". The file holds
        ' only the version string built below, compared as exact text.
        Dim archControl As String = Environ("homedrive") & "\Obnovo\crearestructuras.control"
        Dim versionActual As String = ""

        Try

            Try
                ' isnull(x,1)=1 matches rows whose TitulosListado is NULL, plus rows already 1,
                ' which are rewritten with the same value. NULLs therefore become 1, the same
                ' default the table definition below gives new rows. The next statement does the
                ' same for tipoarchivo with 0. A failure, for instance when the table does not
                ' exist yet, is only logged.
                execERP("UPDATE [" & comunes & "].dbo.EwPrestashopListado set TitulosListado=1 where isnull(TitulosListado,1)=1", 4)
                execERP("UPDATE [" & comunes & "].dbo.EwPrestashopListado set tipoarchivo=0 where isnull(tipoarchivo,0)=0", 4)
            Catch ex As Exception
                myLog("Error Actualizando campo EwPrestashopListado para evitar nulos" & ex.ToString, True, True)
            End Try

            Try
                ' The renames must come before the CREATE TABLE IF NOT EXISTS statements further
                ' down. If they came after, the new empty table would already be created under the
                ' target name, and sp_rename would then fail because that name is taken, leaving
                ' the data in the old table. Each rename runs only when the old hyphenated name
                ' still exists.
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

                versionActual = "Obnovo" & " - " & Major & "." & Minor & "." & Build & "." & Revision

                ' Skips only when all four conditions hold: force is False, the Obnovo folder
                ' exists, the control file exists and its whole text equals versionActual. A
                ' missing folder or file, or a different stamp, falls through to the full run.
                If force = False And My.Computer.FileSystem.DirectoryExists(Environ("homedrive") & "\Obnovo") Then
                    If My.Computer.FileSystem.FileExists(archControl) Then
                        If My.Computer.FileSystem.ReadAllText(archControl) = versionActual Then
                            ' Leaving here also skips the Amazon table creation at the end of the
                            ' method, since that call sits inside the same outer Try.
                            Exit Sub
                        End If
                    End If
                End If
            Catch ex As Exception
                ' An error while reading the version or the control file is logged, and execution
                ' continues into the full structure run rather than skipping it.
                myLog(ex.ToString, True, True)
            End Try

            myLog("no se encuentra " & archControl & " o la version no es la " & versionActual & ".Ejecutamos CrearEstructuras", True, True)

            ' The progress label on Form_espere is touched only in GUI mode. In console mode the
            ' form is never referenced here, so these updates cannot fail for lack of a window.
            If Not modoConsola Then
                Form_espere.TextBox1.Text = "Inicio estructuras..."
            End If

            If IsNothing(Gestion) Then
                Try
                    ' Reached only while Gestion is Nothing, so the test passes and all four
                    ' values, Ejercicio, Gestion, Lotes and MultiIdi, are reloaded together from
                    ' myERP, replacing any Lotes or MultiIdi already set.
                    If IsNothing(Gestion) Or Gestion = "" Or IsNothing(MultiIdi) Or IsNothing(Lotes) Then
                        Dim grupoEmpresa As String
                        grupoEmpresa = RecuperarValoresConfiguracion("GrupoEmpresa", False)
                        Ejercicio = myERP.recuperarEjercicio()
                        Gestion = myERP.recuperarGestion()
                        Lotes = myERP.recuperarLotes()
                        MultiIdi = myERP.recuperarMultiIdi()
                    End If
                Catch ex As Exception
                    myLog("Error estableciendo variables Gestion en crearEstructuras " & ex.ToString, True, True)
                    ' Every statement below builds database names from Gestion, so the run stops
                    ' here when it cannot be set. The control file is not written, so the next
                    ' start runs it again.
                    Exit Sub

                End Try
            End If

            Dim cnWeb As New SqlClient.SqlConnection
            ' SQL Server authentication against instancia, with comunes as the initial catalog.
            ' Because of that catalog, the CREATE TABLE statements below that name no database
            ' create their tables in comunes.
            cnWeb.ConnectionString = "data source=" & instancia & "; initial catalog=" & comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"

            ' A failure in any unguarded statement from here jumps to the Catch after the
            ' control-file write, so the file keeps its old contents and the next start runs
            ' everything again. cnWeb is still closed after that Catch.
            Try
                cnWeb.Open()
                Dim cmdWeb As New SqlClient.SqlCommand
                cmdWeb.Connection = cnWeb

                ' rtrim(nombre)='' matches names that are empty or only spaces, and each one gets
                ' its own code as a name. A NULL nombre gives rtrim(NULL) = NULL, so it does not
                ' match and stays NULL. The same rule is applied to familias, subfam, marcas and
                ' carac.
                cmdWeb.CommandText = "update [" & Gestion & "].dbo.articulo set nombre=codigo where rtrim(nombre)=''"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "update [" & Gestion & "].dbo.familias set nombre=codigo where rtrim(nombre)=''"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "update [" & Gestion & "].dbo.subfam set nombre=codigo where rtrim(nombre)=''"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "update [" & Gestion & "].dbo.marcas set nombre=codigo where rtrim(nombre)=''"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "update [" & Gestion & "].dbo.carac set nombre=codigo where rtrim(nombre)=''"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                If Not modoConsola Then
                    Form_espere.TextBox1.Text = "tablas..."
                End If

                ' Key-value settings table. A fresh copy gets Configuracion alone as its primary
                ' key, with a name SQL Server generates. The primary-key block further down drops
                ' that key and replaces it with pk_Tienda_Config on (NumTienda, Configuracion), so
                ' one setting can hold a value per shop number.
                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShop') CREATE TABLE [EWPrestaShop] ([Configuracion] VARCHAR(254) NOT NULL primary key,[valor] VARCHAR(254) NOT NULL,NumTienda [integer] default 0 null)"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                Try
                    ' The key is dropped first because SQL Server refuses ALTER COLUMN on a column
                    ' that a primary key constraint uses. The primary-key block later finds no key
                    ' on the table and adds pk_Tienda_Config again. This drop and re-add happens
                    ' on every full run. The OBJECT_ID lookup resolves in comunes, the
                    ' connection's current database.
                    cmdWeb.CommandText = " IF (OBJECT_ID('dbo.[pk_Tienda_Config]') IS NOT NULL)    ALTER TABLE [dbo].[EWPrestaShop] DROP CONSTRAINT [pk_Tienda_Config]   "
                    myLog(cmdWeb.CommandText, True, True)
                    cmdWeb.ExecuteNonQuery()
                    ' valor is set to varchar(254) and Configuracion to varchar(50). If an
                    ' existing Configuracion value is longer than 50 characters, the ALTER fails
                    ' on truncation, the error is logged and the NumTienda add after it in this
                    ' Try is skipped.
                    cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].[dbo].EWPrestaShop ALTER COLUMN [valor] VARCHAR (254) not null"
                    myLog(cmdWeb.CommandText, True, True)
                    cmdWeb.ExecuteNonQuery()
                    cmdWeb.CommandText = "alter table [" & comunes & "].[dbo].[EWPrestaShop] alter column [Configuracion] [varchar](50) not null"
                    myLog(cmdWeb.CommandText, True, True)
                    cmdWeb.ExecuteNonQuery()
                    ' The NumTienda column is needed before the composite key can be built. This
                    ' add is repeated outside any guard by the NOT NULL change further down.
                    cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShop' and column_name='NumTienda') alter table [" & comunes & "].[dbo].[EWPrestaShop] add NumTienda [integer] default 0 null"
                    myLog(cmdWeb.CommandText, True, True)
                    cmdWeb.ExecuteNonQuery()
                Catch ex As Exception
                    myLog("Error expanding column configuracion de la taula EWPrestaShop" & ex.ToString, True, True)
                End Try

                ' A fresh copy already has most category columns. For older copies, the guarded
                ' ALTERs further down add them. Position, nleft, nright, active, MetaTitulo,
                ' MetaKeywords, MetaDescripcion and the ...2 ordering columns exist only through
                ' those ALTERs, so a new table gets them in the same run.
                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopCategorias') CREATE TABLE [EWPrestaShopCategorias] ([Id] [integer] NOT NULL primary key,[Padre] [integer] NOT NULL,[Nombre] [char](128) NOT NULL,[Descripcion] text default '' null,[FamiliaEw] [char](18),[SubFamiliaEw] [char](18),[MarcaEw] [char](18),[CaracEw] [char](18),[AdicionalesEW] [varchar](1500),[PrecioDesde] [numeric](15, 6) NULL DEFAULT ((0)),[PrecioHasta] [numeric](15, 6) NULL DEFAULT ((0)),[imagen] [char](150),seleccionado [integer] NOT NULL,[Peso] [numeric](15, 6) NULL DEFAULT ((0)),Inactiva bit default 0 null,OrdenProductos [integer] default 0 null,OrdenProdAscDes [integer] default 0 null,OrdenProdCampoAdi char(3) default '' null,ExcluirGrupos char(128) default '' null)"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' Created without NumTienda. The column is added further down, made NOT NULL, and
                ' then the original key PK_EW-PrestaShop_MultAsign is replaced by
                ' pk_Tienda_IdFamSubMarCar, which leads with NumTienda. Primary key columns must
                ' be NOT NULL, which is why that order is kept.
                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopMultAsign') CREATE TABLE [EWPrestaShopMultAsign] ([Id] [integer] NOT NULL,[FamiliaEw] [char](18),[SubFamiliaEw] [char](18),[MarcaEw] [char](18),[CaracEw] [char](18),Seleccionado [integer] NOT NULL, CONSTRAINT [PK_EW-PrestaShop_MultAsign] PRIMARY KEY CLUSTERED ([Id] ASC,[FamiliaEw] ASC,[SubFamiliaEw] ASC,[MarcaEw] ASC,[CaracEw] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' Category-to-article links per shop. The key on (Id, Articulo, NumTienda) allows
                ' one row per category, article and shop number. The primary-key block leaves this
                ' table as created.
                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopCatArt') CREATE TABLE [EWPrestaShopCatArt] ([Id] [integer] NOT NULL,[Articulo] [char](28),[NumTienda] [int] NOT NULL,Seleccionado [integer] NOT NULL, CONSTRAINT [PK_EW-PrestaShop_CatArt] PRIMARY KEY CLUSTERED ([Id] ASC,[Articulo] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' Created with NumTienda already in the key but under the name
                ' PK_EW-PrestaShop_CatIdioma. The primary-key block sees that name differs from
                ' pk_Tienda_CatIdiomaTienda, drops it and adds the new key, ordered as (NumTienda,
                ' Id, Idioma).
                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopCatIdioma') CREATE TABLE [EWPrestaShopCatIdioma] ([Id] [integer] NOT NULL,[Idioma] [char](3),[NumTienda] [int] NOT NULL,[Nombre] [char](250),[Descripcion] text default '',[MetaTitulo] [char](128),[MetaKeywords] [char](254),[MetaDescripcion] [char](254),Seleccionado [integer] NOT NULL, CONSTRAINT [PK_EW-PrestaShop_CatIdioma] PRIMARY KEY CLUSTERED ([Id] ASC,[Idioma] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' Keyed on Id only when created. NumTienda is added and joined into the key as
                ' pk_Tienda_IdTxt further down.
                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopTextos') CREATE TABLE EWPrestaShopTextos ([Id] integer not null primary key,[Texto] [char](254) NOT NULL ,[NuevoTexto] [char](254) NOT NULL)"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' Per-shop translations keyed on (Campo, Idioma, OtroCampo, NumTienda). On older
                ' copies, existe, Traduccion and NumTienda are added by the guarded ALTERs further
                ' down.
                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EWPrestaShopAdiIdioma') CREATE TABLE [EWPrestaShopAdiIdioma] ([Campo] [char](3),[Idioma] [char](3),[OtroCampo] [char](3),[Traduccion] char(50) default '' null,[NumTienda] [int] NOT NULL,[existe] integer default 0 null, CONSTRAINT [PK_EW-PrestaShop_AdiIdioma] PRIMARY KEY CLUSTERED ([Campo] ASC,[Idioma] ASC,[OtroCampo] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EwPrestashopCron') CREATE TABLE [EwPrestashopCron] ([Id] [integer] NOT NULL,[Nombre] [char](40) NOT NULL,[tipo] integer NULL DEFAULT ((0)),[momento] integer NULL DEFAULT ((0)),[instruccion] [varchar](1000) default '',[NumTienda] [int] NOT NULL,[existe] [int] NOT NULL,  CONSTRAINT [PK_EW-PrestaShop_cron] PRIMARY KEY CLUSTERED ([id] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' Fresh copies get TitulosListado defaulting to 1 and tipoarchivo defaulting to 0.
                ' The two guarded ALTERs that follow add the same columns to older copies. Rows
                ' that already exist get NULL in those columns, which the updates at the top of
                ' the method turn into 1 and 0 on the next call.
                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='EwPrestashopListado') CREATE TABLE [EwPrestashopListado] ([Id] [integer] NOT NULL,[Nombre] [char](40) NOT NULL,[tipo] integer NULL DEFAULT ((0)),[tipoarchivo] integer NULL DEFAULT ((0)),[momento] integer NULL DEFAULT ((0)),[Direccion] [char](254) NOT NULL,[Usuario] [char](100) NOT NULL,[Contrasena] [char](100) NOT NULL,[instruccion] text default '',[TitulosListado] bit default 1 null,[NumTienda] [int] NOT NULL,[existe] [int] NOT NULL,  CONSTRAINT [PK_EW-PrestaShop_Listado] PRIMARY KEY CLUSTERED ([id] ASC,[NumTienda] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EwPrestashopListado' and column_name='TitulosListado') alter table [" & comunes & "].[dbo].EwPrestashopListado add [TitulosListado] bit default 1 null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EwPrestashopListado' and column_name='tipoarchivo') alter table [" & comunes & "].[dbo].EwPrestashopListado add [tipoarchivo] integer NULL DEFAULT ((0))"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' The Icecat tables are created only when missing and are not altered later in
                ' this method. Their text columns use the Modern_Spanish_CS_AI collation
                ' explicitly, so comparisons against ERP columns with the same collation need no
                ' COLLATE clause.
                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatCategories') CREATE TABLE [dbo].[IcecatCategories]([ID] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[ParentCategory] [int] NULL,[LowPic] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Description] [text] COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatCategories] PRIMARY KEY CLUSTERED([ID] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatCategoryFeature') CREATE TABLE [dbo].[IcecatCategoryFeature]([CategoryFeature_ID] [int] NOT NULL,[CategoryFeatureGroup_ID] [int] NOT NULL,[ID] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[ID_Medida] [int] NULL,[Sign] [char](30) COLLATE Modern_Spanish_CS_AI NULL,[Activo] [bit] NULL,CONSTRAINT [PK_IcecatCategoryFeature] PRIMARY KEY CLUSTERED([CategoryFeature_ID] ASC,[CategoryFeatureGroup_ID] ASC,[ID] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY])ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatCategoryFeatureGroup') CREATE TABLE [dbo].[IcecatCategoryFeatureGroup]([CategoryFeatureGroup_id] [int] NOT NULL,[Category_Id] [int] NOT NULL,[FeatureGroup_id] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[LowPic] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatCategoryFeaturesList_1] PRIMARY KEY CLUSTERED([CategoryFeatureGroup_id] ASC,[Category_Id] ASC,[FeatureGroup_id] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatRestrictedValue') CREATE TABLE [dbo].[IcecatRestrictedValue]([ID] [int] NOT NULL,[RestrictedValue] [char](254) COLLATE Modern_Spanish_CS_AI NOT NULL,[Presta_ID] [int] NULL,[Imagen] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Activo] [bit] NULL,CONSTRAINT [PK_IcecatRestrictedValue] PRIMARY KEY CLUSTERED([ID] ASC,[RestrictedValue] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatFeatureGroup') CREATE TABLE [dbo].[IcecatFeatureGroup]([FeatureGroup_Id] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatFeatureGroup] PRIMARY KEY CLUSTERED ([FeatureGroup_Id] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatFeature') CREATE TABLE [dbo].[IcecatFeature]([Feature_Id] [int] NOT NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatFeature] PRIMARY KEY CLUSTERED([Feature_Id] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatProduct') CREATE TABLE [dbo].[IcecatProduct]([Id_product] [int] NOT NULL,[Category] [int] NULL,[Name] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Prod_id] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Title] [char](254) COLLATE Modern_Spanish_CS_AI NULL,[Supplier] [int] NULL,[ShortSummaryDescription] [text] COLLATE Modern_Spanish_CS_AI NULL,[LongSummaryDescription] [text] COLLATE Modern_Spanish_CS_AI NULL,[ReleaseDate] [smalldatetime] NULL,[EAN] [char](50) COLLATE Modern_Spanish_CS_AI NULL,[HighPic] [char](254) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatProduct] PRIMARY KEY CLUSTERED([Id_product] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select table_name from Information_Schema.tables where table_name='IcecatProductFeatures') CREATE TABLE [dbo].[IcecatProductFeatures]([Id_product] [int] NOT NULL,[CategoryFeature_ID] [int] NOT NULL,[CategoryFeatureGroup_ID] [int] NOT NULL,[Feature_ID] [int] NOT NULL,[Value] [char](500) COLLATE Modern_Spanish_CS_AI NULL,[Presentation_Value] [char](500) COLLATE Modern_Spanish_CS_AI NULL,CONSTRAINT [PK_IcecatProductFeatures] PRIMARY KEY CLUSTERED([Id_product] ASC,[CategoryFeature_ID] ASC,[CategoryFeatureGroup_ID] ASC,[Feature_ID] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY]"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' Each add checks comunes' Information_Schema first, so a rerun finds the column
                ' present and does nothing. When the table was just created above, most of these
                ' checks find the column already there.
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Peso') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add Peso numeric(15, 6) default 0 null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='caracEW') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add caracEW [char](18) default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Position') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add Position [integer] default 0 null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='nleft') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add nleft [integer] default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='nright') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add nright [integer] default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='active') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add active [integer] default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='MetaTitulo') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add MetaTitulo char(128) default '' null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='MetaKeywords') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add MetaKeywords char(254) default '' null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='MetaDescripcion') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add MetaDescripcion char(254) default '' null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Descripcion') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add Descripcion text default '' null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='Inactiva') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add Inactiva bit default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='ExcluirGrupos') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add ExcluirGrupos char(128) default '' null"
                cmdWeb.ExecuteNonQuery()
                ' A freshly created MultAsign table already has Seleccionado NOT NULL. This add
                ' applies only to copies that lack it, and those get it nullable with default 0.
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopMultAsign' and column_name='Seleccionado') alter table [" & comunes & "].[dbo].[EWPrestaShopMultAsign] add seleccionado [integer] default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='AdicionalesEW') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add AdicionalesEW varchar(1500) default '' null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='PrecioDesde') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add PrecioDesde numeric(15, 6) default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='PrecioHasta') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add PrecioHasta numeric(15, 6) default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProductos') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProductos [integer] default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdAscDes') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProdAscDes [integer] default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdCampoAdi') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProdCampoAdi char(3) default '' null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProductos2') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProductos2 [integer] default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdAscDes2') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProdAscDes2 [integer] default 0 null"
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='OrdenProdCampoAdi2') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add OrdenProdCampoAdi2 char(3) default '' null"
                cmdWeb.ExecuteNonQuery()

                ' NumTienda is added as a nullable column with a default. SQL Server fills the
                ' default only into rows inserted later, so rows that already exist get NULL. The
                ' updates below then set those rows to 0.
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='NumTienda') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] add NumTienda [integer] default 0 null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopMultAsign' and column_name='NumTienda') alter table [" & comunes & "].[dbo].[EWPrestaShopMultAsign] add NumTienda [integer] default 0 null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopTextos' and column_name='NumTienda') alter table [" & comunes & "].[dbo].[EWPrestaShopTextos] add NumTienda [integer] default 0 null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' isnull(NumTienda,99999)=99999 selects NULL rows, and also rows holding 99999
                ' itself, and sets them to 0. For example, NULL becomes 99999, matches, and is set
                ' to 0, while 3 does not match and stays. This must run before the NOT NULL
                ' change, which fails while any NULL remains.
                cmdWeb.CommandText = "update [" & comunes & "].[dbo].[EWPrestaShop] set NumTienda=0 where isnull(NumTienda,99999)=99999"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "update [" & comunes & "].[dbo].[EWPrestaShopCategorias] set NumTienda=0 where isnull(NumTienda,99999)=99999"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "update [" & comunes & "].[dbo].[EWPrestaShopMultAsign] set NumTienda=0 where isnull(NumTienda,99999)=99999"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "update [" & comunes & "].[dbo].[EWPrestaShopTextos] set NumTienda=0 where isnull(NumTienda,99999)=99999"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' Unlike the three statements after it, this one runs unguarded on every full run.
                ' The composite key on EWPrestaShop needs NumTienda to be NOT NULL.
                cmdWeb.CommandText = "alter table [" & comunes & "].[dbo].[EWPrestaShop] alter column NumTienda [integer] not null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' Guarded by is_nullable='YES', so it runs once per table. Once the column is NOT
                ' NULL, the check fails and nothing is altered.
                cmdWeb.CommandText = "if exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopCategorias' and column_name='NumTienda' and is_nullable='YES') alter table [" & comunes & "].[dbo].[EWPrestaShopCategorias] alter column NumTienda [integer] not null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopMultAsign' and column_name='NumTienda' and is_nullable='YES') alter table [" & comunes & "].[dbo].[EWPrestaShopMultAsign] alter column NumTienda [integer] not null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopTextos' and column_name='NumTienda' and is_nullable='YES') alter table [" & comunes & "].[dbo].[EWPrestaShopTextos] alter column NumTienda [integer] not null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' marcas and idioma get their columns in the Gestion database, while colores is
                ' looked up and altered in comunes. Each check queries the Information_Schema of
                ' the same database it alters.
                cmdWeb.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='marcas' and column_name='foto') alter table [" & Gestion & "].[dbo].marcas add [foto] [char](50) COLLATE Modern_Spanish_CS_AI default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='colores' and column_name='imagen') alter table [" & comunes & "].[dbo].colores add [imagen] [char](75) COLLATE Modern_Spanish_CS_AI default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idioma' and column_name='id_lang') alter table [" & Gestion & "].[dbo].[idioma] add id_lang [integer] default 0 null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idioma' and column_name='name_lang') alter table [" & Gestion & "].[dbo].[idioma] add name_lang char(50) default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' existe is added with default 1 here, while a freshly created AdiIdioma has it
                ' with default 0. Only copies that lack the column take this path.
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopAdiIdioma' and column_name='existe') alter table [" & comunes & "].[dbo].[EWPrestaShopAdiIdioma] add existe integer default 1 null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopAdiIdioma' and column_name='Traduccion') alter table [" & comunes & "].[dbo].[EWPrestaShopAdiIdioma] add [Traduccion] char(50) default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                ' Because the column is NOT NULL with a default, SQL Server writes 0 into every
                ' existing row as it adds the column. No follow-up update is needed, unlike the
                ' nullable NumTienda adds above.
                cmdWeb.CommandText = "if not exists (Select column_name from [" & comunes & "].Information_Schema.Columns where table_name='EWPrestaShopAdiIdioma' and column_name='NumTienda') alter table [" & comunes & "].[dbo].[EWPrestaShopAdiIdioma] add [NumTienda] [int] default 0 NOT NULL"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' idi_art gets meta columns and the text columns amplia and observa in Gestion.
                ' The same three meta columns are added to articulo in MultiIdi just below.
                cmdWeb.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='MetaTitulo') alter table [" & Gestion & "].[dbo].[idi_art] add MetaTitulo varchar(1000) default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='MetaDescription') alter table [" & Gestion & "].[dbo].[idi_art] add MetaDescription varchar(1000) default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='MetaKeywords') alter table [" & Gestion & "].[dbo].[idi_art] add MetaKeywords varchar(1000) default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                cmdWeb.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='amplia') alter table [" & Gestion & "].[dbo].[idi_art] add amplia text default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()
                cmdWeb.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='idi_art' and column_name='observa') alter table [" & Gestion & "].[dbo].[idi_art] add observa text default '' null"
                myLog(cmdWeb.CommandText, True, True)
                cmdWeb.ExecuteNonQuery()

                ' MultiIdi must hold a string here. When it is empty or only spaces, the articulo
                ' columns in that database are not added.
                If MultiIdi.Trim <> "" Then
                    cmdWeb.CommandText = "if not exists (Select column_name from [" & MultiIdi & "].Information_Schema.Columns where table_name='articulo' and column_name='MetaTitulo') alter table [" & MultiIdi & "].[dbo].[articulo] add MetaTitulo varchar(1000) default '' null"
                    myLog(cmdWeb.CommandText, True, True)
                    cmdWeb.ExecuteNonQuery()
                    cmdWeb.CommandText = "if not exists (Select column_name from [" & MultiIdi & "].Information_Schema.Columns where table_name='articulo' and column_name='MetaDescription') alter table [" & MultiIdi & "].[dbo].[articulo] add MetaDescription varchar(1000) default '' null"
                    myLog(cmdWeb.CommandText, True, True)
                    cmdWeb.ExecuteNonQuery()
                    cmdWeb.CommandText = "if not exists (Select column_name from [" & MultiIdi & "].Information_Schema.Columns where table_name='articulo' and column_name='MetaKeywords') alter table [" & MultiIdi & "].[dbo].[articulo] add MetaKeywords varchar(1000) default '' null"
                    myLog(cmdWeb.CommandText, True, True)
                    cmdWeb.ExecuteNonQuery()
                End If

                If Not modoConsola Then
                    Form_espere.TextBox1.Text = "Alter tables..."
                End If

                ' The same pattern repeats for five tables. It reads the table's current primary
                ' key name from sysobjects (xtype 'PK'). If a key exists under another name, it
                ' drops that key and sets the flag. If no key exists, it sets the flag. When the
                ' flag is set, it adds the expected key leading with NumTienda. When the name
                ' already matches, nothing changes.
                Try
                    Dim nom_pkr As String
                    Dim nom_pke As String = "pk_Tienda_Config"
                    Dim cambiar_primary As Boolean = False
                    cmdWeb.CommandText = "SELECT T2.* FROM [" & comunes & "].dbo.sysobjects T1 INNER JOIN [" & comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShop' AND T2.xtype = 'PK'"
                    ' The reader is closed before any other command runs, because a SqlConnection
                    ' without MARS refuses a second command while a reader is still open on it.
                    Dim lector_pr As SqlDataReader = cmdWeb.ExecuteReader()

                    If lector_pr.Read() Then
                        nom_pkr = Trim(lector_pr("name").ToString)
                        lector_pr.Close()

                        If nom_pkr <> nom_pke Then
                            cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShop DROP CONSTRAINT [" & nom_pkr & "]"
                            myLog(cmdWeb.CommandText, True, True)
                            cmdWeb.ExecuteNonQuery()
                            cambiar_primary = True
                        End If
                    Else
                        cambiar_primary = True
                        lector_pr.Close()
                    End If
                    If cambiar_primary Then
                        ' On EWPrestaShop the key was dropped earlier in this run, so no key is
                        ' found and this add runs on every full run. It fails if two rows share
                        ' the same (NumTienda, Configuracion). The failure is logged, and the
                        ' remaining key rebuilds and the ofertas column in this Try are skipped.
                        cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShop ADD CONSTRAINT " & nom_pke & " PRIMARY KEY (NumTienda,Configuracion)"
                        myLog(cmdWeb.CommandText, True, True)
                        cmdWeb.ExecuteNonQuery()
                    End If

                    nom_pke = "pk_Tienda_Id"
                    cambiar_primary = False
                    cmdWeb.CommandText = "SELECT T2.* FROM [" & comunes & "].dbo.sysobjects T1 INNER JOIN [" & comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopCategorias' AND T2.xtype = 'PK'"
                    myLog(cmdWeb.CommandText, True, True)
                    lector_pr = cmdWeb.ExecuteReader()
                    If lector_pr.Read() Then
                        nom_pkr = Trim(lector_pr("name").ToString)
                        lector_pr.Close()
                        If nom_pkr <> nom_pke Then
                            cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShopCategorias DROP CONSTRAINT [" & nom_pkr & "]"
                            myLog(cmdWeb.CommandText, True, True)
                            cmdWeb.ExecuteNonQuery()
                            cambiar_primary = True
                        End If
                    Else
                        cambiar_primary = True
                        lector_pr.Close()
                    End If
                    If cambiar_primary Then
                        ' With (NumTienda, Id) as the key, one category Id may appear once per
                        ' shop number. If the drop above succeeded but this add fails on
                        ' duplicates, the table stays without a primary key.
                        cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShopCategorias ADD CONSTRAINT " & nom_pke & " PRIMARY KEY (NumTienda,Id)"
                        myLog(cmdWeb.CommandText, True, True)
                        cmdWeb.ExecuteNonQuery()
                    End If

                    nom_pke = "pk_Tienda_IdFamSubMarCar"
                    cambiar_primary = False
                    cmdWeb.CommandText = "SELECT T2.* FROM [" & comunes & "].dbo.sysobjects T1 INNER JOIN [" & comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopMultAsign' AND T2.xtype = 'PK'"
                    lector_pr = cmdWeb.ExecuteReader()
                    If lector_pr.Read() Then
                        nom_pkr = Trim(lector_pr("name").ToString)
                        lector_pr.Close()
                        If nom_pkr <> nom_pke Then
                            cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShopMultAsign DROP CONSTRAINT [" & nom_pkr & "]"
                            myLog(cmdWeb.CommandText, True, True)
                            cmdWeb.ExecuteNonQuery()
                            cambiar_primary = True
                        End If
                    Else
                        cambiar_primary = True
                        lector_pr.Close()
                    End If
                    If cambiar_primary Then
                        ' A six-column key. The string columns FamiliaEw, SubFamiliaEw, MarcaEw
                        ' and CaracEw join NumTienda and Id, so any NULL in them makes the add
                        ' fail.
                        cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShopMultAsign ADD CONSTRAINT " & nom_pke & " PRIMARY KEY (NumTienda,Id,FamiliaEw,SubFamiliaEw,MarcaEw,CaracEw)"
                        cmdWeb.ExecuteNonQuery()
                    End If

                    nom_pke = "pk_Tienda_CatIdiomaTienda"
                    cambiar_primary = False
                    cmdWeb.CommandText = "SELECT T2.* FROM [" & comunes & "].dbo.sysobjects T1 INNER JOIN [" & comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopCatIdioma' AND T2.xtype = 'PK'"
                    lector_pr = cmdWeb.ExecuteReader()
                    If lector_pr.Read() Then
                        nom_pkr = Trim(lector_pr("name").ToString)
                        lector_pr.Close()
                        If nom_pkr <> nom_pke Then
                            cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShopCatIdioma DROP CONSTRAINT [" & nom_pkr & "]"
                            myLog(cmdWeb.CommandText, True, True)
                            cmdWeb.ExecuteNonQuery()
                            cambiar_primary = True
                        End If
                    Else
                        cambiar_primary = True
                        lector_pr.Close()
                    End If
                    If cambiar_primary Then
                        ' A table created by this method moves from PK_EW-PrestaShop_CatIdioma to
                        ' this name on its first full run. Later runs find the name matching and
                        ' leave the key alone.
                        cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShopCatIdioma ADD CONSTRAINT " & nom_pke & " PRIMARY KEY (NumTienda,Id,Idioma)"
                        myLog(cmdWeb.CommandText, True, True)
                        cmdWeb.ExecuteNonQuery()
                    End If

                    nom_pke = "pk_Tienda_IdTxt"
                    cambiar_primary = False
                    cmdWeb.CommandText = "SELECT T2.* FROM [" & comunes & "].dbo.sysobjects T1 INNER JOIN [" & comunes & "].dbo.sysobjects T2 ON T1.id = T2.parent_obj WHERE T1.name = 'EWPrestaShopTextos' AND T2.xtype = 'PK'"
                    lector_pr = cmdWeb.ExecuteReader()
                    If lector_pr.Read() Then
                        nom_pkr = Trim(lector_pr("name").ToString)
                        lector_pr.Close()
                        If nom_pkr <> nom_pke Then
                            cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShopTextos DROP CONSTRAINT [" & nom_pkr & "]"
                            myLog(cmdWeb.CommandText, True, True)
                            cmdWeb.ExecuteNonQuery()
                            cambiar_primary = True
                        End If
                    Else
                        cambiar_primary = True
                        lector_pr.Close()
                    End If
                    If cambiar_primary Then
                        ' Same rule for texts: one Id per shop number.
                        cmdWeb.CommandText = "ALTER TABLE [" & comunes & "].dbo.EWPrestaShopTextos ADD CONSTRAINT " & nom_pke & " PRIMARY KEY (NumTienda,Id)"
                        myLog(cmdWeb.CommandText, True, True)
                        cmdWeb.ExecuteNonQuery()
                    End If

                    ' This column is added only when every key step above succeeded, because it
                    ' sits in the same Try.
                    cmdWeb.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='ofertas' and column_name='tarifa') alter table [" & Gestion & "].[dbo].[ofertas] add tarifa char(2) COLLATE Modern_Spanish_CS_AI default '' null"
                    cmdWeb.ExecuteNonQuery()
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try


                If Not modoConsola Then
                    Form_espere.TextBox1.Text = "comprobando familias..."
                End If

                ' Data work runs on a second connection, scn, through one command, scm.
                ' CommandTimeout 12000 gives each statement up to 12000 seconds, which the
                ' full-table inserts and updates below may need on large article tables.
                Dim scn As New SqlClient.SqlConnection
                Dim scm As New SqlClient.SqlCommand
                Try
                    scm.CommandTimeout = 12000

                    If scn.State = ConnectionState.Open Then scn.Close()

                    scn.ConnectionString = "data source=" & instancia & "; initial catalog=" & comunes & ";uid=" & UsuarioSQL & "; pwd=" & PwdSQL & "; integrated security=no"
                    scn.Open()

                    scm.Connection = scn
                    ' The default codes are the first characters of
                    ' PrefijoFamiliasSubfamiliasMarcas, cut to each code length. With prefix "ABC"
                    ' and a family length of 2, @familia is "AB". If the length exceeds the
                    ' prefix, Left returns the whole prefix. Concatenating with "" turns a Nothing
                    ' account into an empty string.
                    scm.Parameters.AddWithValue("@familia", Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoFamilia))
                    scm.Parameters.AddWithValue("@subfamilia", Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoSubFamilia))
                    scm.Parameters.AddWithValue("@marca", Left(PrefijoFamiliasSubfamiliasMarcas, LongitudCodigoMarca))
                    scm.Parameters.AddWithValue("@ctaCompra", "" & CtaCompra)
                    scm.Parameters.AddWithValue("@ctaVenta", "" & CtaVenta)
                    ' Default family 'Varios', subfamily 'Varios' and brand 'No definida' are
                    ' inserted only when their code is missing. Existing rows keep their names and
                    ' accounts.
                    scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.familias where codigo=@familia) insert into [" & Gestion & "].dbo.familias (codigo,nombre,cta_compra,cta_venta) values (@familia,'Varios',@ctaCompra,@ctaVenta)"
                    myLog(scm.CommandText, True, True)
                    scm.ExecuteNonQuery()
                    scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.subfam where codigo=@subfamilia) insert into [" & Gestion & "].dbo.subfam (codigo,nombre) values (@subfamilia,'Varios')"
                    myLog(scm.CommandText, True, True)
                    scm.ExecuteNonQuery()

                    scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.marcas where codigo=@marca) insert into [" & Gestion & "].dbo.marcas (codigo,nombre) values (@marca,'No definida')"
                    myLog(scm.CommandText, True, True)
                    scm.ExecuteNonQuery()

                    ' Articles with a blank subfamily are pointed at the default subfamily, which
                    ' already exists at this point. Blank familia and marca are not reassigned
                    ' here.
                    scm.CommandText = "update [" & Gestion & "].dbo.articulo set subfamilia=@subfamilia where rtrim(subfamilia)=''"
                    scm.ExecuteNonQuery()
                    ' Any brand, family or subfamily code used by an article but absent from its
                    ' catalog table is inserted, named after its own code. GROUP BY yields one row
                    ' per code, so several articles sharing a code cannot cause duplicate inserts.
                    ' Blank codes are excluded.
                    scm.CommandText = "insert into [" & Gestion & "].dbo.marcas (codigo,nombre) select marca as codigo,marca as nombre from [" & Gestion & "].dbo.articulo where rtrim(marca)<>'' and marca not in (select codigo from [" & Gestion & "].dbo.marcas) group by marca"
                    myLog(scm.CommandText, True, True)
                    scm.ExecuteNonQuery()
                    scm.CommandText = "insert into [" & Gestion & "].dbo.familias (codigo,nombre,cta_compra,cta_venta) select familia as codigo,familia as nombre,@ctaCompra,@ctaVenta from [" & Gestion & "].dbo.articulo where rtrim(familia)<>'' and familia not in (select codigo from [" & Gestion & "].dbo.familias) group by familia"
                    myLog(scm.CommandText, True, True)
                    scm.ExecuteNonQuery()
                    scm.CommandText = "insert into [" & Gestion & "].dbo.subfam (codigo,nombre) select subfamilia as codigo,subfamilia as nombre from [" & Gestion & "].dbo.articulo where rtrim(subfamilia)<>'' and subfamilia not in (select codigo from [" & Gestion & "].dbo.subfam) group by subfamilia"
                    myLog(scm.CommandText, True, True)
                    scm.ExecuteNonQuery()
                    ' The parameters are removed so the commands that follow run without them. If
                    ' a statement above throws, Clear is skipped, but no later statement
                    ' references these names.
                    scm.Parameters.Clear()

                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try

                If Not modoConsola Then
                    Form_espere.TextBox1.Text = "Campos adicionales."
                End If

                Try
                    ' The whole extra-field block is skipped when Form1.ComboBox30 has index 2
                    ' selected. These statements use scm, so they need scn to have opened above;
                    ' if it did not, each call throws and the error is logged.
                    If Form1.ComboBox30.SelectedIndex <> 2 Then
                        myLog(Now() & " Creando campo adicional", True, True)
                        ' The setting is compared as the exact text "True". Any other value,
                        ' including an empty one, creates the '###' field. PorDefectoNoPublicar
                        ' then chooses which of the two names it carries, and the name is
                        ' rewritten on each run, so changing that setting renames the field.
                        If RecuperarValoresConfiguracion("OpcPublicar", False).ToString <> "True" Then
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='###') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('###','No publicar Prestashop',1,1,'L',1,0)"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                            If RecuperarValoresConfiguracion("PorDefectoNoPublicar", False).ToString = "True" Then
                                scm.CommandText = "update [" & Gestion & "].dbo.mcampos set nombre='Publicar en Prestashop' where codigo='###'"
                                myLog(scm.CommandText, True, True)
                                scm.ExecuteNonQuery()
                            Else
                                scm.CommandText = "update [" & Gestion & "].dbo.mcampos set nombre='No publicar Prestashop' where codigo='###'"
                                myLog(scm.CommandText, True, True)
                                scm.ExecuteNonQuery()
                            End If
                        Else
                            ' Deletion goes through execERP rather than scm. It removes only the
                            ' field definition; multicam rows for that field are handled by the
                            ' clean-up at the end of this block.
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='###' ", 4)
                        End If

                        ' Each checkbox follows the same rule: unchecked makes sure the field
                        ' exists, checked deletes it. CheckBox77 below is the reverse, creating
                        ' '#A5' only when checked. '@#@' and '#@@' are created whenever the block
                        ' runs.
                        If Form1.CheckBox45.Checked = False Then
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='##$') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('##$','No Venta Prestashop',1,1,'L',1,0)"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='##$' ", 4)
                        End If

                        scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='@#@') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('@#@','Destacado Prestashop',1,1,'L',1,0)"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()

                        If Form1.CheckBox39.Checked = False Then
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#@#') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#@#','Txt Si  Disponible',1,1,'C',50,0)"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#@#' ", 4)
                        End If

                        If Form1.CheckBox27.Checked = False Then
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='##@') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('##@','Txt No Disponible',1,1,'C',50,0)"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='##@' ", 4)
                        End If

                        scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#@@') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#@@','Peso Prestashop',1,1,'C',20,0)"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()

                        If Form1.CheckBox40.Checked = False Then
                            ' For '#A0' to '#A4' an existing field also has its longitud reset, to
                            ' 128, 254 or 20, so a field created earlier with another width is
                            ' brought to the width used here.
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A0') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A0','Meta Título',1,1,'C',128,0) else update [" & Gestion & "].dbo.mcampos set longitud=128 where codigo='#A0'"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A0' ", 4)
                        End If

                        If Form1.CheckBox42.Checked = False Then
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A1') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A1','Meta Keywords',1,1,'C',254,0) else update [" & Gestion & "].dbo.mcampos set longitud=254 where codigo='#A1'"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A1' ", 4)
                        End If

                        If Form1.CheckBox41.Checked = False Then
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A2') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A2','Meta Description',1,1,'C',254,0) else update [" & Gestion & "].dbo.mcampos set longitud=254 where codigo='#A2'"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A2' ", 4)
                        End If

                        If Form1.CheckBox73.Checked = False Then
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A3') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A3','Nombre Web',1,1,'C',254,0) else update [" & Gestion & "].dbo.mcampos set longitud=254 where codigo='#A3'"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A3' ", 4)
                        End If

                        If Form1.CheckBox76.Checked = False Then
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A4') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A4','Incremento Portes',1,1,'C',20,0) else update [" & Gestion & "].dbo.mcampos set longitud=20 where codigo='#A4'"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A4' ", 4)
                        End If

                        If Form1.CheckBox77.Checked = True Then
                            scm.CommandText = "if not exists (select codigo from [" & Gestion & "].dbo.mcampos where codigo='#A5') insert into [" & Gestion & "].dbo.mcampos (codigo,nombre,articulo,init,tipo,longitud,fichero) values ('#A5','Artículo Montaje',1,1,'L',1,0)"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                        Else
                            execERP("delete from [" & Gestion & "].dbo.mcampos where codigo='#A5' ", 4)
                        End If

                        ' Removes multicam rows whose campo no longer exists in mcampos, but only
                        ' where the value is blank or spaces. Rows that still carry data are kept.
                        ' This covers any removed field, not only the ones deleted above.
                        execERP("delete  from [" & Gestion & "].dbo.multicam where campo Not in (select codigo from [" & Gestion & "].dbo.mcampos) And rtrim(ltrim(valor)) = ''", 4)
                    End If
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try

                If Not modoConsola Then
                    Form_espere.TextBox1.Text = "Campos adicionales..."
                End If

                Dim longcodigo_art As Integer
                Dim longcodigo_multicam As Integer
                Dim reader As SqlClient.SqlDataReader
                ' "where 1=2" returns no rows, only metadata. GetSchemaTable exposes ColumnSize,
                ' so a char(28) codigo yields 28. The code assumes both tables have a codigo
                ' column; otherwise drs(0) throws and the error reaches the outer Catch.
                scm.CommandText = "select t1.codigo from [" & Gestion & "].dbo.articulo t1 where 1=2"
                reader = scm.ExecuteReader()
                Dim schemaTable As DataTable = reader.GetSchemaTable
                Dim drs As DataRow() = schemaTable.Select("ColumnName='codigo'")
                longcodigo_art = CType(drs(0).Item("ColumnSize"), Integer)
                reader.Close()
                scm.CommandText = "select t1.codigo from [" & Gestion & "].dbo.multicam t1 where 1=2"
                reader = scm.ExecuteReader()
                schemaTable = reader.GetSchemaTable
                drs = schemaTable.Select("ColumnName='codigo'")
                longcodigo_multicam = CType(drs(0).Item("ColumnSize"), Integer)
                reader.Close()
                Try
                    ' Rebuild when article codes are wider than multicam.codigo, or when
                    ' AnchoMaximoValorMulticam is below 254. For example, articulo.codigo char(30)
                    ' against multicam.codigo char(20) gives 30 > 20. The key and indexes are
                    ' dropped first because SQL Server refuses ALTER COLUMN on indexed or key
                    ' columns.
                    If longcodigo_art > longcodigo_multicam Or AnchoMaximoValorMulticam < 254 Then
                        scm.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'pk__" & Gestion & "__multicam__ficcodcam') ALTER TABLE [" & Gestion & "].[dbo].[multicam] DROP CONSTRAINT [pk__" & Gestion & "__multicam__ficcodcam]"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()

                        scm.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'campo') DROP INDEX [campo] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        scm.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'codigo') DROP INDEX [codigo] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        scm.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'fcvalor') DROP INDEX [fcvalor] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        scm.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'campcod') DROP INDEX [campcod] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        scm.CommandText = "IF  EXISTS (SELECT * FROM [" & Gestion & "].sys.indexes WHERE object_id = OBJECT_ID(N'[" & Gestion & "].[dbo].[multicam]') AND name = N'primary2') DROP INDEX [primary2] ON [" & Gestion & "].[dbo].[multicam] WITH ( ONLINE = OFF )"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()

                        ' CODIGO is widened only when article codes are wider than multicam's.
                        ' It takes exactly the width of articulo.codigo.
                        If longcodigo_art > longcodigo_multicam Then
                            myLog(scm.CommandText, True, True)
                            scm.CommandText = "alter table [" & Gestion & "].dbo.multicam ALTER column [CODIGO] [char](" & longcodigo_art & ") COLLATE Modern_Spanish_CS_AI NOT NULL"
                            scm.ExecuteNonQuery()
                        End If
                        ' valor is set to char(254) on every rebuild, including one triggered only
                        ' by the code widths.
                        scm.CommandText = "alter table [" & Gestion & "].dbo.multicam ALTER column [valor] [char](254) COLLATE Modern_Spanish_CS_AI NULL"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        If Not modoConsola Then
                            Form_espere.TextBox1.Text = "creamos indices..."
                        End If

                        ' The indexes go to the eurowini filegroup and the clustered key to
                        ' eurowind. If the Gestion database lacks either filegroup, the statement
                        ' fails, the error is logged, and the indexes not yet recreated stay
                        ' missing.
                        scm.CommandText = "CREATE NONCLUSTERED INDEX [campo] ON [" & Gestion & "].[dbo].[multicam] ( [CAMPO] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        scm.CommandText = "CREATE NONCLUSTERED INDEX [codigo] ON [" & Gestion & "].[dbo].[multicam] ( [CODIGO] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        scm.CommandText = "CREATE NONCLUSTERED INDEX [fcvalor] ON [" & Gestion & "].[dbo].[multicam] ( [fichero] ASC,[campo] ASC,[valor] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        scm.CommandText = "CREATE NONCLUSTERED INDEX [campcod] ON [" & Gestion & "].[dbo].[multicam] ( [CODIGO] ASC,[campo] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        scm.CommandText = "CREATE NONCLUSTERED INDEX [primary2] ON [" & Gestion & "].[dbo].[multicam] ( [fichero] ASC,[CODIGO] ASC,[campo] ASC )WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowini]"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                        scm.CommandText = "ALTER TABLE [" & Gestion & "].[dbo].[multicam] ADD  CONSTRAINT [pk__" & Gestion & "__multicam__ficcodcam] PRIMARY KEY CLUSTERED ([FICHERO] ASC,[CODIGO] ASC,[CAMPO] ASC)WITH (PAD_INDEX  = OFF, SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, ONLINE = OFF) ON [eurowind]"
                        myLog(scm.CommandText, True, True)
                        scm.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try

                Try
                    Dim contador As Single = 0
                    ' The fill runs only when there is at least one article. Rows with a NULL code
                    ' are removed first from articulo, mcampos and multicam, so they cannot take
                    ' part in the joins below.
                    scm.CommandText = "select count(*) as contador from [" & Gestion & "].dbo.articulo"
                    myLog(scm.CommandText, True, True)
                    reader = scm.ExecuteReader()
                    If reader.Read Then
                        If reader.Item("contador") > 0 Then
                            reader.Close()
                            scm.CommandText = "delete from [" & Gestion & "].dbo.articulo where isnull(codigo,'########')='########'"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                            scm.CommandText = "delete from [" & Gestion & "].dbo.mcampos where isnull(codigo,'########')='########'"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                            scm.CommandText = "delete from [" & Gestion & "].dbo.multicam where isnull(codigo,'########')='########'"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                            ' The right join on 1=1 pairs every article with every mcampos field
                            ' that has articulo=1 and is in the listed codes. The left join then
                            ' keeps the pairs with no multicam row. Codes are compared trimmed, so
                            ' a row that differs only in spaces counts as present. This TOP 1 only
                            ' tests whether any pair is missing.
                            scm.CommandText = "select TOP 1 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t2.codigo in ('###','##$','@#@','#@#','##@','#@@','#A0','#A1','#A2','#A3','#A4','#A5','#A6') "
                            myLog(scm.CommandText, True, True)
                            reader = scm.ExecuteReader()
                            ' Each pass inserts at most 10000 missing pairs and then probes again.
                            ' With 25000 missing pairs, the passes insert 10000, 10000 and 5000,
                            ' the fourth probe finds nothing, and contador ends at 3. The reader
                            ' is closed before each insert because scm shares one connection.
                            While reader.Read
                                contador = contador + 1
                                If Not modoConsola Then
                                    Form_espere.TextBox1.Text = "Creando campos adicionales: " & contador
                                End If
                                myLog(Now() & " Añadiendo bloque: " & contador, True, True)
                                reader.Close()
                                scm.CommandText = "insert into [" & Gestion & "].dbo.multicam (fichero,codigo,campo,valor) select TOP 10000 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t2.codigo in ('###','##$','@#@','#@#','##@','#@@','#A0','#A1','#A2','#A3','#A4','#A5','#A6') "
                                myLog(scm.CommandText, True, True)
                                scm.ExecuteNonQuery()
                                scm.CommandText = "select TOP 1 'ARTICULO' as fichero,t1.codigo,t2.codigo as campo,'' as valor from [" & Gestion & "].dbo.articulo t1 right join [" & Gestion & "].dbo.mcampos t2 on 1=1 left join [" & Gestion & "].dbo.multicam t3 on ltrim(rtrim(t1.codigo))=ltrim(rtrim(t3.codigo)) and ltrim(rtrim(t2.codigo))=ltrim(rtrim(t3.campo)) where coalesce(t3.codigo,'')='' and coalesce(t3.campo,'')='' and t2.articulo=1 and t2.codigo in ('###','##$','@#@','#@#','##@','#@@','#A0','#A1','#A2','#A3','#A4','#A5','#A6') "
                                myLog(scm.CommandText, True, True)
                                reader = scm.ExecuteReader()
                            End While
                            reader.Close()
                            ' Rows whose valor is NULL get an empty string, covering rows created
                            ' elsewhere with no value. Rows inserted above already have ''.
                            scm.CommandText = "update [" & Gestion & "].dbo.multicam set valor='' where isnull(valor,'########')='########'"
                            myLog(scm.CommandText, True, True)
                            scm.ExecuteNonQuery()
                            If Not modoConsola Then
                                Form_espere.TextBox1.Text = "Espere..."
                            End If

                        Else
                            reader.Close()
                        End If
                    Else
                        reader.Close()
                    End If
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try

                Try
                    ' Same batching for prices: every article paired with every tarifa that has no
                    ' pvp row is inserted with pvp 0 and pvpiva 0, at most 5000 per pass, until
                    ' the probe returns nothing. Unlike the multicam fill, codes are compared
                    ' without trimming.
                    scm.CommandText = "select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
                    reader = scm.ExecuteReader()
                    While reader.Read
                        reader.Close()
                        scm.CommandText = "insert into [" & Gestion & "].dbo.pvp (articulo,tarifa,pvp,pvpiva) select top 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
                        scm.ExecuteNonQuery()
                        scm.CommandText = "select TOP 5000 t1.codigo as articulo,t2.codigo as tarifa,0 as pvp,0 as pvpiva from [" & Gestion & "].dbo.articulo t1 left join [" & Gestion & "].dbo.tarifas t2 on 1=1 left join [" & Gestion & "].dbo.pvp t3 on t1.codigo=t3.articulo and t2.codigo=t3.tarifa where coalesce(t3.articulo,'')='' and coalesce(t3.tarifa,'')=''"
                        reader = scm.ExecuteReader()
                    End While
                    reader.Close()
                Catch ex As Exception
                    myLog(ex.ToString, True, True)
                End Try

                Try
                    myLog(Now() & " Creando campos 'internet'", True, True)
                    ' Adds Internet bit columns to familias, subfam, marcas and mcampos, Fecha to
                    ' d_pedive and puntos to articulo in Gestion, each only when missing. modCol
                    ' then handles the menu column on EWPrestaShopCategorias. A failure stops the
                    ' rest of this list and is logged.
                    scm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='familias' and column_name='Internet') alter table [" & Gestion & "].[dbo].familias add Internet bit default 0 null"
                    scm.ExecuteNonQuery()
                    scm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='subfam' and column_name='Internet') alter table [" & Gestion & "].[dbo].subfam add Internet bit default 0 null"
                    scm.ExecuteNonQuery()
                    scm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='marcas' and column_name='Internet') alter table [" & Gestion & "].[dbo].marcas add Internet bit default 0 null"
                    scm.ExecuteNonQuery()
                    scm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='mcampos' and column_name='Internet') alter table [" & Gestion & "].[dbo].mcampos add Internet bit default 0 null"
                    scm.ExecuteNonQuery()
                    scm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='d_pedive' and column_name='Fecha') alter table [" & Gestion & "].[dbo].d_pedive add Fecha [smalldatetime] NULL"
                    scm.ExecuteNonQuery()
                    scm.CommandText = "if not exists (Select column_name from [" & Gestion & "].Information_Schema.Columns where table_name='articulo' and column_name='puntos') alter table [" & Gestion & "].[dbo].articulo add puntos numeric(20,4) default 0 null"
                    scm.ExecuteNonQuery()
                    modCol("EWPrestaShopCategorias", "menu", " bit default 0 not null ", "")

                Catch ex As Exception
                    myLog("Error creando campos internet" & ex.ToString, True, True)
                End Try

                reader = Nothing
                scm = Nothing

                scm = Nothing
                reader = Nothing
                ' Only scn is closed here. cnWeb is closed after the enclosing Try, so it closes
                ' whether or not the work above completed.
                scn.Close()

                ' The version is written once the structure work has run to here. A run that
                ' stops earlier leaves the file as it was, so the next start runs it again. If the
                ' folder does not exist, the write throws and the error is logged.
                My.Computer.FileSystem.WriteAllText(archControl, versionActual, False)
            Catch ex As Exception
                ' Any error that escapes the blocks above skips the control-file write, so the
                ' next start repeats the structure run.
                myLog(ex.ToString, True, True)
            End Try

            ' Closing cnWeb and creating the Amazon tables both happen even when the inner work
            ' failed. Only an early exit on a matching version, or a failure while loading
            ' Gestion, skips them.
            cnWeb.Close()
            ' The Amazon tables (filters, Rainforest data, products) of Comunes.
            ErpToAmazon.crearTaulesAmazon()
        Catch ex As Exception
            ' Any error not caught above ends the run here and is logged.
            myLog("Error general en crearEstructuras " & ex.ToString, True, True)
        End Try

    End Sub

End Class
