-- OBJECTPROPERTY: the SQL Server function that the SQL Server stand-in (stubs/SqlServer) puts in place of each call
-- OBJECTPROPERTY(id, property), from this file, for the property IsUserTable: 1 when the object of that id (its name,
-- as object_id gives it) is a table, 0 when it is a view; NULL for another property or no such object.
-- Parameters: @Id, @Property
(SELECT CASE WHEN @Property = 'IsUserTable' THEN CASE WHEN type = 'table' THEN 1 ELSE 0 END END FROM sqlite_master WHERE name = @Id)
