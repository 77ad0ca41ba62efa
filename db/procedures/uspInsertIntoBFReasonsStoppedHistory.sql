-- uspInsertIntoBFReasonsStoppedHistory: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file.
-- Records a reason a child's breastfeeding stopped, with the change it belongs to, in BFREASONSSTOPPEDHISTORY (055
-- BreastFeedingHistory.SaveBfHistoryEntries).
-- Parameters: @StateWicId varchar(8), @CurrentDateTime datetime, @ReasonBfStopped char(1), @UserId varchar(20)
SET NOCOUNT ON;
INSERT INTO BFREASONSSTOPPEDHISTORY (STATEWICID, CHANGEDDTTM, STOPPEDBFREASON, CREATEUSERID)
VALUES (@StateWicId, @CurrentDateTime, @ReasonBfStopped, @UserId);
