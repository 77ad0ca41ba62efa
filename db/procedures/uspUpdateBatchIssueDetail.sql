-- uspUpdateBatchIssueDetail: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The receipt confirmation of a batch-issued benefit set (050 FoodInstrumentsManager.UpdateBatchIssueDetail; 061
-- frmBatchIssueReceiptConfirmation, opened from P12 Batch Issue History's detail or F1's benefit history, and 011
-- frmScannedDocuments deleting the receipt): @UpdateMode 'S' records when the household's signed receipt was scanned
-- (@AddedDttm, the document's added date), 'D' forgets it (the document was deleted), 'C' records the date the
-- receipt came back (@ReceivedDate; none clears it). An unset date arrives as no argument (NULL).
-- Parameters: @BatchIssueId int, @FoodInstrumentSetId int, @ModifyUserId varchar(20), @UpdateMode varchar(1), @ReceivedDate datetime, @AddedDttm datetime
SET NOCOUNT ON;
UPDATE BatchIssueDetail
SET AddedDttm = CASE WHEN @UpdateMode = 'S' THEN @AddedDttm WHEN @UpdateMode = 'D' THEN NULL ELSE AddedDttm END,
    ReceivedDate = CASE WHEN @UpdateMode = 'C' THEN @ReceivedDate ELSE ReceivedDate END,
    ModifyUserID = @ModifyUserId, ModifyDttm = GETDATE()
WHERE BatchIssueID = @BatchIssueId AND FoodInstrumentSetID = @FoodInstrumentSetId;
