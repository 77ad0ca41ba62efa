-- uspUpdateWaitingListEligibilityProfile: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A waiting-list eligibility profile saved (055 ParticipantManager.UpdateWLEligibilityProfile, from 066
-- frmUpdateWaitingListProfile): ID 0 adds a profile under the next free ID, another ID updates that profile. The VOC
-- flag arrives as a bit and is kept 'Y'/'N'. Returns the profile's ID (WLEligibilityProfileID), to which its criteria
-- are then saved.
-- Parameters: @wl_eligibility_profile_id int, @effective_date datetime, @expiration_date datetime, @lowest_unserved_priority int, @voc_document bit, @user_id varchar(20)
SET NOCOUNT ON;
DECLARE @id int;
SET @id = @wl_eligibility_profile_id;
IF @id = 0
BEGIN
    SELECT @id = COALESCE(MAX(WLEligibilityProfileID), 0) + 1 FROM WLELIGIBILITYPROFILE;
    INSERT INTO WLELIGIBILITYPROFILE (WLEligibilityProfileID, EFFECTIVEDATE, EXPIRATIONDATE, LOWESTUNSERVEDPRIORITY, VOCDOCUMENT, CREATEUSERID, CREATEDTTM)
    VALUES (@id, @effective_date, @expiration_date, @lowest_unserved_priority,
            CASE WHEN @voc_document = 1 THEN 'Y' ELSE 'N' END, @user_id, GETDATE());
END
ELSE
BEGIN
    UPDATE WLELIGIBILITYPROFILE
    SET EFFECTIVEDATE = @effective_date, EXPIRATIONDATE = @expiration_date, LOWESTUNSERVEDPRIORITY = @lowest_unserved_priority,
        VOCDOCUMENT = CASE WHEN @voc_document = 1 THEN 'Y' ELSE 'N' END, MODIFYUSERID = @user_id, MODIFYDTTM = GETDATE()
    WHERE WLEligibilityProfileID = @id;
END
SELECT @id AS WLEligibilityProfileID;
