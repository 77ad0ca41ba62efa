-- sp_MSforeachtable: a system procedure of SQL Server that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- 053 LocalReferenceData.GenerateTableInserts switches the constraints of every table off before an online workstation
-- reloads a reference table of its local database, and on after it:
--     exec sp_MSforeachtable 'alter table ?  nocheck CONSTRAINT ALL;'
-- The stand-in's SQLite databases check no foreign keys, so there is nothing to switch: the command is taken, not run.
-- Parameters: @command1 nvarchar(2000)
SET NOCOUNT ON;
