-- uspVendorSaveScheduledMonitoringVisits: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. Saves the monitoring visits planned in @pXml (the XML of a dsMonitoringVisit, one <MONITORINGVISITSCHEDULE>
-- element a visit, as 064 Schedule Monitoring Visit sends it through 059 VendorManager.SaveScheduledMonitoringVisits):
-- a visit with a SCHEDULEID above 0 gets its new date and monitor, any other is added. The first result names the data
-- set and the table of the second (@pDatasetName, @pTableNames), as DBUtil.TransformDataSet reads it; the second holds
-- the visits saved, with their SCHEDULEIDs; @pRowPattern changes nothing here.
-- Parameters: @pXml varchar(max), @pRowPattern varchar(256), @pDatasetName varchar(128), @pTableNames varchar(1000), @pModifyUserId varchar(20)
SET NOCOUNT ON;
DECLARE @before int;
SELECT @before = ISNULL(MAX(SCHEDULEID), 0) FROM MONITORINGVISITSCHEDULE;
SELECT CASE WHEN CHARINDEX('<ParentID>', p.String) > 0 THEN CAST(SUBSTRING(p.String, CHARINDEX('<ParentID>', p.String) + 10, CHARINDEX('</ParentID>', p.String) - CHARINDEX('<ParentID>', p.String) - 10) AS int) END AS PARENTID,
       CASE WHEN CHARINDEX('<SCHEDULEID>', p.String) > 0 THEN CAST(SUBSTRING(p.String, CHARINDEX('<SCHEDULEID>', p.String) + 12, CHARINDEX('</SCHEDULEID>', p.String) - CHARINDEX('<SCHEDULEID>', p.String) - 12) AS int) END AS SCHEDULEID,
       CASE WHEN CHARINDEX('<VENDORID>', p.String) > 0 THEN SUBSTRING(p.String, CHARINDEX('<VENDORID>', p.String) + 10, CHARINDEX('</VENDORID>', p.String) - CHARINDEX('<VENDORID>', p.String) - 10) END AS VENDORID,
       CASE WHEN CHARINDEX('<MonitorResourceId>', p.String) > 0 THEN CAST(SUBSTRING(p.String, CHARINDEX('<MonitorResourceId>', p.String) + 19, CHARINDEX('</MonitorResourceId>', p.String) - CHARINDEX('<MonitorResourceId>', p.String) - 19) AS int) END AS MONITORRESOURCEID,
       CASE WHEN CHARINDEX('<DATESCHEDULED>', p.String) > 0 THEN CAST(REPLACE(LEFT(SUBSTRING(p.String, CHARINDEX('<DATESCHEDULED>', p.String) + 15, CHARINDEX('</DATESCHEDULED>', p.String) - CHARINDEX('<DATESCHEDULED>', p.String) - 15), 19), 'T', ' ') AS datetime) END AS DATESCHEDULED,
       CASE WHEN CHARINDEX('<EVENTTYPEID>', p.String) > 0 THEN CAST(SUBSTRING(p.String, CHARINDEX('<EVENTTYPEID>', p.String) + 13, CHARINDEX('</EVENTTYPEID>', p.String) - CHARINDEX('<EVENTTYPEID>', p.String) - 13) AS int) END AS EVENTTYPEID,
       CASE WHEN CHARINDEX('<OCCURENCEDATE>', p.String) > 0 THEN CAST(REPLACE(LEFT(SUBSTRING(p.String, CHARINDEX('<OCCURENCEDATE>', p.String) + 15, CHARINDEX('</OCCURENCEDATE>', p.String) - CHARINDEX('<OCCURENCEDATE>', p.String) - 15), 19), 'T', ' ') AS datetime) END AS OCCURENCEDATE
INTO #rows
FROM dbo.SplitText(@pXml, '</MONITORINGVISITSCHEDULE>') p WHERE CHARINDEX('<MONITORINGVISITSCHEDULE>', p.String) > 0;
UPDATE MONITORINGVISITSCHEDULE
SET MONITORRESOURCEID = (SELECT r.MONITORRESOURCEID FROM #rows r WHERE r.SCHEDULEID = MONITORINGVISITSCHEDULE.SCHEDULEID),
    DATESCHEDULED = (SELECT r.DATESCHEDULED FROM #rows r WHERE r.SCHEDULEID = MONITORINGVISITSCHEDULE.SCHEDULEID),
    MODIFYUSERID = @pModifyUserId, MODIFYDTTM = GETDATE()
WHERE SCHEDULEID IN (SELECT SCHEDULEID FROM #rows WHERE SCHEDULEID > 0);
INSERT INTO MONITORINGVISITSCHEDULE (PARENTID, VENDORID, MONITORRESOURCEID, DATESCHEDULED, EVENTTYPEID, OCCURENCEDATE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT PARENTID, VENDORID, MONITORRESOURCEID, DATESCHEDULED, EVENTTYPEID, OCCURENCEDATE, @pModifyUserId, GETDATE(), @pModifyUserId, GETDATE()
FROM #rows WHERE SCHEDULEID IS NULL OR SCHEDULEID <= 0;
SELECT @pDatasetName AS DataSetName, 1 AS TableID, @pTableNames AS TableName;
SELECT s.PARENTID AS ParentID, s.SCHEDULEID, s.VENDORID, s.MONITORRESOURCEID AS MonitorResourceId, s.DATESCHEDULED,
       s.EVENTTYPEID, s.OCCURENCEDATE
FROM MONITORINGVISITSCHEDULE s
WHERE s.SCHEDULEID > @before OR s.SCHEDULEID IN (SELECT SCHEDULEID FROM #rows)
ORDER BY s.SCHEDULEID;
DROP TABLE #rows;
