-- uspGetParticipantsForBatch: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The Batch Issue Resolution list (030 frmBatchIssueResolution's search and refresh, through 055
-- ParticipantManager.GetParticipantsForBatch): the rows of BatchIssueResolution that 009 BenefitValidatorSp wrote, by
-- household, of the agency, clinic and mailing city when given, whose last benefits run out before @pLastLdtu (the
-- look-ahead date), by issuance type (@pIssuanceType 1 pick up, 2 batch, 3 all) and ready status (@pReady A, S, N;
-- NULL all). A terminated member is listed only when its termination reason is one of @pCertTermReason (codes
-- separated by commas). Rows @pStartRow to @pEndRow of the list in household order.
-- Parameters: @pUserId varchar(20), @pCertTermReason varchar(200), @pAgencyID varchar(3), @pServiceSiteID varchar(3), @pIssuanceType int, @pStartRow int, @pEndRow int, @pLastLdtu datetime, @pToday datetime, @pHouseHoldId varchar(8), @pCity varchar(30), @pReady varchar(5)
SET NOCOUNT ON;
SELECT * FROM (
    SELECT ROW_NUMBER() OVER (ORDER BY r.HOUSEHOLDID, r.STATEWICID) AS ROWNUMBER, r.*
    FROM BatchIssueResolution r
    WHERE (@pAgencyID IS NULL OR @pAgencyID = '' OR r.AGENCYID = @pAgencyID)
      AND (@pServiceSiteID IS NULL OR @pServiceSiteID = '' OR r.CLINICID = @pServiceSiteID)
      AND (@pHouseHoldId IS NULL OR r.HOUSEHOLDID = @pHouseHoldId)
      AND (@pCity IS NULL OR r.CITY = @pCity)
      AND (@pLastLdtu IS NULL OR r.LASTLDTU IS NULL OR r.LASTLDTU < @pLastLdtu)
      AND (@pIssuanceType = 3 OR (@pIssuanceType = 2 AND r.ISBATCH = 'Y') OR (@pIssuanceType = 1 AND ISNULL(r.ISBATCH, 'N') <> 'Y'))
      AND (@pReady IS NULL OR r.READY = @pReady)
      AND (ISNULL(r.ISTERMED, 'N') <> 'Y' OR CHARINDEX(',' + r.CERTTERMREASON + ',', ',' + ISNULL(@pCertTermReason, '') + ',') > 0)
) x
WHERE ROWNUMBER BETWEEN @pStartRow AND @pEndRow
ORDER BY ROWNUMBER;
