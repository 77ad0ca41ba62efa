-- uspGetMaximumPriorityCode: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The highest priority (the lowest number: 1 before 6) that the state's nutrition risks in effect
-- (RISKFACTORREFERENCE) give a WIC status, narrowed to an age category and a risk when they are given (055
-- ParticipantManager.GetMaximumPriorityCode: the priority of an applicant put on the waiting list at prescreening,
-- and the certification's assigned priority); an empty string when no risk gives one.
-- Parameters: @pWicStatusCode char(1), @pAgeCategory char(1), @pRiskFactorId varchar(6)
SET NOCOUNT ON;
SELECT COALESCE(MIN(PRIORITY), '')
FROM RISKFACTORREFERENCE
WHERE WICSTATUS = @pWicStatusCode
  AND (@pAgeCategory IS NULL OR AGECATEGORYID = @pAgeCategory)
  AND (@pRiskFactorId IS NULL OR RISKFACTORID = @pRiskFactorId)
  AND PRIORITY IS NOT NULL AND PRIORITY <> ''
  AND (EFFECTIVEDATE IS NULL OR EFFECTIVEDATE <= GETDATE())
  AND (EXPIRATIONDATE IS NULL OR EXPIRATIONDATE > GETDATE());
