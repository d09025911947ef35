-- Seed of the stand-in for SQL Server: the ERP's multi-language database (module MULTIIDI).
-- Translations keyed by (idioma, codigo); '001' is the base language.
CREATE TABLE [dbo].[articulo] ([idioma] [char](3) NOT NULL, [codigo] [char](15) NOT NULL, [traduc] [char](120) NULL DEFAULT (''),
  [amplia] [text] NULL DEFAULT (''), [observa] [text] NULL DEFAULT (''), [vista] [bit] NULL DEFAULT ((0)), [traduchtml] [text] NULL DEFAULT (''),
  [ampliahtml] [text] NULL DEFAULT (''), [observahtml] [text] NULL DEFAULT (''), [fecha] [datetime] NULL,
  [MetaTitulo] [varchar](1000) NULL DEFAULT (''), [MetaDescription] [varchar](1000) NULL DEFAULT (''), [MetaKeywords] [varchar](1000) NULL DEFAULT (''),
  CONSTRAINT [PK_articulo] PRIMARY KEY CLUSTERED ([idioma] ASC, [codigo] ASC))
INSERT INTO [dbo].[articulo] (idioma, codigo, traduc, amplia, observa, vista) VALUES ('001', 'CAM001', 'Camiseta algodón', 'Camiseta de algodón orgánico', '', 1)
INSERT INTO [dbo].[articulo] (idioma, codigo, traduc, amplia, observa, vista) VALUES ('001', 'PAN001', 'Pantalón vaquero', 'Pantalón vaquero azul', '', 1)
INSERT INTO [dbo].[articulo] (idioma, codigo, traduc, amplia, observa, vista) VALUES ('001', 'TAZ001', 'Taza cerámica', 'Taza de cerámica 33 cl', '', 1)
INSERT INTO [dbo].[articulo] (idioma, codigo, traduc, amplia, observa, vista) VALUES ('002', 'CAM001', 'Cotton T-shirt', 'Organic cotton T-shirt', '', 1)
INSERT INTO [dbo].[articulo] (idioma, codigo, traduc, amplia, observa, vista) VALUES ('003', 'CAM001', 'Samarreta de cotó', 'Samarreta de cotó orgànic', '', 1)

CREATE TABLE [dbo].[familias] ([idioma] [char](3) NOT NULL, [codigo] [char](4) NOT NULL, [traduc] [char](60) NULL DEFAULT (''), [amplia] [text] NULL DEFAULT (''), [observa] [text] NULL DEFAULT (''),
  [vista] [bit] NULL DEFAULT ((0)), [fecha] [datetime] NULL, CONSTRAINT [PK_familias] PRIMARY KEY CLUSTERED ([idioma] ASC, [codigo] ASC))
INSERT INTO [dbo].[familias] (idioma, codigo, traduc, vista) VALUES ('001', 'ROPA', 'Ropa', 1)
INSERT INTO [dbo].[familias] (idioma, codigo, traduc, vista) VALUES ('001', 'HOGA', 'Hogar', 1)
INSERT INTO [dbo].[familias] (idioma, codigo, traduc, vista) VALUES ('002', 'ROPA', 'Clothing', 1)
INSERT INTO [dbo].[familias] (idioma, codigo, traduc, vista) VALUES ('003', 'ROPA', 'Roba', 1)

CREATE TABLE [dbo].[marcas] ([idioma] [char](3) NOT NULL, [codigo] [char](4) NOT NULL, [traduc] [char](60) NULL DEFAULT (''), [amplia] [text] NULL DEFAULT (''), [observa] [text] NULL DEFAULT (''),
  [vista] [bit] NULL DEFAULT ((0)), [fecha] [datetime] NULL, CONSTRAINT [PK_marcas] PRIMARY KEY CLUSTERED ([idioma] ASC, [codigo] ASC))
INSERT INTO [dbo].[marcas] (idioma, codigo, traduc, vista) VALUES ('001', 'ACME', 'Acme', 1)
INSERT INTO [dbo].[marcas] (idioma, codigo, traduc, vista) VALUES ('002', 'ACME', 'Acme', 1)

CREATE TABLE [dbo].[codigoInternacional] ([codigo] [char](3) NOT NULL, [abreviatura] [char](5) NULL DEFAULT (''), [nombre] [char](30) NULL DEFAULT (''),
  CONSTRAINT [PK_codigoInternacional] PRIMARY KEY CLUSTERED ([codigo] ASC))
INSERT INTO [dbo].[codigoInternacional] (codigo, abreviatura, nombre) VALUES ('001', 'es', 'Español')
INSERT INTO [dbo].[codigoInternacional] (codigo, abreviatura, nombre) VALUES ('002', 'en', 'English')
INSERT INTO [dbo].[codigoInternacional] (codigo, abreviatura, nombre) VALUES ('003', 'ca', 'Català')
GO
