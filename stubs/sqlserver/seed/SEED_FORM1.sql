-- Seed of the stand-in for SQL Server: the article Form1's Icecat import by barcode finds in the ERP.
-- A script over 2025AA, not a database: the stand-in runs it after the database files (and after
-- S50_EXTRA.sql, in name order). POR001 carries EAN 8412345000010, a product sheet the web stand-in's Icecat
-- host holds.
INSERT INTO [2025AA].[dbo].[articulo] (codigo, nombre, familia, subfamilia, marca, tipo_iva, lcolor, stockultimo, peso, imagen, observacio, internet, fechaalta, cost_ult1, barras)
  VALUES ('POR001', 'Portátil 14 pulgadas', 'HOGA', '', 'CASA', '03', 0, 2, 1.5, '', '', 0, '20250401', 450, '8412345000010')
INSERT INTO [2025AA].[dbo].[barras] (articulo, barras, unidades) VALUES ('POR001', '8412345000010', 1)
