-- Seed of the stand-in for SQL Server: what the s50 (Sage 50) connector of the program reads and
-- writes that the other seed files lack. A script over the databases it names, not a database: the
-- stand-in runs it after the database files, and it adds columns and rows to COMUNES, 2025AA and LOTES.
-- Each change checks first, so the script can run on data that already has it.

-- Year of each exercise, as Sage 50 keeps it ([any]); the start-up lists the years with it.
if not exists (select column_name from [COMUNES].Information_Schema.Columns where table_name='ejercici' and column_name='any') alter table [COMUNES].[dbo].[ejercici] add [any] [int] NULL
update [COMUNES].[dbo].[ejercici] set [any]=convert(int,codigo) where [any] is null

-- The cash customer of company 01 (orders of customers without a file of their own).
update [COMUNES].[dbo].[codcom] set clivarios='4300000001' where empresa='01' and rtrim(clivarios)=''

-- Serial numbers in stock (compras of Comunes): company, store, size and colour of each.
if not exists (select column_name from [COMUNES].Information_Schema.Columns where table_name='compras' and column_name='codempcom') alter table [COMUNES].[dbo].[compras] add [codempcom] [char](2) NULL DEFAULT ('')
if not exists (select column_name from [COMUNES].Information_Schema.Columns where table_name='compras' and column_name='almacen') alter table [COMUNES].[dbo].[compras] add [almacen] [char](2) NULL DEFAULT ('')
if not exists (select column_name from [COMUNES].Information_Schema.Columns where table_name='compras' and column_name='talla') alter table [COMUNES].[dbo].[compras] add [talla] [char](3) NULL DEFAULT ('')
if not exists (select column_name from [COMUNES].Information_Schema.Columns where table_name='compras' and column_name='color') alter table [COMUNES].[dbo].[compras] add [color] [char](3) NULL DEFAULT ('')
update [COMUNES].[dbo].[compras] set codempcom=empresa, almacen='00' where rtrim(codempcom)=''

-- Supplier delivery days (availability dates of articles without stock).
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='proveed' and column_name='dias_ent') alter table [2025AA].[dbo].[proveed] add [dias_ent] [int] NULL DEFAULT ((0))
update [2025AA].[dbo].[proveed] set dias_ent=7 where codigo='4000000001'
update [2025AA].[dbo].[referpro] set predet=1 where articulo='CAM001' and proveedor='4000000001'
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='referpro' and column_name='dto1') alter table [2025AA].[dbo].[referpro] add [dto1] [numeric](6, 2) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='referpro' and column_name='dto2') alter table [2025AA].[dbo].[referpro] add [dto2] [numeric](6, 2) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='referpro' and column_name='dto3') alter table [2025AA].[dbo].[referpro] add [dto3] [numeric](6, 2) NULL DEFAULT ((0))

-- Special offers by tariff.
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='ofertas' and column_name='tarifa') alter table [2025AA].[dbo].[ofertas] add [tarifa] [char](2) NULL DEFAULT ('')
update [2025AA].[dbo].[ofertas] set tarifa='02' where articulo='TAZ001' and rtrim(tarifa)=''

-- Articles: how sizes and colours take prices (actua_colo is a number, 2 = by size and colour), and
-- the date the article went out of sale.
alter table [2025AA].[dbo].[articulo] alter column [actua_colo] [int] NULL
-- The shop's ids the program keeps on each article (category, brand, tax, product).
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='articulo' and column_name='id_category') alter table [2025AA].[dbo].[articulo] add [id_category] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='articulo' and column_name='name_category') alter table [2025AA].[dbo].[articulo] add [name_category] [varchar](128) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='articulo' and column_name='level_depth') alter table [2025AA].[dbo].[articulo] add [level_depth] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='articulo' and column_name='id_manufacturer') alter table [2025AA].[dbo].[articulo] add [id_manufacturer] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='articulo' and column_name='name_manufactur') alter table [2025AA].[dbo].[articulo] add [name_manufactur] [varchar](128) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='articulo' and column_name='id_tax') alter table [2025AA].[dbo].[articulo] add [id_tax] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='articulo' and column_name='id_product') alter table [2025AA].[dbo].[articulo] add [id_product] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='articulo' and column_name='fecha_baj') alter table [2025AA].[dbo].[articulo] add [fecha_baj] [datetime] NULL

