-- uspUpdateWaitingListEligibilityCriteria: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- One row of 066 frmUpdateWaitingListProfile's criteria grid saved (055 ParticipantManager.UpdateWLEligibilityProfile,
-- after the profile; every value comes as text, an empty ID for a row without a criterion): a row ticked Active is the
-- profile's criterion for that WIC status, age category and priority (updated, or added under the next free ID), a row
-- not ticked holds none (its criterion, if any, is removed).
-- Parameters: @WLEligibilityCriteriaID varchar(10), @WLEligibilityProfileID int, @AgeCategoryID varchar(1), @WicStatus varchar(1), @Priority int, @EffectiveDate datetime, @ExpirationDate datetime, @Active bit, @UserID varchar(20)
SET NOCOUNT ON;
DECLARE @id int;
SET @id = CAST(NULLIF(@WLEligibilityCriteriaID, '') AS int);
IF @Active = 0
BEGIN
    DELETE FROM WLELIGIBILITYCRITERIA WHERE WLEligibilityCriteriaID = @id;
END
ELSE IF @id IS NOT NULL
BEGIN
    UPDATE WLELIGIBILITYCRITERIA
    SET WLEligibilityProfileID = @WLEligibilityProfileID, WICSTATUS = @WicStatus, PRIORITY = @Priority, AGECATEGORYID = @AgeCategoryID,
        EFFECTIVEDATE = @EffectiveDate, EXPIRATIONDATE = @ExpirationDate, MODIFYUSERID = @UserID, MODIFYDTTM = GETDATE()
    WHERE WLEligibilityCriteriaID = @id;
END
ELSE
BEGIN
    SELECT @id = COALESCE(MAX(WLEligibilityCriteriaID), 0) + 1 FROM WLELIGIBILITYCRITERIA;
    INSERT INTO WLELIGIBILITYCRITERIA (WLEligibilityCriteriaID, WLEligibilityProfileID, WICSTATUS, PRIORITY, AGECATEGORYID, EFFECTIVEDATE, EXPIRATIONDATE, CREATEUSERID, CREATEDTTM)
    VALUES (@id, @WLEligibilityProfileID, @WicStatus, @Priority, @AgeCategoryID, @EffectiveDate, @ExpirationDate, @UserID, GETDATE());
END
