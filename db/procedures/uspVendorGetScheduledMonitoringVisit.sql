-- uspVendorGetScheduledMonitoringVisit: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. The monitoring visits planned (MONITORINGVISITSCHEDULE) whose SCHEDULEID is in @pScheduleIds and whose vendor
-- is in @pVendorIds (comma-separated lists; all when not given), latest date first (059 VendorManager.
-- GetScheduledMonitoringVisits: 064 Schedule Monitoring Visit opens a planned visit). The first result names the
-- data set and the table of the second, as DBUtil.TransformDataSet reads it; @pUseSingleTableView changes nothing here.
-- Parameters: @pScheduleIds varchar(8000), @pVendorIds varchar(8000), @pUseSingleTableView bit, @pDataSetName varchar(128), @pTableNames varchar(1000)
SET NOCOUNT ON;
SELECT @pDataSetName AS DataSetName, 1 AS TableID, @pTableNames AS TableName;
SELECT s.PARENTID AS ParentID, s.SCHEDULEID, s.VENDORID, s.MONITORRESOURCEID AS MonitorResourceId, s.DATESCHEDULED,
       s.EVENTTYPEID, s.OCCURENCEDATE
FROM MONITORINGVISITSCHEDULE s
WHERE (@pScheduleIds IS NULL OR ',' + REPLACE(@pScheduleIds, ' ', '') + ',' LIKE '%,' + CAST(s.SCHEDULEID AS varchar(10)) + ',%')
  AND (@pVendorIds IS NULL OR ',' + REPLACE(@pVendorIds, ' ', '') + ',' LIKE '%,' + s.VENDORID + ',%')
ORDER BY s.DATESCHEDULED DESC, s.SCHEDULEID DESC;