-- Sales order header and lines as Sage 50 keeps them.
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='c_pedive' and column_name='vendedor') alter table [2025AA].[dbo].[c_pedive] add [vendedor] [char](2) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='c_pedive' and column_name='operario') alter table [2025AA].[dbo].[c_pedive] add [operario] [char](2) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='c_pedive' and column_name='tarifa') alter table [2025AA].[dbo].[c_pedive] add [tarifa] [char](2) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='c_pedive' and column_name='pronto') alter table [2025AA].[dbo].[c_pedive] add [pronto] [numeric](6, 2) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='c_pedive' and column_name='peso') alter table [2025AA].[dbo].[c_pedive] add [peso] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='usuario') alter table [2025AA].[dbo].[d_pedive] add [usuario] [char](25) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='preciodiv') alter table [2025AA].[dbo].[d_pedive] add [preciodiv] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='dto2') alter table [2025AA].[dbo].[d_pedive] add [dto2] [numeric](6, 2) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='importediv') alter table [2025AA].[dbo].[d_pedive] add [importediv] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='precioiva') alter table [2025AA].[dbo].[d_pedive] add [precioiva] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='prediviva') alter table [2025AA].[dbo].[d_pedive] add [prediviva] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='importeiva') alter table [2025AA].[dbo].[d_pedive] add [importeiva] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='impdiviva') alter table [2025AA].[dbo].[d_pedive] add [impdiviva] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='cuenta') alter table [2025AA].[dbo].[d_pedive] add [cuenta] [char](10) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='familia') alter table [2025AA].[dbo].[d_pedive] add [familia] [char](4) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='peso') alter table [2025AA].[dbo].[d_pedive] add [peso] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_pedive' and column_name='coste') alter table [2025AA].[dbo].[d_pedive] add [coste] [numeric](15, 6) NULL DEFAULT ((0))

-- Cash customer's data per document.
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='contado' and column_name='empresa') alter table [2025AA].[dbo].[contado] add [empresa] [char](2) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='contado' and column_name='letra') alter table [2025AA].[dbo].[contado] add [letra] [char](2) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='contado' and column_name='numero') alter table [2025AA].[dbo].[contado] add [numero] [char](10) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='contado' and column_name='pais') alter table [2025AA].[dbo].[contado] add [pais] [char](3) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='contado' and column_name='telefono') alter table [2025AA].[dbo].[contado] add [telefono] [char](20) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='contado' and column_name='email') alter table [2025AA].[dbo].[contado] add [email] [char](100) NULL DEFAULT ('')

-- Delivery notes: invoice date, and the labels table the order status joins.
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='c_albven' and column_name='fecha_fac') alter table [2025AA].[dbo].[c_albven] add [fecha_fac] [datetime] NULL
if not exists (select table_name from [2025AA].Information_Schema.tables where table_name='envioeti') CREATE TABLE [2025AA].[dbo].[envioeti] ([empresa] [char](2) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [numero] [char](10) NOT NULL, [codigocli] [char](30) NULL DEFAULT (''))

-- Customers: trade name and date of registration; contacts and phones as Sage 50 keeps them.
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='clientes' and column_name='nombre2') alter table [2025AA].[dbo].[clientes] add [nombre2] [char](80) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='clientes' and column_name='f_alta') alter table [2025AA].[dbo].[clientes] add [f_alta] [datetime] NULL
update [2025AA].[dbo].[clientes] set f_alta='20240110' where codigo='4300000001' and f_alta is null
update [2025AA].[dbo].[clientes] set f_alta='20250214', nombre2='Puig Disseny' where codigo='4300000002' and f_alta is null
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='clientes' and column_name='tipo_iva') alter table [2025AA].[dbo].[clientes] add [tipo_iva] [char](2) NULL DEFAULT ('03')
update [2025AA].[dbo].[clientes] set tipo_iva='03' where tipo_iva is null
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='cont_cli' and column_name='orden') alter table [2025AA].[dbo].[cont_cli] add [orden] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='cont_cli' and column_name='vista') alter table [2025AA].[dbo].[cont_cli] add [vista] [bit] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='telf_cli' and column_name='texto') alter table [2025AA].[dbo].[telf_cli] add [texto] [char](30) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='telf_cli' and column_name='vista') alter table [2025AA].[dbo].[telf_cli] add [vista] [bit] NULL DEFAULT ((1))

