-- Seed of the stand-in for SQL Server: the ERP's batch (lot) database (module LOTES).
CREATE TABLE [dbo].[ltstini] ([empresa] [char](2) NOT NULL, [articulo] [char](15) NOT NULL, [lote] [char](20) NOT NULL, [almacen] [char](2) NULL DEFAULT (''),
  [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [caducidad] [datetime] NULL, [ubica] [char](20) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
INSERT INTO [dbo].[ltstini] (empresa, articulo, lote, almacen, unidades, caducidad, ubica) VALUES ('01', 'TAZ001', 'L2025-01', '00', 20, '20271231', 'A-01')
CREATE TABLE [dbo].[ltalbve] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [linia] [int] NULL DEFAULT ((0)), [articulo] [char](15) NOT NULL, [lote] [char](20) NOT NULL,
  [almacen] [char](2) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [ubica] [char](20) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
INSERT INTO [dbo].[ltalbve] (empresa, numero, linia, articulo, lote, almacen, unidades, ubica) VALUES ('01', '     1', 1, 'TAZ001', 'L2025-01', '00', 2, 'A-01')
CREATE TABLE [dbo].[ltalbco] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [linia] [int] NULL DEFAULT ((0)), [articulo] [char](15) NOT NULL, [lote] [char](20) NOT NULL,
  [almacen] [char](2) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [ubica] [char](20) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
CREATE TABLE [dbo].[ltalbtr] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [linia] [int] NULL DEFAULT ((0)), [articulo] [char](15) NOT NULL, [lote] [char](20) NOT NULL,
  [almacen] [char](2) NULL DEFAULT (''), [almacen2] [char](2) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [ubica] [char](20) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
CREATE TABLE [dbo].[ltalbre] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [linia] [int] NULL DEFAULT ((0)), [articulo] [char](15) NOT NULL, [lote] [char](20) NOT NULL,
  [almacen] [char](2) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [ubica] [char](20) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
CREATE TABLE [dbo].[ltregul] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [articulo] [char](15) NOT NULL, [lote] [char](20) NOT NULL,
  [almacen] [char](2) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)), [ubica] [char](20) NULL DEFAULT (''), [talla] [char](3) NULL DEFAULT (''), [color] [char](3) NULL DEFAULT (''), [fecha] [datetime] NULL)
GO
