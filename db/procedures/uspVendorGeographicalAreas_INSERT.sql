-- uspVendorGeographicalAreas_INSERT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A custom geographic area added, its AREAID the next number (059 VendorManager.SaveVendorGeographicalAreas, flag I).
-- Parameters: @NAME varchar(50), @DESCRIPTION varchar(50), @ACTIVE char(1), @DBUSER varchar(20)
SET NOCOUNT ON;
INSERT INTO VENDORGEOGRAPHICALAREA (NAME, DESCRIPTION, ACTIVE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
VALUES (@NAME, @DESCRIPTION, @ACTIVE, @DBUSER, GETDATE(), @DBUSER, GETDATE());
