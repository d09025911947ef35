-- Seed of the stand-in for SQL Server: the lot database of the Eurowin group (module LOTES of
-- EWCOMUNES), with the columns the connector's lot movements join on (getERP_articulo_lotes):
-- the opening lot of the cups in 2025EW.stockini.
CREATE TABLE [dbo].[ltregul] ([almacen] [char](2) NOT NULL, [fecha] [datetime] NULL, [documento] [char](20) NULL DEFAULT (''), [linia] [int] NULL DEFAULT ((0)),
  [lote] [char](20) NOT NULL, [caducidad] [datetime] NULL, [ubica] [char](20) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)))
CREATE TABLE [dbo].[ltalbve] ([empresa] [char](2) NOT NULL, [letra] [char](2) NULL DEFAULT (''), [numero] [char](10) NOT NULL, [linia] [int] NULL DEFAULT ((0)), [periodo] [int] NULL DEFAULT ((0)),
  [lote] [char](20) NOT NULL, [caducidad] [datetime] NULL, [ubica] [char](20) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)))
CREATE TABLE [dbo].[ltalbre] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [linia] [int] NULL DEFAULT ((0)),
  [lote] [char](20) NOT NULL, [caducidad] [datetime] NULL, [ubica] [char](20) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)))
CREATE TABLE [dbo].[ltstini] ([empresa] [char](2) NOT NULL, [fecha] [datetime] NULL, [almacen] [char](2) NULL DEFAULT (''), [linia] [int] NULL DEFAULT ((0)),
  [lote] [char](20) NOT NULL, [caducidad] [datetime] NULL, [ubica] [char](20) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)))
INSERT INTO [dbo].[ltstini] (empresa, fecha, almacen, linia, lote, caducidad, ubica, unidades) VALUES ('01', '20250101', '00', 1, 'L2025-01', '20271231', 'A-01', 7)
CREATE TABLE [dbo].[ltalbco] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [linia] [int] NULL DEFAULT ((0)), [proveedor] [char](10) NULL DEFAULT (''), [periodo] [int] NULL DEFAULT ((0)),
  [almacen] [char](2) NULL DEFAULT (''), [lote] [char](20) NOT NULL, [caducidad] [datetime] NULL, [ubica] [char](20) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)))
CREATE TABLE [dbo].[ltalbtr] ([empresa] [char](2) NOT NULL, [numero] [char](10) NOT NULL, [linia] [int] NULL DEFAULT ((0)),
  [lote] [char](20) NOT NULL, [caducidad] [datetime] NULL, [ubiorig] [char](20) NULL DEFAULT (''), [ubidest] [char](20) NULL DEFAULT (''), [unidades] [numeric](15, 6) NULL DEFAULT ((0)))
GO
