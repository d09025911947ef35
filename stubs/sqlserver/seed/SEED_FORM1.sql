-- Seed of the stand-in for SQL Server: the article Form1's Icecat import by barcode finds in the ERP.
-- It runs after GESTION2025.sql (seed files run in name order), on a fresh database SEED_FORM1 of its
-- own, which stays empty. POR001 carries EAN 8412345000010, a product sheet the web stand-in's Icecat
-- host holds.
INSERT INTO [GESTION2025].[dbo].[articulo] (codigo, nombre, familia, subfamilia, marca, tipo_iva, lcolor, stockultimo, peso, imagen, observacio, internet, fechaalta, cost_ult1, barras)
  VALUES ('POR001', 'Portátil 14 pulgadas', 'HOGA', '', 'CASA', '03', 0, 2, 1.5, '', '', 0, '20250401', 450, '8412345000010')
INSERT INTO [GESTION2025].[dbo].[barras] (articulo, barras, unidades) VALUES ('POR001', '8412345000010', 1)
