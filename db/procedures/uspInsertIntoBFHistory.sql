-- uspInsertIntoBFHistory: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Records a change of a child's breastfeeding in BFHISTORY (055 BreastFeedingHistory.SaveBfHistoryEntries, when the
-- health information is saved).
-- Parameters: @StateWicId varchar(8), @CurrentDateTime datetime, @EverBreastFed char(1), @CurrentlyBreastfed char(1), @AmountBreastfeeding char(1), @BfStartDate datetime, @BfQuitDate datetime, @SuppFeedStartDate datetime, @BfOverYearNow char(1), @UserId varchar(20)
SET NOCOUNT ON;
INSERT INTO BFHISTORY (STATEWICID, CHANGEDDTTM, EVERBREASTFED, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING, BFSTARTDATE, BFQUITDATE, SUPPFEEDSTARTDATE, BFOVERYEARNOW, CREATEUSERID)
VALUES (@StateWicId, @CurrentDateTime, @EverBreastFed, @CurrentlyBreastfed, @AmountBreastfeeding, @BfStartDate, @BfQuitDate, @SuppFeedStartDate, @BfOverYearNow, @UserId);
