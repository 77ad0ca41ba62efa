-- object_id: the SQL Server function that the SQL Server stand-in (stubs/SqlServer) puts in place of each call
-- object_id(name), from this file. The id of the table or view of that name ([name] or dbo.name too), which in the
-- stand-in's sysobjects is its name; NULL when there is none, as for a bracketed name with its owner inside the brackets
-- ([dbo.name], one name that no table has). 049 FinancialReportsBase.DropTable asks it before it drops a report's work table.
-- Parameters: @Name
(SELECT name FROM sqlite_master WHERE type IN ('table', 'view') AND name = trim(replace(@Name, 'dbo.', ''), '[]') AND lower(substr(@Name, 1, 5)) <> '[dbo.')
