-- uspVendorZone_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The vendors in the corporate parent's zone @ZONEID, with the zone (059 VendorManager.GetSelectedVendorWithZones,
-- which fills dsVendorZone.VendorZone by column name: Manage Corporate Parent Zones, a zone's Selected vendors).
-- Parameters: @ZONEID int
SET NOCOUNT ON;
SELECT v.ZONEID AS ZoneId, l.VENDORID AS VendorId, l.TRADENAME AS TradeName, l.PHYSICALCITY AS PhysicalCity, l.NAME AS County,
       ' ' AS Flag, z.DESCRIPTION AS Description, z.ACTIVE AS Active, CAST(l.CORPORATEPARENTID AS varchar(10)) AS CorporateParentId
FROM V_VENDORLIST l
INNER JOIN VENDOR v ON v.VENDORID = l.VENDORID
INNER JOIN CORPORATEPARENTZONE z ON z.ZONEID = v.ZONEID
WHERE v.ZONEID = @ZONEID
ORDER BY l.TRADENAME, l.VENDORID;
