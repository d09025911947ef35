-- Seed of the stand-in for SQL Server: the ERP's Gestion database of the default year (ejercici 2025);
-- named, as the ERP names a year's database, by the year and a two-character suffix.
-- Eurowin-style char(n) columns; a handful of consistent rows: articles in families, prices per tariff,
-- stock per warehouse, three languages ('001' base).
CREATE TABLE [dbo].[empresa] ([codigo] [char](2) NOT NULL, [nombre] [char](40) NULL DEFAULT (''), [cif] [char](15) NULL DEFAULT (''),
  CONSTRAINT [PK_empresa] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[empresa] (codigo, nombre, cif) VALUES ('01', 'Demo Comercial SL', 'B00000000')

CREATE TABLE [dbo].[familias] ([codigo] [char](4) NOT NULL, [nombre] [char](40) NULL DEFAULT (''), [cta_venta] [char](10) NULL DEFAULT (''),
  [cta_compra] [char](10) NULL DEFAULT (''), [descuen] [numeric](6, 2) NULL DEFAULT ((0)), [dtofamilia] [numeric](6, 2) NULL DEFAULT ((0)),
  [dto2] [numeric](6, 2) NULL DEFAULT ((0)), [internet] [bit] NULL DEFAULT ((1)), CONSTRAINT [PK_familias] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[familias] (codigo, nombre, cta_venta, cta_compra) VALUES ('ROPA', 'Ropa', '7000000000', '6000000000')
INSERT INTO [dbo].[familias] (codigo, nombre, cta_venta, cta_compra) VALUES ('HOGA', 'Hogar', '7000000000', '6000000000')

CREATE TABLE [dbo].[subfam] ([codigo] [char](4) NOT NULL, [nombre] [char](40) NULL DEFAULT (''), [familia] [char](4) NULL DEFAULT (''),
  [internet] [bit] NULL DEFAULT ((1)), CONSTRAINT [PK_subfam] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[subfam] (codigo, nombre, familia) VALUES ('CAMI', 'Camisetas', 'ROPA')
INSERT INTO [dbo].[subfam] (codigo, nombre, familia) VALUES ('PANT', 'Pantalones', 'ROPA')
INSERT INTO [dbo].[subfam] (codigo, nombre, familia) VALUES ('COCI', 'Cocina', 'HOGA')

CREATE TABLE [dbo].[marcas] ([codigo] [char](4) NOT NULL, [nombre] [char](40) NULL DEFAULT (''), [internet] [bit] NULL DEFAULT ((1)),
  [descuen] [numeric](6, 2) NULL DEFAULT ((0)), [dtomarca] [numeric](6, 2) NULL DEFAULT ((0)), [dto2] [numeric](6, 2) NULL DEFAULT ((0)),
  CONSTRAINT [PK_marcas] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[marcas] (codigo, nombre) VALUES ('ACME', 'Acme')
INSERT INTO [dbo].[marcas] (codigo, nombre) VALUES ('CASA', 'Casa Nostra')

CREATE TABLE [dbo].[carac] ([codigo] [char](4) NOT NULL, [nombre] [char](40) NULL DEFAULT (''), [internet] [bit] NULL DEFAULT ((1)),
  CONSTRAINT [PK_carac] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[carac] (codigo, nombre) VALUES ('ECO', 'Ecológico')

CREATE TABLE [dbo].[tipo_iva] ([codigo] [char](2) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), [iva] [numeric](6, 2) NULL DEFAULT ((0)),
  [recargo] [numeric](6, 2) NULL DEFAULT ((0)), CONSTRAINT [PK_tipo_iva] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[tipo_iva] (codigo, nombre, iva, recargo) VALUES ('03', 'General', 21, 5.2)
INSERT INTO [dbo].[tipo_iva] (codigo, nombre, iva, recargo) VALUES ('02', 'Reducido', 10, 1.4)
INSERT INTO [dbo].[tipo_iva] (codigo, nombre, iva, recargo) VALUES ('01', 'Superreducido', 4, 0.5)

CREATE TABLE [dbo].[tarifas] ([codigo] [char](2) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), [iva_inc] [bit] NULL DEFAULT ((0)),
  CONSTRAINT [PK_tarifas] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[tarifas] (codigo, nombre, iva_inc) VALUES ('01', 'General', 0)
INSERT INTO [dbo].[tarifas] (codigo, nombre, iva_inc) VALUES ('02', 'Web IVA incluido', 1)

CREATE TABLE [dbo].[almacen] ([codigo] [char](2) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), CONSTRAINT [PK_almacen] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[almacen] (codigo, nombre) VALUES ('00', 'Central')
INSERT INTO [dbo].[almacen] (codigo, nombre) VALUES ('01', 'Tienda')

CREATE TABLE [dbo].[articulo] ([codigo] [char](15) NOT NULL, [nombre] [char](80) NULL DEFAULT (''), [familia] [char](4) NULL DEFAULT (''),
  [subfamilia] [char](4) NULL DEFAULT (''), [marca] [char](4) NULL DEFAULT (''), [tipo_iva] [char](2) NULL DEFAULT (''), [lcolor] [bit] NULL DEFAULT ((0)),
  [actua_colo] [bit] NULL DEFAULT ((0)), [stockultimo] [numeric](15, 6) NULL DEFAULT ((0)), [peso] [numeric](15, 6) NULL DEFAULT ((0)),
  [imagen] [char](120) NULL DEFAULT (''), [observacio] [text] NULL DEFAULT (''), [amplia] [text] NULL DEFAULT (''), [observa] [text] NULL DEFAULT (''),
  [baja] [bit] NULL DEFAULT ((0)), [venserie] [bit] NULL DEFAULT ((0)), [carac] [char](4) NULL DEFAULT (''), [cost_ult1] [numeric](15, 6) NULL DEFAULT ((0)),
  [internet] [bit] NULL DEFAULT ((1)), [orden] [int] NULL DEFAULT ((0)), [fechaalta] [datetime] NULL, [p_importe] [numeric](15, 6) NULL DEFAULT ((0)),
  [minimo] [numeric](15, 6) NULL DEFAULT ((0)), [iva_inc] [bit] NULL DEFAULT ((0)), [barras] [char](15) NULL DEFAULT (''), [pesocat] [char](20) NULL DEFAULT (''),
  [tipo_pvp] [int] NULL DEFAULT ((1)), [unicaja] [numeric](15, 6) NULL DEFAULT ((1)), [puntos] [numeric](15, 6) NULL DEFAULT ((0)),
  [definicion2] [char](80) NULL DEFAULT (''), [nombre2] [char](80) NULL DEFAULT (''), [pverde] [numeric](15, 6) NULL DEFAULT ((0)),
  [ancho] [numeric](15, 6) NULL DEFAULT ((0)), [alto] [numeric](15, 6) NULL DEFAULT ((0)), [fondo] [numeric](15, 6) NULL DEFAULT ((0)),
  [ubicacion] [char](20) NULL DEFAULT (''), [desglose] [int] NULL DEFAULT ((0)), CONSTRAINT [PK_articulo] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[articulo] (codigo, nombre, familia, subfamilia, marca, tipo_iva, lcolor, stockultimo, peso, imagen, observacio, internet, fechaalta, cost_ult1, barras, carac)
  VALUES ('CAM001', 'Camiseta algodón', 'ROPA', 'CAMI', 'ACME', '03', 1, 12, 0.2, 'c:\imagenes\cam001.jpg', 'Camiseta de algodón orgánico', 1, '20250115', 4.5, '8400000000011', 'ECO')
INSERT INTO [dbo].[articulo] (codigo, nombre, familia, subfamilia, marca, tipo_iva, lcolor, stockultimo, peso, imagen, observacio, internet, fechaalta, cost_ult1, barras)
  VALUES ('PAN001', 'Pantalón vaquero', 'ROPA', 'PANT', 'ACME', '03', 0, 5, 0.6, '', 'Pantalón vaquero azul', 1, '20250201', 12, '8400000000028')
INSERT INTO [dbo].[articulo] (codigo, nombre, familia, subfamilia, marca, tipo_iva, lcolor, stockultimo, peso, imagen, observacio, internet, fechaalta, cost_ult1, barras)
  VALUES ('TAZ001', 'Taza cerámica', 'HOGA', 'COCI', 'CASA', '02', 0, 18, 0.3, '', 'Taza de cerámica 33 cl', 1, '20250301', 1.8, '8400000000035')
INSERT INTO [dbo].[articulo] (codigo, nombre, familia, subfamilia, marca, tipo_iva, lcolor, stockultimo, peso, imagen, observacio, internet, fechaalta, cost_ult1, baja)
  VALUES ('OBS001', 'Artículo de baja', 'HOGA', 'COCI', 'CASA', '03', 0, 0, 0, '', '', 0, '20240601', 1, 1)

CREATE TABLE [dbo].[pvp] ([articulo] [char](15) NOT NULL, [tarifa] [char](2) NOT NULL, [pvp] [numeric](15, 6) NULL DEFAULT ((0)), [pvpiva] [numeric](15, 6) NULL DEFAULT ((0)),
  CONSTRAINT [PK_pvp] PRIMARY KEY CLUSTERED ([articulo] ASC, [tarifa] ASC))
INSERT INTO [dbo].[pvp] (articulo, tarifa, pvp, pvpiva) VALUES ('CAM001', '01', 10, 12.1)
INSERT INTO [dbo].[pvp] (articulo, tarifa, pvp, pvpiva) VALUES ('CAM001', '02', 11, 13.31)
INSERT INTO [dbo].[pvp] (articulo, tarifa, pvp, pvpiva) VALUES ('PAN001', '01', 30, 36.3)
INSERT INTO [dbo].[pvp] (articulo, tarifa, pvp, pvpiva) VALUES ('PAN001', '02', 32, 38.72)
INSERT INTO [dbo].[pvp] (articulo, tarifa, pvp, pvpiva) VALUES ('TAZ001', '01', 5, 5.5)
INSERT INTO [dbo].[pvp] (articulo, tarifa, pvp, pvpiva) VALUES ('TAZ001', '02', 5.5, 6.05)

CREATE TABLE [dbo].[pvpcol] ([articulo] [char](15) NOT NULL, [talla] [char](3) NOT NULL, [color] [char](3) NOT NULL, [tarifa] [char](2) NOT NULL,
  [pvp] [numeric](15, 6) NULL DEFAULT ((0)), [pvpiva] [numeric](15, 6) NULL DEFAULT ((0)), [stockultimo] [numeric](15, 6) NULL DEFAULT ((0)))
INSERT INTO [dbo].[pvpcol] (articulo, talla, color, tarifa, pvp, pvpiva, stockultimo) VALUES ('CAM001', 'S', 'BLA', '01', 10, 12.1, 4)
INSERT INTO [dbo].[pvpcol] (articulo, talla, color, tarifa, pvp, pvpiva, stockultimo) VALUES ('CAM001', 'M', 'BLA', '01', 10, 12.1, 5)
INSERT INTO [dbo].[pvpcol] (articulo, talla, color, tarifa, pvp, pvpiva, stockultimo) VALUES ('CAM001', 'M', 'NEG', '01', 10.5, 12.71, 3)

CREATE TABLE [dbo].[stocks] ([empresa] [char](2) NOT NULL, [almacen] [char](2) NOT NULL, [articulo] [char](15) NOT NULL, [talla] [char](3) NULL DEFAULT (''),
  [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL, [final] [numeric](15, 6) NULL DEFAULT ((0)))
INSERT INTO [dbo].[stocks] (empresa, almacen, articulo, talla, color, fecha, final) VALUES ('01', '00', 'CAM001', 'S', 'BLA', '20250301', 4)
INSERT INTO [dbo].[stocks] (empresa, almacen, articulo, talla, color, fecha, final) VALUES ('01', '00', 'CAM001', 'M', 'BLA', '20250301', 5)
INSERT INTO [dbo].[stocks] (empresa, almacen, articulo, talla, color, fecha, final) VALUES ('01', '01', 'CAM001', 'M', 'NEG', '20250301', 3)
INSERT INTO [dbo].[stocks] (empresa, almacen, articulo, talla, color, fecha, final) VALUES ('01', '00', 'PAN001', '', '', '20250301', 5)
INSERT INTO [dbo].[stocks] (empresa, almacen, articulo, talla, color, fecha, final) VALUES ('01', '00', 'TAZ001', '', '', '20250301', 10)
INSERT INTO [dbo].[stocks] (empresa, almacen, articulo, talla, color, fecha, final) VALUES ('01', '01', 'TAZ001', '', '', '20250301', 8)

CREATE TABLE [dbo].[stockini] ([empresa] [char](2) NOT NULL, [almacen] [char](2) NOT NULL, [articulo] [char](15) NOT NULL, [talla] [char](3) NULL DEFAULT (''),
  [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL, [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [coste] [numeric](15, 6) NULL DEFAULT ((0)))
INSERT INTO [dbo].[stockini] (empresa, almacen, articulo, fecha, unidades, coste) VALUES ('01', '00', 'TAZ001', '20250101', 10, 1.8)

CREATE TABLE [dbo].[barras] ([articulo] [char](15) NOT NULL, [barras] [char](15) NOT NULL, [unidades] [numeric](15, 6) NULL DEFAULT ((1)),
  [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''))
INSERT INTO [dbo].[barras] (articulo, barras, unidades, talla, color) VALUES ('CAM001', '8400000000011', 1, 'S', 'BLA')
INSERT INTO [dbo].[barras] (articulo, barras, unidades) VALUES ('PAN001', '8400000000028', 1)
INSERT INTO [dbo].[barras] (articulo, barras, unidades) VALUES ('TAZ001', '8400000000035', 1)

CREATE TABLE [dbo].[idioma] ([codigo] [char](3) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), [empresa] [char](2) NULL DEFAULT (''),
  CONSTRAINT [PK_idioma] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[idioma] (codigo, nombre, empresa) VALUES ('001', 'Español', '01')
INSERT INTO [dbo].[idioma] (codigo, nombre, empresa) VALUES ('002', 'Inglés', '01')
INSERT INTO [dbo].[idioma] (codigo, nombre, empresa) VALUES ('003', 'Catalán', '01')

CREATE TABLE [dbo].[idi_art] ([articulo] [char](15) NOT NULL, [idioma] [char](3) NOT NULL, [definicion] [char](80) NULL DEFAULT (''),
  CONSTRAINT [PK_idi_art] PRIMARY KEY CLUSTERED ([articulo] ASC, [idioma] ASC))
INSERT INTO [dbo].[idi_art] (articulo, idioma, definicion) VALUES ('CAM001', '002', 'Cotton T-shirt')
INSERT INTO [dbo].[idi_art] (articulo, idioma, definicion) VALUES ('CAM001', '003', 'Samarreta de cotó')

CREATE TABLE [dbo].[art_foto] ([articulo] [char](15) NOT NULL, [linea] [int] NOT NULL DEFAULT ((0)), [imagen] [char](150) NULL DEFAULT (''),
  [orden] [int] NULL DEFAULT ((0)), [vista] [bit] NULL DEFAULT ((1)))
INSERT INTO [dbo].[art_foto] (articulo, linea, imagen, orden, vista) VALUES ('CAM001', 1, 'c:\imagenes\cam001-2.jpg', 1, 1)

CREATE TABLE [dbo].[mcampos] ([codigo] [char](3) NOT NULL, [nombre] [char](40) NULL DEFAULT (''), [longitud] [int] NULL DEFAULT ((0)),
  [tipo] [char](1) NULL DEFAULT ('C'), [fichero] [int] NULL DEFAULT ((0)), [articulo] [bit] NULL DEFAULT ((1)), [init] [bit] NULL DEFAULT ((1)),
  [internet] [bit] NULL DEFAULT ((1)), [preguntar] [bit] NULL DEFAULT ((0)), [cliente] [bit] NULL DEFAULT ((0)), [proveedor] [bit] NULL DEFAULT ((0)), CONSTRAINT [PK_mcampos] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[mcampos] (codigo, nombre, longitud, tipo, fichero) VALUES ('001', 'Material', 30, 'C', 0)
INSERT INTO [dbo].[mcampos] (codigo, nombre, longitud, tipo, fichero) VALUES ('002', 'Garantía (meses)', 5, 'N', 0)

CREATE TABLE [dbo].[multicam] ([fichero] [char](10) NOT NULL DEFAULT ('ARTICULO'), [codigo] [char](15) NOT NULL, [campo] [char](3) NOT NULL,
  [valor] [char](254) NULL DEFAULT (''), [vista] [bit] NULL DEFAULT ((1)),
  CONSTRAINT [pk__2025AA__multicam__ficcodcam] PRIMARY KEY CLUSTERED ([fichero] ASC, [codigo] ASC, [campo] ASC))
CREATE NONCLUSTERED INDEX [campo] ON [dbo].[multicam] ([campo] ASC)
CREATE NONCLUSTERED INDEX [codigo] ON [dbo].[multicam] ([codigo] ASC)
CREATE NONCLUSTERED INDEX [fcvalor] ON [dbo].[multicam] ([fichero] ASC, [campo] ASC, [valor] ASC)
INSERT INTO [dbo].[multicam] (fichero, codigo, campo, valor) VALUES ('ARTICULO', 'CAM001', '001', 'Algodón')
INSERT INTO [dbo].[multicam] (fichero, codigo, campo, valor) VALUES ('ARTICULO', 'CAM001', '002', '24')
INSERT INTO [dbo].[multicam] (fichero, codigo, campo, valor) VALUES ('ARTICULO', 'TAZ001', '001', 'Cerámica')
CREATE TABLE [dbo].[multica2] ([fichero] [char](10) NOT NULL DEFAULT ('ARTICULO'), [codigo] [char](15) NOT NULL, [campo] [char](3) NOT NULL, [valor] [char](254) NULL DEFAULT (''))
CREATE TABLE [dbo].[multica3] ([fichero] [char](10) NOT NULL DEFAULT ('ARTICULO'), [codigo] [char](15) NOT NULL, [campo] [char](3) NOT NULL, [valor] [char](254) NULL DEFAULT (''))

CREATE TABLE [dbo].[clientes] ([codigo] [char](10) NOT NULL, [nombre] [char](80) NULL DEFAULT (''), [email] [char](100) NULL DEFAULT (''),
  [cif] [char](15) NULL DEFAULT (''), [tarifa] [char](2) NULL DEFAULT ('01'), [lin_des] [char](2) NULL DEFAULT (''), [fpag] [char](2) NULL DEFAULT ('00'),
  [pronto] [numeric](6, 2) NULL DEFAULT ((0)), [fecha_baj] [datetime] NULL, [descu1] [numeric](6, 2) NULL DEFAULT ((0)), [descu2] [numeric](6, 2) NULL DEFAULT ((0)),
  [env_cli] [int] NULL DEFAULT ((0)), [direccion] [char](80) NULL DEFAULT (''), [poblacion] [char](30) NULL DEFAULT (''), [codpost] [char](10) NULL DEFAULT (''),
  [provincia] [char](30) NULL DEFAULT (''), [pais] [char](3) NULL DEFAULT ('034'), [portes] [char](10) NULL DEFAULT ('DEBIDOS'), [vendedor] [char](2) NULL DEFAULT (''),
  [ruta] [char](2) NULL DEFAULT (''), [idioma] [char](3) NULL DEFAULT ('001'), [nombre2] [char](80) NULL DEFAULT (''), [f_alta] [datetime] NULL, CONSTRAINT [PK_clientes] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[clientes] (codigo, nombre, email, cif, tarifa, direccion, poblacion, codpost, provincia, pais)
  VALUES ('4300000001', 'Cliente Contado', 'contado@example.com', '00000000T', '01', 'Calle Mayor 1', 'Lleida', '25001', 'Lleida', '034')
INSERT INTO [dbo].[clientes] (codigo, nombre, email, cif, tarifa, direccion, poblacion, codpost, provincia, pais)
  VALUES ('4300000002', 'Marta Puig', 'marta@example.com', '11111111H', '02', 'Rambla 10', 'Barcelona', '08001', 'Barcelona', '034')

CREATE TABLE [dbo].[env_cli] ([cliente] [char](10) NOT NULL, [linea] [int] NOT NULL DEFAULT ((0)), [nombre] [char](80) NULL DEFAULT (''),
  [direccion] [char](80) NULL DEFAULT (''), [codpos] [char](10) NULL DEFAULT (''), [poblacion] [char](30) NULL DEFAULT (''), [provincia] [char](30) NULL DEFAULT (''),
  [pais] [char](3) NULL DEFAULT (''), [telefono] [char](15) NULL DEFAULT (''), [defecto] [bit] NULL DEFAULT ((0)))
INSERT INTO [dbo].[env_cli] (cliente, linea, nombre, direccion, codpos, poblacion, provincia, pais, defecto) VALUES ('4300000002', 1, 'Marta Puig', 'Rambla 10', '08001', 'Barcelona', 'Barcelona', '034', 1)
CREATE TABLE [dbo].[telf_cli] ([cliente] [char](10) NOT NULL, [linea] [int] NOT NULL DEFAULT ((0)), [telefono] [char](15) NULL DEFAULT (''), [orden] [int] NULL DEFAULT ((0)))
INSERT INTO [dbo].[telf_cli] (cliente, linea, telefono, orden) VALUES ('4300000002', 1, '600000000', 1)
CREATE TABLE [dbo].[cont_cli] ([cliente] [char](10) NOT NULL, [linea] [int] NOT NULL DEFAULT ((0)), [persona] [char](40) NULL DEFAULT (''), [email] [char](100) NULL DEFAULT (''), [cargo] [char](30) NULL DEFAULT (''))
CREATE TABLE [dbo].[fpag] ([codigo] [char](2) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), CONSTRAINT [PK_fpag] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[fpag] (codigo, nombre) VALUES ('00', 'Contado')
INSERT INTO [dbo].[fpag] (codigo, nombre) VALUES ('01', 'Tarjeta')

CREATE TABLE [dbo].[descuen] ([articulo] [char](15) NULL DEFAULT (''), [cliente] [char](10) NULL DEFAULT (''), [familia] [char](4) NULL DEFAULT (''),
  [marca] [char](4) NULL DEFAULT (''), [tarifa] [char](2) NULL DEFAULT (''), [dto1] [numeric](6, 2) NULL DEFAULT ((0)), [dto2] [numeric](6, 2) NULL DEFAULT ((0)),
  [dto3] [numeric](6, 2) NULL DEFAULT ((0)), [fecha_in] [datetime] NULL, [fecha_fin] [datetime] NULL, [uni_ini] [numeric](15, 6) NULL DEFAULT ((0)), [uni_fin] [numeric](15, 6) NULL DEFAULT ((0)))
INSERT INTO [dbo].[descuen] (articulo, tarifa, dto1, fecha_in, fecha_fin) VALUES ('PAN001', '01', 10, '20250101', '20251231')
CREATE TABLE [dbo].[lin_desc] ([codigo] [char](2) NOT NULL, [articulo] [char](15) NULL DEFAULT (''), [familia] [char](4) NULL DEFAULT (''), [dto1] [numeric](6, 2) NULL DEFAULT ((0)),
  [dto2] [numeric](6, 2) NULL DEFAULT ((0)), [dto3] [numeric](6, 2) NULL DEFAULT ((0)), [fecha_in] [datetime] NULL, [fecha_fin] [datetime] NULL,
  [uni_ini] [numeric](15, 6) NULL DEFAULT ((0)), [uni_fin] [numeric](15, 6) NULL DEFAULT ((0)))
CREATE TABLE [dbo].[ofertas] ([articulo] [char](15) NOT NULL, [pvp] [numeric](15, 6) NULL DEFAULT ((0)), [fecha_in] [datetime] NULL, [fecha_fin] [datetime] NULL,
  [dto1] [numeric](6, 2) NULL DEFAULT ((0)), [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [desde] [numeric](15, 6) NULL DEFAULT ((0)), [hasta] [numeric](15, 6) NULL DEFAULT ((0)), [descuento] [numeric](6, 2) NULL DEFAULT ((0)), [tarifa] [char](2) NULL DEFAULT (''),
  [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''))
INSERT INTO [dbo].[ofertas] (articulo, pvp, fecha_in, fecha_fin) VALUES ('TAZ001', 4.5, '20250101', '20251231')

CREATE TABLE [dbo].[proveed] ([codigo] [char](10) NOT NULL, [nombre] [char](80) NULL DEFAULT (''), [cif] [char](15) NULL DEFAULT (''),
  CONSTRAINT [PK_proveed] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[proveed] (codigo, nombre, cif) VALUES ('4000000001', 'Textiles del Norte SA', 'A11111111')
CREATE TABLE [dbo].[referpro] ([articulo] [char](15) NOT NULL, [proveedor] [char](10) NOT NULL, [referencia] [char](30) NULL DEFAULT (''), [precio] [numeric](15, 6) NULL DEFAULT ((0)), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [predet] [bit] NULL DEFAULT ((0)))
INSERT INTO [dbo].[referpro] (articulo, proveedor, referencia, precio) VALUES ('CAM001', '4000000001', 'TN-CAM-01', 4.5)
CREATE TABLE [dbo].[stoalmmm] ([empresa] [char](2) NOT NULL, [almacen] [char](2) NOT NULL, [articulo] [char](15) NOT NULL, [maximo] [numeric](15, 6) NULL DEFAULT ((0)),
  [minimo] [numeric](15, 6) NULL DEFAULT ((0)), [ubicacion] [char](20) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''))
INSERT INTO [dbo].[stoalmmm] (empresa, almacen, articulo, maximo, minimo, ubicacion) VALUES ('01', '00', 'TAZ001', 50, 5, 'A-01')

CREATE TABLE [dbo].[c_pedive] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [cliente] [char](10) NULL DEFAULT (''),
  [fecha] [datetime] NULL, [entrega] [datetime] NULL, [almacen] [char](2) NULL DEFAULT ('00'), [fpag] [char](2) NULL DEFAULT ('00'), [importe] [numeric](15, 6) NULL DEFAULT ((0)),
  [totaldoc] [numeric](15, 6) NULL DEFAULT ((0)), [observacio] [text] NULL DEFAULT (''), [env_cli] [int] NULL DEFAULT ((0)), [traspasado] [bit] NULL DEFAULT ((0)),
  [hora] [char](8) NULL DEFAULT (''), [pedido] [char](30) NULL DEFAULT (''), [cancelado] [bit] NULL DEFAULT ((0)))
CREATE TABLE [dbo].[d_pedive] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [linia] [int] NULL DEFAULT ((0)),
  [articulo] [char](15) NULL DEFAULT (''), [definicion] [char](80) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [servidas] [numeric](15, 6) NULL DEFAULT ((0)),
  [precio] [numeric](15, 6) NULL DEFAULT ((0)), [dto1] [numeric](6, 2) NULL DEFAULT ((0)), [importe] [numeric](15, 6) NULL DEFAULT ((0)), [tipo_iva] [char](2) NULL DEFAULT (''),
  [almacen] [char](2) NULL DEFAULT ('00'), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [entrega] [datetime] NULL, [cliente] [char](10) NULL DEFAULT (''),
  [fecha] [datetime] NULL, [libre1] [char](100) NULL DEFAULT (''))
CREATE TABLE [dbo].[c_pedico] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [proveedor] [char](10) NULL DEFAULT (''), [fecha] [datetime] NULL, [cancelado] [bit] NULL DEFAULT ((0)), [traspasado] [bit] NULL DEFAULT ((0)))
CREATE TABLE [dbo].[d_pedico] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [articulo] [char](15) NULL DEFAULT (''),
  [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [servidas] [numeric](15, 6) NULL DEFAULT ((0)), [almacen] [char](2) NULL DEFAULT ('00'), [talla] [char](3) NULL DEFAULT (''),
  [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL, [entrega] [datetime] NULL)
CREATE TABLE [dbo].[c_albven] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [cliente] [char](10) NULL DEFAULT (''), [fecha] [datetime] NULL, [almacen] [char](2) NULL DEFAULT ('00'), [pedido] [char](30) NULL DEFAULT (''), [presup] [char](10) NULL DEFAULT (''), [factura] [char](10) NULL DEFAULT (''))
CREATE TABLE [dbo].[d_albven] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [articulo] [char](15) NULL DEFAULT (''),
  [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [almacen] [char](2) NULL DEFAULT ('00'), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
INSERT INTO [dbo].[c_albven] (empresa, numero, letra, cliente, fecha, almacen) VALUES ('01', '     1', 'SA', '4300000001', '20250305', '00')
INSERT INTO [dbo].[d_albven] (empresa, numero, letra, articulo, unidades, almacen, fecha) VALUES ('01', '     1', 'SA', 'TAZ001', 2, '00', '20250305')
CREATE TABLE [dbo].[c_albcom] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [proveedor] [char](10) NULL DEFAULT (''), [fecha] [datetime] NULL, [almacen] [char](2) NULL DEFAULT ('00'))
CREATE TABLE [dbo].[d_albcom] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [proveedor] [char](10) NULL DEFAULT (''), [articulo] [char](15) NULL DEFAULT (''),
  [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [almacen] [char](2) NULL DEFAULT ('00'), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
CREATE TABLE [dbo].[c_albatr] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [fecha] [datetime] NULL, [almorig] [char](2) NULL DEFAULT (''), [almdest] [char](2) NULL DEFAULT (''))
CREATE TABLE [dbo].[d_albatr] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [articulo] [char](15) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)),
  [almorig] [char](2) NULL DEFAULT (''), [almdest] [char](2) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
CREATE TABLE [dbo].[c_albare] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [fecha] [datetime] NULL, [almacen] [char](2) NULL DEFAULT (''))
CREATE TABLE [dbo].[d_albare] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [articulo] [char](15) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)),
  [almacen] [char](2) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
CREATE TABLE [dbo].[d_albdep] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [articulo] [char](15) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)),
  [almacen] [char](2) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
CREATE TABLE [dbo].[d_depcom] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [articulo] [char](15) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)),
  [almacen] [char](2) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
