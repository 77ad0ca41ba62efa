-- GetAutomatedPeerGroupCriteria: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The peer groups' assessment criteria for Reassess Peer Groups (059 VendorManager.GetPeerGroupMatchingPercentage, which
-- reads the columns by position): the peer groups (code, name, count of their vendors, which 064
-- CtlPeerGroupSelection shows); each peer group's included selection variables as 064
-- frmPeerGroupAssessmentOptions saved them (peer group, variable, priority, minimum and maximum of the range, the single
-- value of a store type, area or Y/N variable); and an empty table the manager fills with one row a vendor and
-- criterion (vendor, peer group, peer group name, variable, match percent, weight).
SET NOCOUNT ON;
SELECT p.PEERGROUP AS PeerGroup, p.DESCRIPTION AS PeerGroupName, (SELECT COUNT(*) FROM VENDOR v WHERE v.PEERGROUP = p.PEERGROUP) AS VendorCount
FROM PEERGROUP p ORDER BY p.PEERGROUP;
SELECT PeerGroup, VariableID, Priority, MinimumValue, MaximumValue, SingleValue
FROM PEERGROUPVARIABLEVALUE WHERE Include = 'Y' ORDER BY PeerGroup, VariableID;
SELECT CAST(NULL AS varchar(6)) AS VendorID, CAST(NULL AS int) AS PeerGroup, CAST(NULL AS varchar(50)) AS PeerGroupName,
       CAST(NULL AS int) AS VariableID, CAST(NULL AS decimal(18,2)) AS MatchPercent, CAST(NULL AS decimal(18,2)) AS Weight
WHERE 1 = 0;
