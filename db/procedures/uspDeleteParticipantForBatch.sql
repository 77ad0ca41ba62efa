-- uspDeleteParticipantForBatch: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Takes a household's rows (or, with @StateWicID, one member's row) off the Batch Issue Resolution list
-- (BatchIssueResolution; 055 ParticipantManager.DeleteParticipantForBatch, before 009
-- BenefitValidatorSp.UpdateBatchIssueResolution writes the household's rows anew).
-- Parameters: @StateWicID varchar(8), @HouseHoldlD varchar(8)
SET NOCOUNT ON;
DELETE FROM BatchIssueResolution
WHERE (@HouseHoldlD IS NOT NULL OR @StateWicID IS NOT NULL)
  AND (@HouseHoldlD IS NULL OR HOUSEHOLDID = @HouseHoldlD)
  AND (@StateWicID IS NULL OR STATEWICID = @StateWicID);
