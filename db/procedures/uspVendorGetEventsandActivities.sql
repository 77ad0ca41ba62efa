-- uspVendorGetEventsandActivities: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. A vendor's events whose type is in @pEvents and follow-ups whose type is in @pActivities (comma-separated
-- type lists), started from @pStartDate through the day @pEndDate when given, oldest first (059
-- VendorManager.GetEventsandActivities: the grid of a sub-tab of 036's Event Log, which hides EID, FID and TYPE and
-- shows Comments only when one is given: those the occurrence's own record keeps, by its id). The first result names
-- the data set and the table of the second.
-- Parameters: @pVendorID varchar(6), @pStartDate datetime, @pEndDate datetime, @pEvents varchar(8000), @pActivities varchar(8000)
SET NOCOUNT ON;
SELECT 'EventsActivities' AS DataSetName, 1 AS TableID, 'EventsActivities' AS TableName;
SELECT o.StartDate, o.DESCRIPTION, o.EID, o.FID, o.TYPE,
       COALESCE((SELECT COMMENTS FROM TELEPHONECALL WHERE TELEPHONECALLID = ISNULL(o.EID, o.FID)),
                (SELECT COMMENTS FROM MONITORINGVISIT WHERE MONITORINGVISITID = ISNULL(o.EID, o.FID)),
                (SELECT COMMENTS FROM APPEAL WHERE APPEALID = ISNULL(o.EID, o.FID)),
                (SELECT COMMENTS FROM FINALDISPOSITION WHERE FINALDISPOSITIONID = ISNULL(o.EID, o.FID)),
                (SELECT COMMENTS FROM RETURNEDCOMPLIANCEBUY WHERE RETURNEDID = ISNULL(o.EID, o.FID)),
                (SELECT COMMENTS FROM SPECIALTRAINING WHERE SPECIALTRAININGID = ISNULL(o.EID, o.FID))) AS Comments FROM (
    SELECT e.STARTDATE AS StartDate, e.DESCRIPTION, e.EVENTID AS EID, CAST(NULL AS int) AS FID, e.TYPE
    FROM EVENT e
    WHERE e.VENDORID = @pVendorID AND ',' + @pEvents + ',' LIKE '%,' + CAST(e.TYPE AS varchar(10)) + ',%'
      AND (@pStartDate IS NULL OR e.STARTDATE >= @pStartDate) AND (@pEndDate IS NULL OR e.STARTDATE < DATEADD(day, 1, @pEndDate))
    UNION ALL
    SELECT f.STARTDATE, f.DESCRIPTION, NULL, f.FOLLOWUPACTIVITYID, f.TYPE
    FROM FOLLOWUPACTIVITY f
    WHERE f.VENDORID = @pVendorID AND ',' + @pActivities + ',' LIKE '%,' + CAST(f.TYPE AS varchar(10)) + ',%'
      AND (@pStartDate IS NULL OR f.STARTDATE >= @pStartDate) AND (@pEndDate IS NULL OR f.STARTDATE < DATEADD(day, 1, @pEndDate))
) o
ORDER BY o.StartDate, o.EID, o.FID;
