-- DeleteCompletedCertificationStep: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Removes what a certification step done by hand (a follow-up activity of type CertificationStep) left behind when
-- the activity is deleted (059 VendorManager.DeleteCustomActivity, from the follow-up delete of VendorManagerBase):
-- its rows in VendorCompletedCertificationSteps and its CustomFollowupActivities row. @StepID narrows it to one
-- step; the caller always passes NULL, so the activity alone decides.
-- Parameters: @StepID int, @FollowupActivityID int
SET NOCOUNT ON;
DELETE FROM VendorCompletedCertificationSteps
WHERE EventFollowupID = @FollowupActivityID AND IsFollowup = 'Y' AND (@StepID IS NULL OR StepID = @StepID);
DELETE FROM CustomFollowupActivities
WHERE FOLLOWUPACTIVITYID = @FollowupActivityID AND (@StepID IS NULL OR StepID = @StepID);
