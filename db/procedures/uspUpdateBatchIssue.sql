-- uspUpdateBatchIssue: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Marks a benefit batch voided (050 FoodInstrumentsManager.UpdateBatchIssue, called by 030 frmBatchIssueVoid when
-- the entire batch is voided and by frmBatchIssueOptionsReprint, reason "B"): the batch's void date, user and
-- reason (a VOIDREASON code), stamped with the modifying user and time.
-- Parameters: @BatchIssueID int, @VoidedDate datetime, @VoidedUser varchar(50), @VoidedReason varchar(1), @ModifyUserId varchar(20), @ModifyDttm datetime
SET NOCOUNT ON;
UPDATE BatchIssue
SET VoidedDate = @VoidedDate, VoidedUser = @VoidedUser, VoidedReason = @VoidedReason,
    ModifyUserID = @ModifyUserId, ModifyDttm = @ModifyDttm
WHERE BatchIssueID = @BatchIssueID;
