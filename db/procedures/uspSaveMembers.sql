-- uspSaveMembers: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- After the waiting list's activation notices are printed (P6: 062 frmWaitingListManager, Print Queued Documents;
-- 055 ParticipantManager.SaveMembers, once for each member whose notice was queued): the member's activation notice
-- is no longer queued (MEMBER.REINSTATENOTICEQUEUED, which DeleteWaitingList set and
-- V_WAITINGLISTACTIVATIONNOTICELISTITEMS reads), stamped with the user.
-- Parameters: @pStateWicId varchar(8), @pUserId varchar(20)
SET NOCOUNT ON;
UPDATE MEMBER
SET REINSTATENOTICEQUEUED = 'N', MODIFYUSERID = @pUserId, MODIFYDTTM = GETDATE()
WHERE STATEWICID = @pStateWicId;
