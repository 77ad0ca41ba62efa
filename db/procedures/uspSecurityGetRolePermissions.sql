-- uspSecurityGetRolePermissions: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The permissions (PERMISSION, with its access level and feature) that the roles in @pRoleIDs (a comma-separated list
-- of ROLEIDs; all roles when it is not given) hold through ROLEPERMISSION (056 SecurityManager.GetRolePermissions,
-- when the login's roles are loaded). The first result names the data set and the table of the second
-- (@pDatasetName, @pTableNames), as DBUtil.TransformDataSet reads it; @pUseSingleTableView changes nothing here.
-- Parameters: @pRoleIDs varchar(8000), @pUseSingleTableView bit, @pDatasetName varchar(128), @pTableNames varchar(1000)
SET NOCOUNT ON;
SELECT @pDatasetName AS DataSetName, 1 AS TableID, @pTableNames AS TableName;
SELECT DISTINCT p.PERMISSIONID AS PermissionId, p.ACCESSLEVELID AS AccessLevel, a.DESCRIPTION AS AccessLevelDescription,
       p.FEATUREID AS Feature, f.DESCRIPTION AS FeatureDescription, f.FEATUREGROUP AS FeatureGroup,
       f.FEATUREGROUP AS FeatureGroupDescription, 0 AS IsNew
FROM ROLEPERMISSION rp
INNER JOIN PERMISSION p ON p.PERMISSIONID = rp.PERMISSIONID
INNER JOIN FEATURE f ON f.FEATUREID = p.FEATUREID
LEFT JOIN ACCESSLEVEL a ON a.ACCESSLEVELID = p.ACCESSLEVELID
WHERE @pRoleIDs IS NULL OR ',' + @pRoleIDs + ',' LIKE '%,' + CAST(rp.ROLEID AS varchar(10)) + ',%';
