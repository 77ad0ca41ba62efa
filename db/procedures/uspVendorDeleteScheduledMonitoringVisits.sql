-- uspVendorDeleteScheduledMonitoringVisits: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. Deletes the monitoring visits planned of the ids given (comma-separated SCHEDULEIDs, each the ID of its
-- visit's event or follow-up), as uspVendorSaveScheduledMonitoringVisits wrote them (059 VendorManager
-- .DeleteScheduledMonitoringVisits, from the event delete of VendorManagerBase, which deletes the EVENT itself);
-- @pModifyUserId changes nothing here.
-- Parameters: @pMonitoringVisitScheduleIDs varchar(8000), @pModifyUserId varchar(20)
SET NOCOUNT ON;
DELETE FROM MONITORINGVISITSCHEDULE
WHERE SCHEDULEID IN (SELECT CAST(t.String AS int) FROM dbo.SplitText(@pMonitoringVisitScheduleIDs, ',') t);