CREATE TABLE [dbo].[d_precom] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [articulo] [char](15) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)),
  [almacen] [char](2) NULL DEFAULT (''), [fecha] [datetime] NULL, [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''))
-- Sales budgets: with "Descargar como presupuesto" the order download writes here what it writes to c_pedive and d_pedive.
CREATE TABLE [dbo].[c_presuv] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [cliente] [char](10) NULL DEFAULT (''),
  [fecha] [datetime] NULL, [entrega] [datetime] NULL, [almacen] [char](2) NULL DEFAULT ('00'), [fpag] [char](2) NULL DEFAULT ('00'), [importe] [numeric](15, 6) NULL DEFAULT ((0)),
  [totaldoc] [numeric](15, 6) NULL DEFAULT ((0)), [observacio] [text] NULL DEFAULT (''), [env_cli] [int] NULL DEFAULT ((0)), [traspasado] [bit] NULL DEFAULT ((0)),
  [hora] [char](8) NULL DEFAULT (''), [pedido] [char](30) NULL DEFAULT (''), [cancelado] [bit] NULL DEFAULT ((0)), [usuario] [char](25) NULL DEFAULT (''),
  [peso] [numeric](15, 6) NULL DEFAULT ((0)), [pronto] [numeric](6, 2) NULL DEFAULT ((0)), [vendedor] [char](2) NULL DEFAULT (''), [operario] [char](2) NULL DEFAULT (''), [tarifa] [char](2) NULL DEFAULT (''))
