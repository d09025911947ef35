-- Seed of the stand-in for SQL Server: the common database of a Eurowin group (config.ini [COMUNES]
-- EWCOMUNES), apart from the s50 group's COMUNES: its years point at 2025EW, its lots at EWLOTES.
-- The tables and rows of COMUNES.sql, ejercici with Eurowin's year column [any], the cash customer of
-- the company (codcom.clivarios), and the EWPrestaShop rows of shop 0 that point the group at the
-- loopback hosts of stubs/prestashop/hosts.sh (as config.sql does for COMUNES) with its shop settings.
-- Colours keep Eurowin's rgb as a number (blue, green, red bytes), which the upload turns into #rrggbb.
CREATE TABLE [dbo].[ejercici] ([codigo] [char](4) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), [conexion] [char](20) NULL, [predet] [bit] NULL DEFAULT ((0)),
  [grupo] [char](10) NULL DEFAULT (''), [fecha_ini] [datetime] NULL, [fecha_fin] [datetime] NULL, [any] [char](4) NULL DEFAULT (''),
  CONSTRAINT [PK_ejercici] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[ejercici] (codigo, nombre, conexion, predet, grupo, fecha_ini, fecha_fin, [any]) VALUES ('2024', 'Ejercicio 2024', '2024EW', 0, '', '20240101', '20241231', '2024')
INSERT INTO [dbo].[ejercici] (codigo, nombre, conexion, predet, grupo, fecha_ini, fecha_fin, [any]) VALUES ('2025', 'Ejercicio 2025', '2025EW', 1, '', '20250101', '20251231', '2025')

CREATE TABLE [dbo].[modulos] ([nombre] [char](10) NOT NULL, [tablas] [char](20) NULL DEFAULT (''), [activo] [bit] NULL DEFAULT ((1)),
  CONSTRAINT [PK_modulos] PRIMARY KEY CLUSTERED ([nombre] ASC))
INSERT INTO [dbo].[modulos] (nombre, tablas, activo) VALUES ('LOTES', 'EWLOTES', 1)

CREATE TABLE [dbo].[colores] ([codigo] [char](3) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), [grupo] [char](3) NULL DEFAULT (''),
  [rgb] [char](10) NULL DEFAULT (''), [imagen] [char](150) NULL DEFAULT (''), [orden] [int] NULL DEFAULT ((0)),
  CONSTRAINT [PK_colores] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[colores] (codigo, nombre, grupo, rgb) VALUES ('BLA', 'Blanco', '', '16777215')
INSERT INTO [dbo].[colores] (codigo, nombre, grupo, rgb) VALUES ('NEG', 'Negro', '', '0')
INSERT INTO [dbo].[colores] (codigo, nombre, grupo, rgb) VALUES ('ROJ', 'Rojo', '', '255')
INSERT INTO [dbo].[colores] (codigo, nombre, grupo, rgb) VALUES ('AZU', 'Azul', '', '16711680')

CREATE TABLE [dbo].[tallas] ([codigo] [char](3) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), [grupo] [char](3) NULL DEFAULT (''),
  [rgb] [char](10) NULL DEFAULT (''), [imagen] [char](150) NULL DEFAULT (''), [orden] [int] NULL DEFAULT ((0)),
  CONSTRAINT [PK_tallas] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[tallas] (codigo, nombre, orden) VALUES ('S', 'Pequeña', 1)
INSERT INTO [dbo].[tallas] (codigo, nombre, orden) VALUES ('M', 'Mediana', 2)
INSERT INTO [dbo].[tallas] (codigo, nombre, orden) VALUES ('L', 'Grande', 3)

CREATE TABLE [dbo].[tallgrup] ([grupo] [char](3) NOT NULL, [talla] [char](3) NOT NULL, [orden] [int] NULL DEFAULT ((0)))
INSERT INTO [dbo].[tallgrup] (grupo, talla, orden) VALUES ('ROP', 'S', 1)
INSERT INTO [dbo].[tallgrup] (grupo, talla, orden) VALUES ('ROP', 'M', 2)
INSERT INTO [dbo].[tallgrup] (grupo, talla, orden) VALUES ('ROP', 'L', 3)

CREATE TABLE [dbo].[art_colo] ([articulo] [char](15) NOT NULL, [color] [char](3) NOT NULL)
INSERT INTO [dbo].[art_colo] (articulo, color) VALUES ('CAM001', 'BLA')
INSERT INTO [dbo].[art_colo] (articulo, color) VALUES ('CAM001', 'NEG')

