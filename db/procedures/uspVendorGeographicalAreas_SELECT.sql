-- uspVendorGeographicalAreas_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The custom geographic areas (059 VendorManager.GetVendorGeographicalAreas, which fills dsVendorGeographicalAreas
-- .CustomAreas by column name: Manage Geographic Areas, Send Form Letters); Flag blank (unchanged).
SET NOCOUNT ON;
SELECT AREAID, NAME, DESCRIPTION, ACTIVE, ' ' AS Flag FROM VENDORGEOGRAPHICALAREA ORDER BY NAME;
