-- DeleteCompletedCertificationStep: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Removes the completed certification steps of an event (@EventID) or a follow-up activity (@FollowupActivityID) being
-- deleted (059 Vendor.BusinessManager.DeleteEventFollowup, VendorManager.DeleteCustomActivity), the other given NULL:
-- its rows in VendorCompletedCertificationSteps and a follow-up's CustomFollowupActivities row.
-- Parameters: @EventID int, @FollowupActivityID int
SET NOCOUNT ON;
DELETE FROM VendorCompletedCertificationSteps
WHERE (EventFollowupID = @FollowupActivityID AND IsFollowup = 'Y') OR (EventFollowupID = @EventID AND IsFollowup = 'N');
DELETE FROM CustomFollowupActivities
WHERE FOLLOWUPACTIVITYID = @FollowupActivityID;