CREATE TABLE [dbo].[d_presuv] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [linia] [int] NULL DEFAULT ((0)),
  [articulo] [char](15) NULL DEFAULT (''), [definicion] [char](80) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [servidas] [numeric](15, 6) NULL DEFAULT ((0)),
  [precio] [numeric](15, 6) NULL DEFAULT ((0)), [dto1] [numeric](6, 2) NULL DEFAULT ((0)), [importe] [numeric](15, 6) NULL DEFAULT ((0)), [tipo_iva] [char](2) NULL DEFAULT (''),
  [almacen] [char](2) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [entrega] [datetime] NULL, [cliente] [char](10) NULL DEFAULT (''),
  [fecha] [datetime] NULL, [libre1] [char](100) NULL DEFAULT (''), [usuario] [char](25) NULL DEFAULT (''), [preciodiv] [numeric](15, 6) NULL DEFAULT ((0)), [dto2] [numeric](6, 2) NULL DEFAULT ((0)),
  [importediv] [numeric](15, 6) NULL DEFAULT ((0)), [precioiva] [numeric](15, 6) NULL DEFAULT ((0)), [prediviva] [numeric](15, 6) NULL DEFAULT ((0)), [importeiva] [numeric](15, 6) NULL DEFAULT ((0)),
  [impdiviva] [numeric](15, 6) NULL DEFAULT ((0)), [cuenta] [char](10) NULL DEFAULT (''), [familia] [char](4) NULL DEFAULT (''), [peso] [numeric](15, 6) NULL DEFAULT ((0)), [coste] [numeric](15, 6) NULL DEFAULT ((0)))
