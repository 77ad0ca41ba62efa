-- uspVendorGeographicalAreas_DELETE: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A custom geographic area deleted (059 VendorManager.SaveVendorGeographicalAreas, flag D).
-- Parameters: @AREAID int
SET NOCOUNT ON;
DELETE FROM VENDORGEOGRAPHICALAREA WHERE AREAID = @AREAID;
