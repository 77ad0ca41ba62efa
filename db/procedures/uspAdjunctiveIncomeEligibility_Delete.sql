-- uspAdjunctiveIncomeEligibility_Delete: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- An additional adjunctive eligibility option deleted in the reference utility (066 frmAdjunctiveEligibility, through 055
-- ParticipantManager.SaveAdjunctiveEligibility's delete command).
-- Parameters: @ADJUNCTIVEID int
SET NOCOUNT ON;
DELETE FROM ADJUNCTIVEINCOMEELIGIBILITY WHERE ADJUNCTIVEID = @ADJUNCTIVEID;
