-- uspSecuritySaveMonitorResources: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. Saves the monitoring resources in @pXml (the XML of a dsMONITORINGRESOURCE, one <MonitorResource> element a
-- resource, as 066 frmMaintainMonitoringResources sends the rows added or changed through 059
-- VendorManager.SaveMonitorResources): a resource with a MonitorResourceId gets its name, user, type and active flag,
-- any other is added (MONITORRESOURCE, the rows uspSecurityGetMonitorResources lists). @pRowPattern changes nothing here.
-- Parameters: @pXml varchar(max), @pRowPattern varchar(256), @pModifyUserId varchar(20)
SET NOCOUNT ON;
DECLARE @before int;
SELECT @before = ISNULL(MAX(MONITORRESOURCEID), 0) FROM MONITORRESOURCE;
SELECT x.Position, CAST(dbo.XmlElement(x.R, 'MonitorResourceId') AS int) AS MONITORRESOURCEID, dbo.XmlElement(x.R, 'UserId') AS USERID,
       dbo.XmlElement(x.R, 'ResourceName') AS NAME, dbo.XmlElement(x.R, 'ResourceTypeId') AS RESOURCETYPE,
       CASE WHEN dbo.XmlElement(x.R, 'IsActive') IN ('true', '1') THEN 'Y' ELSE 'N' END AS ISACTIVE
INTO #rows
FROM (SELECT p.Position, SUBSTRING(p.String, CHARINDEX('<MonitorResource>', p.String), LEN(p.String)) AS R
      FROM dbo.SplitText(@pXml, '</MonitorResource>') p WHERE CHARINDEX('<MonitorResource>', p.String) > 0) x;
UPDATE MONITORRESOURCE
SET USERID = (SELECT r.USERID FROM #rows r WHERE r.MONITORRESOURCEID = MONITORRESOURCE.MONITORRESOURCEID),
    NAME = (SELECT r.NAME FROM #rows r WHERE r.MONITORRESOURCEID = MONITORRESOURCE.MONITORRESOURCEID),
    RESOURCETYPE = (SELECT r.RESOURCETYPE FROM #rows r WHERE r.MONITORRESOURCEID = MONITORRESOURCE.MONITORRESOURCEID),
    ISACTIVE = (SELECT r.ISACTIVE FROM #rows r WHERE r.MONITORRESOURCEID = MONITORRESOURCE.MONITORRESOURCEID),
    MODIFYUSERID = @pModifyUserId, MODIFYDTTM = GETDATE()
WHERE MONITORRESOURCEID IN (SELECT MONITORRESOURCEID FROM #rows WHERE MONITORRESOURCEID > 0);
INSERT INTO MONITORRESOURCE (MONITORRESOURCEID, USERID, NAME, RESOURCETYPE, ISACTIVE, NODELETE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT @before + Position, USERID, NAME, RESOURCETYPE, ISACTIVE, 'N', @pModifyUserId, GETDATE(), @pModifyUserId, GETDATE()
FROM #rows WHERE MONITORRESOURCEID IS NULL OR MONITORRESOURCEID <= 0;
DROP TABLE #rows;
