-- uspSecuritySaveRolePermissions: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves a role's permissions (056 SecurityManager.SaveRole, the OK of 065 frmRoleProfile: in Add every feature with its
-- chosen level, in Edit the rows whose level changed): @pXml is the XML of a FeaturePermissionListItems collection, one
-- <FeaturePermissionListItem> element an item (Feature, AccessLevel). Each item replaces the role's permission for
-- its feature in ROLEPERMISSION, through the PERMISSION row of that feature and access level (one is added where none
-- is stored yet), as uspSecurityGetRolePermissions reads them back. The first result names the data set and the table
-- of the second (@pDatasetName, @pTableNames), as DBUtil.TransformDataSet reads it; the second holds each item's
-- position in the list (SequenceId, from 0) with its PermissionId. @pXMLPath and @pUseSingleTableView change nothing here.
-- Parameters: @pRoleId varchar(20), @pXML varchar(max), @pXMLPath varchar(256), @pModifyUserId varchar(20), @pUseSingleTableView bit, @pDatasetName varchar(128), @pTableNames varchar(1000)
SET NOCOUNT ON;
DECLARE @maxPermission int;
SELECT @maxPermission = ISNULL(MAX(PERMISSIONID), 0) FROM PERMISSION;
SELECT x.Position - 1 AS SequenceId, CAST(dbo.XmlElement(x.R, 'Feature') AS int) AS FEATUREID,
       CAST(dbo.XmlElement(x.R, 'AccessLevel') AS int) AS ACCESSLEVELID
INTO #items
FROM (SELECT p.Position, SUBSTRING(p.String, CHARINDEX('<FeaturePermissionListItem>', p.String), LEN(p.String)) AS R
      FROM dbo.SplitText(@pXML, '</FeaturePermissionListItem>') p WHERE CHARINDEX('<FeaturePermissionListItem>', p.String) > 0) x;
INSERT INTO PERMISSION (PERMISSIONID, ACCESSLEVELID, FEATUREID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT @maxPermission + i.SequenceId + 1, i.ACCESSLEVELID, i.FEATUREID, @pModifyUserId, GETDATE(), @pModifyUserId, GETDATE()
FROM #items i WHERE NOT EXISTS (SELECT 1 FROM PERMISSION p WHERE p.FEATUREID = i.FEATUREID AND p.ACCESSLEVELID = i.ACCESSLEVELID);
SELECT i.SequenceId, (SELECT MIN(p.PERMISSIONID) FROM PERMISSION p WHERE p.FEATUREID = i.FEATUREID AND p.ACCESSLEVELID = i.ACCESSLEVELID) AS PermissionId
INTO #saved
FROM #items i;
DELETE FROM ROLEPERMISSION
WHERE ROLEID = CAST(@pRoleId AS int)
  AND PERMISSIONID IN (SELECT p.PERMISSIONID FROM PERMISSION p WHERE p.FEATUREID IN (SELECT FEATUREID FROM #items));
INSERT INTO ROLEPERMISSION (PERMISSIONID, ROLEID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT s.PermissionId, CAST(@pRoleId AS int), @pModifyUserId, GETDATE(), @pModifyUserId, GETDATE() FROM (SELECT DISTINCT PermissionId FROM #saved) s;
SELECT @pDatasetName AS DataSetName, 1 AS TableID, @pTableNames AS TableName;
SELECT SequenceId, PermissionId FROM #saved ORDER BY SequenceId;
DROP TABLE #items;
DROP TABLE #saved;
