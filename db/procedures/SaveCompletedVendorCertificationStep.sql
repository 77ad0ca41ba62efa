-- SaveCompletedVendorCertificationStep: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Logs the certification (authorization) steps a vendor completes by an event (@IsFollowup 'N') or a follow-up
-- activity ('Y') just saved (059 VendorManager.SaveEvent, SaveFollowupActivity and SaveOccurence call it after every
-- save). With @StepID (the object's Tag "StepID=<id>|Date=<date>", as SaveCustomActivity sets it for a step done by
-- hand in 064 frmGenericVendorCertificationStep) that step is logged as completed on @DateCompleted. Without it, the
-- active steps of VendorCertificationSteps completed by this type of event or follow-up (EventTypeID = @EventType,
-- same IsFollowup) are logged, dated by the occurrence's STARTDATE (today if it has none); the steps of the follow-up
-- type CertificationStep (66) are only done by hand and never matched so. A save again replaces the earlier rows
-- of the same occurrence, so editing or retyping it leaves one row per step it completes.
-- Parameters: @VendorID varchar(6), @EventType int, @IsFollowup varchar(1), @UserID varchar(20), @EventFollowupID int, @StepID int, @DateCompleted datetime
SET NOCOUNT ON;
IF @StepID IS NOT NULL
BEGIN
    DELETE FROM VendorCompletedCertificationSteps
    WHERE EventFollowupID = @EventFollowupID AND IsFollowup = @IsFollowup AND StepID = @StepID;
    INSERT INTO VendorCompletedCertificationSteps (VendorID, StepID, EventFollowupID, IsFollowup, DateCompleted, CreateUserID, CreateDtTm)
    VALUES (@VendorID, @StepID, @EventFollowupID, @IsFollowup, @DateCompleted, @UserID, GETDATE());
END
ELSE
BEGIN
    DECLARE @OccurrenceDate datetime;
    IF @IsFollowup = 'Y'
        SELECT @OccurrenceDate = STARTDATE FROM FOLLOWUPACTIVITY WHERE FOLLOWUPACTIVITYID = @EventFollowupID;
    ELSE
        SELECT @OccurrenceDate = STARTDATE FROM EVENT WHERE EVENTID = @EventFollowupID;
    DELETE FROM VendorCompletedCertificationSteps
    WHERE EventFollowupID = @EventFollowupID AND IsFollowup = @IsFollowup
      AND StepID NOT IN (SELECT StepID FROM VendorCertificationSteps WHERE IsFollowup = 'Y' AND EventTypeID = 66);
    INSERT INTO VendorCompletedCertificationSteps (VendorID, StepID, EventFollowupID, IsFollowup, DateCompleted, CreateUserID, CreateDtTm)
    SELECT @VendorID, s.StepID, @EventFollowupID, @IsFollowup, ISNULL(@OccurrenceDate, GETDATE()), @UserID, GETDATE()
    FROM VendorCertificationSteps s
    WHERE s.Active = 'Y' AND s.EventTypeID = @EventType AND s.IsFollowup = @IsFollowup
      AND NOT (s.IsFollowup = 'Y' AND s.EventTypeID = 66);
END
