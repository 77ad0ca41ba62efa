-- uspVendorReportPeerGroupPriceOverride: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The peer group prices overridden from @pStartDate to @pEndDate (059 VendorManager.VendorReportPeerGroupPriceOverride, into
-- dsReportPeerGroupPricing; 064 frmPeerGroupPriceOverride's report): each change of a peer group's food item that
-- 059 VendorManager.SavePeerGroupFoodItem kept with an override price (PEERGROUPFOODITEMHISTORY, its CHANGEDTTIME written
-- yyyyMMdd HH:mm:ss), with the peer group's and the item's descriptions, its average, override and maximum price and the
-- staff member who made it; of the peer groups in @pPeerGroupIDs (comma-separated) where given.
-- The first result names the data set and the table that follows, as DBUtil.TransformDataSet reads it;
-- @pUseSingleTableView changes nothing here.
-- Parameters: @pPeerGroupIDs varchar(1000), @pStartDate datetime, @pEndDate datetime, @pUseSingleTableView bit
SET NOCOUNT ON;
SELECT 'dsReportPeerGroupPricing' AS DataSetName, 1 AS TableID, 'PeerGroupPricing' AS TableName;
SELECT CAST(h.PEERGROUP AS int) AS PEERGROUP, pg.DESCRIPTION AS PEERGROUPDESCRIPTION, h.DISTRIBUTIONITEMID,
       f.DESCRIPTION AS DISTRIBUTIONITEMDESCRIPTION, CONVERT(datetime, h.CHANGEDTTIME) AS CHANGEDTTIME, h.AVERAGEPRICE,
       h.OVERRIDEPRICE, h.MAXPRICE, h.CREATEUSERID, u.FIRSTNAME + ' ' + u.LASTNAME AS CREATEUSERNAME
FROM PEERGROUPFOODITEMHISTORY h
JOIN PEERGROUP pg ON pg.PEERGROUP = CAST(h.PEERGROUP AS int)
JOIN FOODDISTRIBUTIONITEM f ON f.DISTRIBUTIONITEMID = h.DISTRIBUTIONITEMID
LEFT JOIN USERPROFILE u ON u.USERID = h.CREATEUSERID
WHERE h.OVERRIDEPRICE > 0
  AND (@pStartDate IS NULL OR CONVERT(datetime, h.CHANGEDTTIME) >= @pStartDate)
  AND (@pEndDate IS NULL OR CONVERT(datetime, h.CHANGEDTTIME) < DATEADD(day, 1, @pEndDate))
  AND (@pPeerGroupIDs IS NULL OR ',' + @pPeerGroupIDs + ',' LIKE '%,' + h.PEERGROUP + ',%')
ORDER BY CAST(h.PEERGROUP AS int), h.DISTRIBUTIONITEMID, h.CHANGEDTTIME;
