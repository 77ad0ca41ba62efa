-- uspVendorsAllWithZones_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The vendors of the corporate parent @CORPORATEPARENTID with their zone (0: none), but those of the zone
-- @EXCLUDING_ZONEID (059 VendorManager.GetAllVendorsWithZones, which fills dsVendorZone.VendorZone by column name:
-- Manage Corporate Parent Zones, a zone's Available vendors).
-- Parameters: @EXCLUDING_ZONEID int, @CORPORATEPARENTID int
SET NOCOUNT ON;
SELECT ISNULL(v.ZONEID, 0) AS ZoneId, l.VENDORID AS VendorId, l.TRADENAME AS TradeName, l.PHYSICALCITY AS PhysicalCity, l.NAME AS County,
       ' ' AS Flag, z.DESCRIPTION AS Description, z.ACTIVE AS Active, CAST(l.CORPORATEPARENTID AS varchar(10)) AS CorporateParentId
FROM V_VENDORLIST l
INNER JOIN VENDOR v ON v.VENDORID = l.VENDORID
LEFT JOIN CORPORATEPARENTZONE z ON z.ZONEID = v.ZONEID
WHERE l.CORPORATEPARENTID = @CORPORATEPARENTID AND (v.ZONEID IS NULL OR v.ZONEID <> @EXCLUDING_ZONEID)
ORDER BY l.TRADENAME, l.VENDORID;
