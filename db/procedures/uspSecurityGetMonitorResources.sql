-- uspSecurityGetMonitorResources: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The staff who make monitoring visits (059 VendorManager.GetVendorMonitoringResources / GetMonitorResources, into
-- dsMONITORINGRESOURCE): with @pLoadUnassignedStaff, the active users who are no monitor yet (UserProfile); with
-- @pLoadSavedResources, the monitors (MonitorResource), in that order, as @pTableNames lists them (comma-separated).
-- The first result names the data set and the tables that follow, as DBUtil.TransformDataSet reads it;
-- @pUseSingleTableView changes nothing here.
-- Parameters: @pLoadUnassignedStaff bit, @pLoadSavedResources bit, @pUseSingleTableView bit, @pDatasetName varchar(128), @pTableNames varchar(1000)
SET NOCOUNT ON;
SELECT @pDatasetName AS DataSetName, t.Position AS TableID, t.String AS TableName
FROM dbo.SplitText(@pTableNames, ',') t WHERE DATALENGTH(t.String) > 0;
IF @pLoadUnassignedStaff = 1
    SELECT u.USERID AS UserId, u.LASTNAME AS LastName, u.FIRSTNAME AS FirstName, u.MIDDLEINITIAL AS MiddleInitial,
           u.FIRSTNAME + ' ' + u.LASTNAME AS FullName
    FROM USERPROFILE u
    WHERE (u.INACTIVEDATE IS NULL OR u.INACTIVEDATE > GETDATE())
      AND NOT EXISTS (SELECT 1 FROM MONITORRESOURCE r WHERE r.USERID = u.USERID)
    ORDER BY u.LASTNAME, u.FIRSTNAME;
IF @pLoadSavedResources = 1
    SELECT r.MONITORRESOURCEID AS MonitorResourceId, r.NAME AS ResourceName, r.USERID AS UserId,
           r.RESOURCETYPE AS ResourceTypeId, t.DESCRIPTION AS ResourceTypeDescription,
           CASE WHEN r.ISACTIVE = 'Y' THEN 1 ELSE 0 END AS IsActive, CASE WHEN r.NODELETE = 'Y' THEN 1 ELSE 0 END AS IsNoDelete,
           r.CREATEUSERID AS CreateUserId, r.CREATEDTTM AS CreateDate, r.MODIFYUSERID AS ModifyUserId, r.MODIFYDTTM AS ModifyDate
    FROM MONITORRESOURCE r
    LEFT JOIN REFERENCEDICTIONARY t ON t.CATEGORY = 'MONITORRESOURCETYPE' AND t.EXTERNALID = r.RESOURCETYPE
    ORDER BY r.NAME;
