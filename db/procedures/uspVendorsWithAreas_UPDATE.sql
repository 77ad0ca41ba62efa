-- uspVendorsWithAreas_UPDATE: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A vendor placed in a custom geographic area (059 VendorManager.SaveVendorsWithAreas, rows flagged U).
-- Parameters: @VENDORID varchar(6), @AREAID int, @DBUSER varchar(20)
SET NOCOUNT ON;
UPDATE VENDOR SET AREAID = @AREAID, MODIFYUSERID = @DBUSER, MODIFYDTTM = GETDATE() WHERE VENDORID = @VENDORID;
