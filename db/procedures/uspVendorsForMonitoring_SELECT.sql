-- uspVendorsForMonitoring_SELECT: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The vendors whose visits Manage Monitoring Visits plans (059 VendorManager.GetVendorsForMonitoring, which fills
-- dsMonitoringVisit.Vendors by column name): the enrolled vendors and those on probation, each with its peer group,
-- location, county and area with its name (0 and none when it has none), and its next visit, the latest one planned for today or later, with
-- its monitor (SCHEDULEID 0 and no date when none is planned).
SET NOCOUNT ON;
SELECT l.VENDORID, l.PEERGROUP, l.PEERGROUPDESCRIPTION, l.TRADENAME, l.PHYSICALADDRESS + ', ' + l.PHYSICALCITY AS Location,
       l.PHYSICALZIPCODE, l.COUNTYCD, l.NAME AS COUNTY, ISNULL(v.AREAID, 0) AS AREAID, a.NAME AS AREANAME,
       ISNULL(s.SCHEDULEID, 0) AS SCHEDULEID, s.DATESCHEDULED AS NextVisit, r.NAME AS NextMonitor, NULL AS Flag,
       s.MONITORRESOURCEID AS MonitorResourceId
FROM V_VENDORLIST l
INNER JOIN VENDOR v ON v.VENDORID = l.VENDORID
LEFT JOIN VENDORGEOGRAPHICALAREA a ON a.AREAID = v.AREAID
LEFT JOIN MONITORINGVISITSCHEDULE s ON s.SCHEDULEID = (SELECT MAX(n.SCHEDULEID) FROM MONITORINGVISITSCHEDULE n
                                                     WHERE n.VENDORID = l.VENDORID AND n.DATESCHEDULED >= CAST(CONVERT(varchar(10), GETDATE(), 120) AS datetime))
LEFT JOIN MONITORRESOURCE r ON r.MONITORRESOURCEID = s.MONITORRESOURCEID
WHERE l.CURRENTSTATUS IN ('3', '7')
ORDER BY l.TRADENAME, l.VENDORID;
