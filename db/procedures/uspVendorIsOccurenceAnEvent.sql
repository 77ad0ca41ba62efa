-- uspVendorIsOccurenceAnEvent: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Whether an occurrence (an id that GetNextValue 'EventFollowUp' hands out to events and follow-up activities alike) is
-- an event (EVENT) rather than a follow-up activity, as a bit (059 VendorManager.IsOccurenceAnEvent, which takes only a
-- Boolean as True: GetOccurenceAndActivities, after 064 frmDocument saves a document and its event).
-- Parameters: @pOccurenceId int
SET NOCOUNT ON;
SELECT CAST(CASE WHEN EXISTS (SELECT 1 FROM EVENT WHERE EVENTID = @pOccurenceId) THEN 1 ELSE 0 END AS bit) AS IsEvent;
