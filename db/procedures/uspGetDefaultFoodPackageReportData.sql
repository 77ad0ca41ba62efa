-- uspGetDefaultFoodPackageReportData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Default Food Package report (059 VendorManager.GetDefaultFoodPackageReportData into dsDefaultFoodPackageReportData,
-- from 040 frmVendorReports), two result sets. FoodPackageData: each food package (FOODPACKAGE, with its WIC status'
-- name) and its food items (FOODPACKAGEITEM, the suggested quantity), each in the distribution items it is bought in
-- (ITEMPURCHASESIZE, the food item's quantity one holds): how many of them the item's quantity makes (DistMultiplier)
-- and what is left over. DataByPeerGroup: those distribution items of each package in each peer group that prices them
-- (PEERGROUPFOODITEM; the group's PERCENTOVER): their count in the package, the average, override and maximum price.
-- Parameters:
SET NOCOUNT ON;
SELECT p.WICSTATUS AS WICStatus, w.Description AS FullWICStatus, p.FOODPACKAGEID AS FoodPackageID,
       p.DESCRIPTION AS FoodPackageName, i.FOODITEMID AS FoodItemID, f.DESCRIPTION AS FoodItemDescription,
       i.SUGGESTEDQUANTITY AS FoodItemQty, s.DISTRIBUTIONITEMID AS DistItemID, d.DESCRIPTION AS DistItemDescription,
       s.QUANTITY AS DistItemQty, CAST(i.SUGGESTEDQUANTITY / s.QUANTITY AS int) AS DistMultiplier,
       i.SUGGESTEDQUANTITY - CAST(i.SUGGESTEDQUANTITY / s.QUANTITY AS int) * s.QUANTITY AS Remainder
FROM FOODPACKAGE p
JOIN FOODPACKAGEITEM i ON i.FOODPACKAGEID = p.FOODPACKAGEID
LEFT JOIN WICSTATUS w ON w.WICSTATUS = p.WICSTATUS
LEFT JOIN FOODITEM f ON f.FOODITEMID = i.FOODITEMID
JOIN ITEMPURCHASESIZE s ON s.FOODITEMID = i.FOODITEMID AND s.QUANTITY > 0
LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = s.DISTRIBUTIONITEMID
ORDER BY p.FOODPACKAGEID, i.FOODITEMID, s.DISTRIBUTIONITEMID;
SELECT p.WICSTATUS AS WICStatus, p.FOODPACKAGEID AS FoodPackageID, CAST(g.PEERGROUP AS varchar(10)) AS PeerGroup,
       g.DESCRIPTION AS PeerGroupDescription, g.PERCENTOVER AS OverridePercent, s.DISTRIBUTIONITEMID AS DistItemID,
       d.DESCRIPTION AS DistItemDescription, CAST(i.SUGGESTEDQUANTITY / s.QUANTITY AS int) AS DistItemQty,
       pf.AVERAGEPRICE AS AveragePrice, pf.OVERRIDEPRICE AS OverridePrice, pf.MAXPRICE AS MARPrice
FROM FOODPACKAGE p
JOIN FOODPACKAGEITEM i ON i.FOODPACKAGEID = p.FOODPACKAGEID
JOIN ITEMPURCHASESIZE s ON s.FOODITEMID = i.FOODITEMID AND s.QUANTITY > 0
LEFT JOIN FOODDISTRIBUTIONITEM d ON d.DISTRIBUTIONITEMID = s.DISTRIBUTIONITEMID
JOIN PEERGROUPFOODITEM pf ON pf.DISTRIBUTIONITEMID = s.DISTRIBUTIONITEMID
JOIN PEERGROUP g ON g.PEERGROUP = pf.PEERGROUP
ORDER BY p.FOODPACKAGEID, g.PEERGROUP, s.DISTRIBUTIONITEMID;
