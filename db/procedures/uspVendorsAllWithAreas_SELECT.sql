-- uspVendorsAllWithAreas_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Every vendor with its location, county, peer group, stamp number, status, corporate parent and area, Flag blank
-- (unchanged) (059 VendorManager.GetAllVendorsWithAreas, which fills dsVendorGeographicalAreas.Vendors by column name;
-- High Risk Analysis picks vendors from it), but those of the area @EXCLUDING_AREAID (-1: none left out).
-- Parameters: @EXCLUDING_AREAID int
SET NOCOUNT ON;
SELECT l.VENDORID, l.TRADENAME, l.PHYSICALCITY, l.PHYSICALZIPCODE, l.NAME AS COUNTY, v.AREAID, a.NAME AS AREANAME, ' ' AS Flag,
       l.PEERGROUP AS PeerGroup, l.STAMPNUMBER AS StampNumber, l.CURRENTSTATUS AS CurrentStatus, l.CORPORATEPARENTID AS CorporateParentID
FROM V_VENDORLIST l
INNER JOIN VENDOR v ON v.VENDORID = l.VENDORID
LEFT JOIN VENDORGEOGRAPHICALAREA a ON a.AREAID = v.AREAID
WHERE @EXCLUDING_AREAID = -1 OR ISNULL(v.AREAID, -1) <> @EXCLUDING_AREAID
ORDER BY l.TRADENAME, l.VENDORID;
