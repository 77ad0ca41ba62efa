-- uspVendorGetMonitorResourcesByFeature: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The active monitors (MONITORRESOURCE) who may use feature @FEATUREID (059 VendorManager.GetMonitorResourcesByFeature:
-- 064 frmEducationalBuy and frmMonitoringVisit offer them as staff): those whose user holds, at some location, a role
-- with a permission above 'None' (access level 1) on the feature (USERLOCATIONROLE, ROLEPERMISSION, PERMISSION), with
-- the columns uspSecurityGetMonitorResources gives a monitor.
-- Parameters: @FEATUREID int
SET NOCOUNT ON;
SELECT r.MONITORRESOURCEID AS MonitorResourceId, r.NAME AS ResourceName, r.USERID AS UserId,
       r.RESOURCETYPE AS ResourceTypeId, t.DESCRIPTION AS ResourceTypeDescription,
       CASE WHEN r.ISACTIVE = 'Y' THEN 1 ELSE 0 END AS IsActive, CASE WHEN r.NODELETE = 'Y' THEN 1 ELSE 0 END AS IsNoDelete,
       r.CREATEUSERID AS CreateUserId, r.CREATEDTTM AS CreateDate, r.MODIFYUSERID AS ModifyUserId, r.MODIFYDTTM AS ModifyDate
FROM MONITORRESOURCE r
LEFT JOIN REFERENCEDICTIONARY t ON t.CATEGORY = 'MONITORRESOURCETYPE' AND t.EXTERNALID = r.RESOURCETYPE
WHERE r.ISACTIVE = 'Y'
  AND EXISTS (SELECT 1 FROM USERLOCATIONROLE ul
              JOIN ROLEPERMISSION rp ON rp.ROLEID = ul.ROLEID
              JOIN PERMISSION p ON p.PERMISSIONID = rp.PERMISSIONID
              WHERE ul.USERID = r.USERID AND p.FEATUREID = @FEATUREID AND p.ACCESSLEVELID > 1)
ORDER BY r.NAME;
