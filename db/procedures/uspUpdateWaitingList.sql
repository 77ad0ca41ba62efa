-- uspUpdateWaitingList: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Adds a member to the waiting list, or updates her entry (055 ParticipantManager.SaveWaitingList(WaitingList), called
-- when an applicant is put on the list by prescreening, 030 frmPrescreenApplicant, or by the certification and
-- mid-certification guided scripts, 045). The entry is keyed by member and the date/time added: a new key inserts a
-- row, an existing one is updated. Flags arrive as bits and are stored 'Y'/'N' as the WAITINGLIST mapping reads them;
-- an empty reason (NULL) keeps the entry on the list. A new entry starts the member's wait (WAITLISTBEGINDATE, end
-- date cleared); activation (DeleteWaitingList) and removal (SaveWaitingList with a reason) end it.
-- Parameters: @state_wic_id varchar(8), @added_date datetime, @reason_removed char(1), @p_call_placed bit, @p_letter_sent bit, @p_voc_document bit, @wic_status_sort_value char(1), @application_date datetime, @p_time_added bit, @priority char(1), @p_update_record_id bit, @user_id varchar(20)
SET NOCOUNT ON;
IF EXISTS (SELECT 1 FROM WAITINGLIST WHERE STATEWICID = @state_wic_id AND ADDEDDATE = @added_date)
BEGIN
    UPDATE WAITINGLIST
    SET TIMEADDED = CASE WHEN @p_time_added = 1 THEN 'Y' ELSE 'N' END,
        CALLPLACED = CASE WHEN @p_call_placed = 1 THEN 'Y' ELSE 'N' END,
        LETTERSENT = CASE WHEN @p_letter_sent = 1 THEN 'Y' ELSE 'N' END,
        APPLICATIONDATE = @application_date,
        PRIORITY = @priority,
        VOCDOCUMENT = CASE WHEN @p_voc_document = 1 THEN 'Y' ELSE 'N' END,
        REASONREMOVED = @reason_removed,
        WICSTATUSSORTVALUE = @wic_status_sort_value,
        UPDATERECORD = CASE WHEN @p_update_record_id = 1 THEN 'Y' ELSE 'N' END,
        MODIFYUSERID = @user_id,
        MODIFYDTTM = GETDATE()
    WHERE STATEWICID = @state_wic_id AND ADDEDDATE = @added_date;
END
ELSE
BEGIN
    INSERT INTO WAITINGLIST (STATEWICID, ADDEDDATE, TIMEADDED, CALLPLACED, LETTERSENT, APPLICATIONDATE, PRIORITY, VOCDOCUMENT,
                             REASONREMOVED, WICSTATUSSORTVALUE, UPDATERECORD, CREATEUSERID, CREATEDTTM)
    VALUES (@state_wic_id, @added_date,
            CASE WHEN @p_time_added = 1 THEN 'Y' ELSE 'N' END,
            CASE WHEN @p_call_placed = 1 THEN 'Y' ELSE 'N' END,
            CASE WHEN @p_letter_sent = 1 THEN 'Y' ELSE 'N' END,
            @application_date, @priority,
            CASE WHEN @p_voc_document = 1 THEN 'Y' ELSE 'N' END,
            @reason_removed, @wic_status_sort_value,
            CASE WHEN @p_update_record_id = 1 THEN 'Y' ELSE 'N' END,
            @user_id, GETDATE());
    IF @reason_removed IS NULL
        UPDATE MEMBER SET WAITLISTBEGINDATE = @added_date, WAITLISTENDDATE = NULL WHERE STATEWICID = @state_wic_id;
END
