-- uspVendorGeographicalAreaMode_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- How vendors are placed in geographic areas (059 VendorManager.GetVendorGeographicAreaMode): 0 by ZIP code and
-- county, 1 by custom areas.
SET NOCOUNT ON;
SELECT AREAMODE FROM VENDORGEOGRAPHICALAREAMODE;
