-- uspVendorGeographicalAreaMode_UPDATE: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Sets how vendors are placed in geographic areas and gives the mode saved back (059 VendorManager
-- .SaveVendorGeographicAreaMode).
-- Parameters: @AREAMODE int
SET NOCOUNT ON;
UPDATE VENDORGEOGRAPHICALAREAMODE SET AREAMODE = @AREAMODE;
SELECT AREAMODE FROM VENDORGEOGRAPHICALAREAMODE;
