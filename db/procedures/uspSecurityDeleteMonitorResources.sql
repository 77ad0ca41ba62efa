-- uspSecurityDeleteMonitorResources: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. Deletes the monitoring resources whose ids @pMonitorResourceIDs lists ("4,7,", as 066
-- frmMaintainMonitoringResources sends the rows deleted through 059 VendorManager.DeleteMonitorResources).
-- Parameters: @pMonitorResourceIDs varchar(max)
SET NOCOUNT ON;
DELETE FROM MONITORRESOURCE
WHERE MONITORRESOURCEID IN (SELECT CAST(t.String AS int) FROM dbo.SplitText(@pMonitorResourceIDs, ',') t WHERE DATALENGTH(t.String) > 0);
