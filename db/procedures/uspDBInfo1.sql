-- uspDBInfo1: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The database server's details that the management console's developer information shows (047
-- DataSynchronizationMIMETOManager.GetDBInfo reads one row: DBName, Edition, Instance, ProductLevel, ProductVersion,
-- ServerName, Version): the server's name and version (@@SERVERNAME, @@VERSION), no named instance, and the name of
-- the database the call runs in (the file of SQLite's main database, less its folder and ".db").
-- Parameters: (none)
SET NOCOUNT ON;
SELECT @@SERVERNAME AS ServerName, '' AS Instance,
       replace(replace(d.file, rtrim(d.file, replace(d.file, '/', '')), ''), '.db', '') AS DBName,
       NULL AS Edition, NULL AS ProductLevel, @@VERSION AS ProductVersion, @@VERSION AS Version
FROM pragma_database_list d WHERE d.name = 'main';
