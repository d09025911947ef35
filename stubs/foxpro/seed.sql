-- Seed of the stand-in for the Visual FoxPro ODBC driver (stubs/foxpro): Eurowin's FoxPro table of
-- SQL Server logins, CFGCLISRV.DBF, as the table dbf of the schema cfgclisrv, which is what that name
-- resolves to in PostgreSQL; its character fields are fixed width and padded, as in a .dbf, and
-- alltrim, the FoxPro function the program's query calls, trims them. One row: the seed's Eurowin
-- databases (config.ini [COMUNES] EWCOMUNES) on the SQL Server stand-in of stubs/sqlserver.
-- Loaded by stubs/prestashop/hosts.sh start into a fresh cluster, as the user and database foxpro.
CREATE SCHEMA cfgclisrv;
CREATE TABLE cfgclisrv.dbf (comunes char(20), ip char(60), "user" char(30), password char(60));
CREATE FUNCTION alltrim(text) RETURNS text LANGUAGE sql IMMUTABLE AS 'select btrim($1)';
INSERT INTO cfgclisrv.dbf (comunes, ip, "user", password) VALUES ('EWCOMUNES', '127.0.0.1,14330', 'sa', 'sa');
