-- uspVendorSelectedWithArea_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The vendors placed in the custom geographic area @AREAID, with their location and the area's name (059 VendorManager
-- .GetSelectedVendorWithArea, which fills dsVendorGeographicalAreas.Vendors by column name; Manage Geographic Areas).
-- Parameters: @AREAID int
SET NOCOUNT ON;
SELECT l.VENDORID, l.TRADENAME, l.PHYSICALCITY, l.PHYSICALZIPCODE, l.NAME AS COUNTY, v.AREAID, a.NAME AS AREANAME, ' ' AS Flag,
       l.PEERGROUP AS PeerGroup, l.STAMPNUMBER AS StampNumber, l.CURRENTSTATUS AS CurrentStatus, l.CORPORATEPARENTID AS CorporateParentID
FROM V_VENDORLIST l
INNER JOIN VENDOR v ON v.VENDORID = l.VENDORID
LEFT JOIN VENDORGEOGRAPHICALAREA a ON a.AREAID = v.AREAID
WHERE v.AREAID = @AREAID
ORDER BY l.TRADENAME, l.VENDORID;
