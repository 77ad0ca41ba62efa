-- GetPeerGroupOptions: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A peer group's assessment options (059 VendorManager.GetPeerGroupAssessmentOptions, for 064
-- frmPeerGroupAssessmentOptions), its results in the order of dsPeerGroupOptions' tables, which take them by position:
-- the selection variables; the peer group's option of each (with the average of its vendors' sales volume, WIC sales,
-- cash registers or square footage); the store types; the count of the peer group's vendors; the geographic areas.
-- Parameters: @PeerGroup int
SET NOCOUNT ON;
SELECT VariableID, Description, Active FROM PEERGROUPVARIABLE ORDER BY VariableID;
SELECT v.PeerGroup, v.VariableID, v.Include, v.Priority, v.MinimumValue, v.MaximumValue, v.SingleValue,
       CAST((SELECT ROUND(AVG(CASE v.VariableID WHEN 1 THEN d.ANNUALGROSSSALES WHEN 2 THEN d.ANNUALWICFOODSALES
                                              WHEN 3 THEN d.CHECKOUTREGISTERS WHEN 4 THEN d.SQUAREFOOTAGE END), 2)
             FROM VENDOR d WHERE d.PEERGROUP = @PeerGroup) AS varchar(20)) AS Average
FROM PEERGROUPVARIABLEVALUE v
WHERE v.PeerGroup = @PeerGroup;
SELECT DESCRIPTION AS Description FROM STORETYPE ORDER BY DESCRIPTION;
SELECT COUNT(*) AS Count FROM VENDOR WHERE PEERGROUP = @PeerGroup;
SELECT CAST(AREAID AS varchar(10)) AS AreaID, NAME AS Name, DESCRIPTION AS Description FROM VENDORGEOGRAPHICALAREA WHERE ACTIVE = 'Y' ORDER BY NAME;