CREATE TABLE [dbo].[regulari] ([empresa] [char](2) NOT NULL, [almacen] [char](2) NOT NULL, [articulo] [char](15) NOT NULL, [talla] [char](3) NULL DEFAULT (''),
  [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL, [final] [numeric](15, 6) NULL DEFAULT ((0)))
CREATE TABLE [dbo].[env_alb] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [linea] [int] NULL DEFAULT ((0)), [nombre] [char](80) NULL DEFAULT (''), [direccion] [char](80) NULL DEFAULT (''), [codpos] [char](10) NULL DEFAULT (''), [poblacion] [char](30) NULL DEFAULT (''), [provincia] [char](30) NULL DEFAULT (''), [telefono] [char](15) NULL DEFAULT (''))
CREATE TABLE [dbo].[portes_pdv] ([empresa] [char](2) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [numero] [char](10) NOT NULL, [pedido] [char](30) NULL DEFAULT (''),
  [fecha] [datetime] NULL, [cliente] [char](10) NULL DEFAULT (''), [presup] [char](10) NULL DEFAULT (''), [factura] [char](10) NULL DEFAULT (''), [email] [char](100) NULL DEFAULT (''))
CREATE TABLE [dbo].[factucnf] ([empresa] [char](2) NOT NULL, [serie] [char](2) NULL DEFAULT (''), [contador] [int] NULL DEFAULT ((0)), [pedidos] [int] NULL DEFAULT ((0)), [dias_entre] [int] NULL DEFAULT ((0)))
INSERT INTO [dbo].[factucnf] (empresa, serie, contador, pedidos) VALUES ('01', 'WB', 0, 0)
CREATE TABLE [dbo].[escandal] ([empresa] [char](2) NOT NULL, [articulo] [char](15) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [fecha] [datetime] NULL, [componente] [char](15) NULL DEFAULT (''), [linia] [int] NULL DEFAULT ((0)))
CREATE TABLE [dbo].[acti_cli] ([cliente] [char](10) NOT NULL, [actividad] [char](3) NOT NULL)
CREATE TABLE [dbo].[activi] ([codigo] [char](3) NOT NULL, [nombre] [char](30) NULL DEFAULT (''), CONSTRAINT [PK_activi] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[activi] (codigo, nombre) VALUES ('WEB', 'Newsletter web')
CREATE TABLE [dbo].[contado] ([codigo] [char](10) NOT NULL, [nombre] [char](80) NULL DEFAULT (''), [cif] [char](15) NULL DEFAULT (''), [direccion] [char](80) NULL DEFAULT (''), [poblacion] [char](30) NULL DEFAULT (''), [provincia] [char](30) NULL DEFAULT (''), [codpost] [char](10) NULL DEFAULT (''))
CREATE TABLE [dbo].[codigos] ([empresa] [char](2) NOT NULL, [tipo] [char](10) NULL DEFAULT (''), [ultimo] [int] NULL DEFAULT ((0)), [pais] [char](3) NULL DEFAULT ('034'))
INSERT INTO [dbo].[codigos] (empresa, tipo, ultimo, pais) VALUES ('01', 'EMPRESA', 0, '034')
CREATE TABLE [dbo].[cuentas] ([codigo] [char](10) NOT NULL, [nombre] [char](80) NULL DEFAULT (''), [cif] [char](15) NULL DEFAULT (''), CONSTRAINT [PK_cuentas] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[cuentas] (codigo, nombre) VALUES ('4300000001', 'Cliente Contado')
INSERT INTO [dbo].[cuentas] (codigo, nombre) VALUES ('4300000002', 'Marta Puig')
CREATE TABLE [dbo].[lineas] ([codigo] [char](2) NOT NULL, [nombre] [char](30) NULL DEFAULT (''))
GO
