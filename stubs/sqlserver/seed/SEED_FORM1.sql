-- Seed of the stand-in for SQL Server: rows Form1's start-up and its Icecat import need in the other
-- seed databases. It runs after COMUNES.sql and GESTION2025.sql (seed files run in name order), on a
-- fresh database SEED_FORM1 of its own, which stays empty.
-- ejercici gets the year column [any] both connectors read (recuperarEjercicio, getErp_recuperar_Ejercicios).
-- POR001 carries EAN 8412345000010, a product sheet the web stand-in's Icecat host holds.
if not exists (select column_name from [COMUNES].Information_Schema.Columns where table_name='ejercici' and column_name='any') alter table [COMUNES].[dbo].[ejercici] add [any] [char](4) NULL
update [COMUNES].[dbo].[ejercici] set [any]=codigo where [any] is null

INSERT INTO [GESTION2025].[dbo].[articulo] (codigo, nombre, familia, subfamilia, marca, tipo_iva, lcolor, stockultimo, peso, imagen, observacio, internet, fechaalta, cost_ult1, barras)
  VALUES ('POR001', 'Portátil 14 pulgadas', 'HOGA', '', 'CASA', '03', 0, 2, 1.5, '', '', 0, '20250401', 450, '8412345000010')
INSERT INTO [GESTION2025].[dbo].[barras] (articulo, barras, unidades) VALUES ('POR001', '8412345000010', 1)
