-- uspVendorGeographicalAreas_UPDATE: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A custom geographic area changed (059 VendorManager.SaveVendorGeographicalAreas, flag U).
-- Parameters: @AREAID int, @NAME varchar(50), @DESCRIPTION varchar(50), @ACTIVE char(1), @DBUSER varchar(20)
SET NOCOUNT ON;
UPDATE VENDORGEOGRAPHICALAREA
SET NAME = @NAME, DESCRIPTION = @DESCRIPTION, ACTIVE = @ACTIVE, MODIFYUSERID = @DBUSER, MODIFYDTTM = GETDATE()
WHERE AREAID = @AREAID;