CREATE TABLE [dbo].[art_tall] ([articulo] [char](15) NOT NULL, [talla] [char](3) NOT NULL)
INSERT INTO [dbo].[art_tall] (articulo, talla) VALUES ('CAM001', 'S')
INSERT INTO [dbo].[art_tall] (articulo, talla) VALUES ('CAM001', 'M')

CREATE TABLE [dbo].[paises] ([codigo] [char](3) NOT NULL, [nombre] [char](40) NULL DEFAULT (''), [letra] [char](2) NULL DEFAULT (''), [prefijo] [char](5) NULL DEFAULT (''),
  CONSTRAINT [PK_paises] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[paises] (codigo, nombre, letra, prefijo) VALUES ('034', 'ESPAÑA', 'ES', '34')
INSERT INTO [dbo].[paises] (codigo, nombre, letra) VALUES ('033', 'FRANCIA', 'FR')
INSERT INTO [dbo].[paises] (codigo, nombre, letra) VALUES ('351', 'PORTUGAL', 'PT')

CREATE TABLE [dbo].[letras] ([codigo] [char](2) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), CONSTRAINT [PK_letras] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[letras] (codigo, nombre) VALUES ('SA', 'Serie A')
INSERT INTO [dbo].[letras] (codigo, nombre) VALUES ('WB', 'Serie web')

CREATE TABLE [dbo].[operario] ([codigo] [char](2) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), CONSTRAINT [PK_operario] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[operario] (codigo, nombre) VALUES ('01', 'Administrador')

CREATE TABLE [dbo].[compras] ([empresa] [char](2) NOT NULL DEFAULT ('01'), [articulo] [char](15) NOT NULL, [proveedor] [char](10) NULL DEFAULT (''),
  [precio] [numeric](15, 6) NULL DEFAULT ((0)), [baja] [char](1) NULL DEFAULT ('N'), [fecha] [datetime] NULL)
INSERT INTO [dbo].[compras] (empresa, articulo, proveedor, precio, baja, fecha) VALUES ('01', 'CAM001', '4000000001', 4.5, 'N', '20250110')
-- The serial-number stock (getERP_StockNumerosSerie) counts purchases by company and warehouse.
ALTER TABLE [dbo].[compras] ADD [codempcom] [char](2) NULL DEFAULT ('')
ALTER TABLE [dbo].[compras] ADD [almacen] [char](2) NULL DEFAULT ('')
UPDATE [dbo].[compras] SET codempcom=empresa, almacen='00'

CREATE TABLE [dbo].[codcom] ([empresa] [char](2) NOT NULL, [codigo] [char](10) NOT NULL, [nombre] [char](40) NULL DEFAULT (''), [clivarios] [char](10) NULL DEFAULT (''))
INSERT INTO [dbo].[codcom] (empresa, codigo, nombre, clivarios) VALUES ('01', 'WEB', 'Tienda web', '4300000001')

CREATE TABLE [dbo].[EWPrestaShop] ([Configuracion] VARCHAR(254) NOT NULL primary key,[valor] VARCHAR(254) NOT NULL,NumTienda [integer] default 0 null)
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'CarpetaFtpECommerce', 'ftp://127.0.0.1:2121')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'UsuarioFtpECommerce', 'shop')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'PwdFtpECommerce', 'shop')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'SFTP', 'False')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'SFTPportNumber', '22')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'UrlInicialWeb', 'http://127.0.0.1:8080')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'ServidorMysql', '127.0.0.1')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'UsuarioMysql', 'shop')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'PasswordMySql', 'shop')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'BDMysql', 'prestashop')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'PrefijoBDMysql', 'ps_')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'id_shop', '1')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'EmailServer', '127.0.0.1')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'EmailPuerto', '2525')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'EmailSSL', 'False')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'EmailUser', 'shop')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'EmailPwd', 'shop')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'Email', 'tienda@example.com')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'EmailName', 'Tienda de pruebas')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'EmailConfirm', 'admin@example.com')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'EmailRespuesta', 'tienda@example.com')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'TarifaTienda', '01')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'AlmacenTienda', '00')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'EmpresaDocumentos', '01')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'LetraPedidos', 'WB')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'OperarioPedidos', '01')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'vendedorbase', '01')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'almacenbase', '00')
INSERT INTO [dbo].[EWPrestaShop] (NumTienda, configuracion, valor) VALUES (0, 'Iva_defecto', '03')
GO
