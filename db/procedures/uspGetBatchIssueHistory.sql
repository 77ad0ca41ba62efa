-- uspGetBatchIssueHistory: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The benefit batches issued (050 FoodInstrumentsManager.GetBatchIssueHistory, called by 030 frmBatchIssueHistory
-- through FoodInstrumentServiceAgent.GetBatchIssueHistory): one row a batch (BatchIssue), newest first, its dates as
-- MM/dd/yyyy text (blank when not set; the form parses them), its void reason with the VOIDREASON dictionary's
-- description. Each filter not sent (NULL) is left out: the batch id, the agency/clinic it was issued at, the issue
-- date range, a member or household it was issued to (its batch locks, HouseholdLock, or the benefit sets of its
-- details, BatchIssueDetail → FOODINSTRUMENTSET). @VoidStatus is FoodInstrumentServiceAgent.VoidedCheckStatusEnum:
-- 1 all, 2 not voided (no VoidedDate), 3 voided.
-- Parameters: @BatchID int, @StateWicId varchar(8), @HouseholdId varchar(8), @AgencyID varchar(3), @ClinicID varchar(3), @IssuedDateBeg datetime, @IssuedDateEnd datetime, @VoidStatus int
SET NOCOUNT ON;
SELECT b.BatchIssueID,
       ISNULL(CONVERT(varchar(10), b.IssueDate, 101), '') AS IssueDate,
       b.IssuedBy, b.NumberOfChecks, b.AgencyId AS AgencyID, b.ServiceSiteId AS ClinicID,
       ISNULL(CONVERT(varchar(10), b.VoidedDate, 101), '') AS VoidedDate,
       b.VoidedUser, b.CreateUserID, b.CreateDttm, b.ModifyUserID, b.ModifyDttm,
       b.VoidedReason AS VoidReason, r.DESCRIPTION AS VoidReasonDesc
FROM BatchIssue b
LEFT JOIN REFERENCEDICTIONARY r ON r.CATEGORY = 'VOIDREASON' AND r.EXTERNALID = b.VoidedReason
WHERE (@BatchID IS NULL OR b.BatchIssueID = @BatchID)
  AND (@AgencyID IS NULL OR b.AgencyId = @AgencyID)
  AND (@ClinicID IS NULL OR b.ServiceSiteId = @ClinicID)
  AND (@IssuedDateBeg IS NULL OR b.IssueDate >= @IssuedDateBeg)
  AND (@IssuedDateEnd IS NULL OR b.IssueDate < DATEADD(day, 1, @IssuedDateEnd))
  AND (@VoidStatus IS NULL OR @VoidStatus = 1
       OR (@VoidStatus = 2 AND b.VoidedDate IS NULL)
       OR (@VoidStatus = 3 AND b.VoidedDate IS NOT NULL))
  AND (@StateWicId IS NULL
       OR EXISTS (SELECT 1 FROM HouseholdLock l WHERE l.BatchIssueID = b.BatchIssueID AND l.StateWicId = @StateWicId)
       OR EXISTS (SELECT 1 FROM BatchIssueDetail d INNER JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = d.FoodInstrumentSetID
                  WHERE d.BatchIssueID = b.BatchIssueID AND s.STATEWICID = @StateWicId))
  AND (@HouseholdId IS NULL
       OR EXISTS (SELECT 1 FROM HouseholdLock l WHERE l.BatchIssueID = b.BatchIssueID AND l.HouseholdId = @HouseholdId)
       OR EXISTS (SELECT 1 FROM BatchIssueDetail d INNER JOIN FOODINSTRUMENTSET s ON s.FOODINSTRUMENTSETID = d.FoodInstrumentSetID
                  INNER JOIN MEMBER m ON m.STATEWICID = s.STATEWICID
                  WHERE d.BatchIssueID = b.BatchIssueID AND m.HOUSEHOLDID = @HouseholdId))
ORDER BY b.BatchIssueID DESC;