-- Stock movements by batch (module LOTES): the document lines carry their line number and cost, and
-- each batch line names its document line, as the stock calculation joins them.
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='regulari' and column_name='linia') alter table [2025AA].[dbo].[regulari] add [linia] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='regulari' and column_name='documento') alter table [2025AA].[dbo].[regulari] add [documento] [char](10) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='regulari' and column_name='pmcom') alter table [2025AA].[dbo].[regulari] add [pmcom] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='regulari' and column_name='unidades') alter table [2025AA].[dbo].[regulari] add [unidades] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_albven' and column_name='linia') alter table [2025AA].[dbo].[d_albven] add [linia] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_albven' and column_name='coste') alter table [2025AA].[dbo].[d_albven] add [coste] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_albven' and column_name='cliente') alter table [2025AA].[dbo].[d_albven] add [cliente] [char](10) NULL DEFAULT ('')
update [2025AA].[dbo].[d_albven] set linia=1, cliente='4300000001' where empresa='01' and numero='     1' and letra='SA' and linia=0
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_albare' and column_name='linia') alter table [2025AA].[dbo].[d_albare] add [linia] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_albare' and column_name='coste') alter table [2025AA].[dbo].[d_albare] add [coste] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_albcom' and column_name='linia') alter table [2025AA].[dbo].[d_albcom] add [linia] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_albcom' and column_name='coste') alter table [2025AA].[dbo].[d_albcom] add [coste] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='stockini' and column_name='linia') alter table [2025AA].[dbo].[stockini] add [linia] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='stockini' and column_name='pmcom') alter table [2025AA].[dbo].[stockini] add [pmcom] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_albatr' and column_name='linia') alter table [2025AA].[dbo].[d_albatr] add [linia] [int] NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='d_albatr' and column_name='pmcom') alter table [2025AA].[dbo].[d_albatr] add [pmcom] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltregul' and column_name='fecha') alter table [LOTES].[dbo].[ltregul] add [fecha] [datetime] NULL
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltregul' and column_name='documento') alter table [LOTES].[dbo].[ltregul] add [documento] [char](10) NULL DEFAULT ('')
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltregul' and column_name='linia') alter table [LOTES].[dbo].[ltregul] add [linia] [int] NULL DEFAULT ((0))
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltregul' and column_name='caducidad') alter table [LOTES].[dbo].[ltregul] add [caducidad] [datetime] NULL
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbve' and column_name='letra') alter table [LOTES].[dbo].[ltalbve] add [letra] [char](2) NULL DEFAULT ('')
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbve' and column_name='periodo') alter table [LOTES].[dbo].[ltalbve] add [periodo] [int] NULL
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbve' and column_name='caducidad') alter table [LOTES].[dbo].[ltalbve] add [caducidad] [datetime] NULL
update [LOTES].[dbo].[ltalbve] set letra='SA', caducidad='20271231' where empresa='01' and numero='     1' and rtrim(letra)=''
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbre' and column_name='caducidad') alter table [LOTES].[dbo].[ltalbre] add [caducidad] [datetime] NULL
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltstini' and column_name='fecha') alter table [LOTES].[dbo].[ltstini] add [fecha] [datetime] NULL
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltstini' and column_name='linia') alter table [LOTES].[dbo].[ltstini] add [linia] [int] NULL DEFAULT ((0))
update [LOTES].[dbo].[ltstini] set fecha='20250101' where empresa='01' and articulo='TAZ001' and fecha is null
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbco' and column_name='proveedor') alter table [LOTES].[dbo].[ltalbco] add [proveedor] [char](10) NULL DEFAULT ('')
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbco' and column_name='periodo') alter table [LOTES].[dbo].[ltalbco] add [periodo] [int] NULL
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbco' and column_name='caducidad') alter table [LOTES].[dbo].[ltalbco] add [caducidad] [datetime] NULL
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbtr' and column_name='caducidad') alter table [LOTES].[dbo].[ltalbtr] add [caducidad] [datetime] NULL
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbtr' and column_name='ubiorig') alter table [LOTES].[dbo].[ltalbtr] add [ubiorig] [char](20) NULL DEFAULT ('')
if not exists (select column_name from [LOTES].Information_Schema.Columns where table_name='ltalbtr' and column_name='ubidest') alter table [LOTES].[dbo].[ltalbtr] add [ubidest] [char](20) NULL DEFAULT ('')

-- Discounts the product record lists (getErp_Descuentos): by customer, size and colour and units, and
-- the article's own discount beside its family's and brand's.
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='descuen' and column_name='pvp') alter table [2025AA].[dbo].[descuen] add [pvp] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='descuen' and column_name='subfamilia') alter table [2025AA].[dbo].[descuen] add [subfamilia] [char](4) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='descuen' and column_name='talla') alter table [2025AA].[dbo].[descuen] add [talla] [char](3) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='descuen' and column_name='color') alter table [2025AA].[dbo].[descuen] add [color] [char](3) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='descuen' and column_name='uni_min') alter table [2025AA].[dbo].[descuen] add [uni_min] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='descuen' and column_name='uni_max') alter table [2025AA].[dbo].[descuen] add [uni_max] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='lin_desc' and column_name='pvp') alter table [2025AA].[dbo].[lin_desc] add [pvp] [numeric](15, 6) NULL DEFAULT ((0))
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='lin_desc' and column_name='subfamilia') alter table [2025AA].[dbo].[lin_desc] add [subfamilia] [char](4) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='lin_desc' and column_name='marca') alter table [2025AA].[dbo].[lin_desc] add [marca] [char](4) NULL DEFAULT ('')
if not exists (select column_name from [2025AA].Information_Schema.Columns where table_name='articulo' and column_name='descuen') alter table [2025AA].[dbo].[articulo] add [descuen] [numeric](6, 2) NULL DEFAULT ((0))
GO
