-- uspDoesPregnantOrInfantHasMedicaid: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Counts the household's pregnant women and infants who have Medicaid (MEMBER.MEDICAID 'Y') and were not terminated
-- before @pScreenDate; a count above 0 makes the household adjunctively income eligible through Medicaid (055
-- ParticipantManager.DoesPregnantOrInfantHasMedicaid, from 062 frmIncomeCalculator and from DeleteIncompleteCert,
-- which passes today).
-- Parameters: @pHouseholdId varchar(9), @pScreenDate datetime
SET NOCOUNT ON;
SELECT COUNT(*) FROM MEMBER
WHERE HOUSEHOLDID = @pHouseholdId
  AND WICSTATUS IN ('P', 'I')
  AND MEDICAID = 'Y'
  AND (TERMINATED IS NULL OR TERMINATED <> 'Y' OR TERMINATEDDATE >= @pScreenDate);
