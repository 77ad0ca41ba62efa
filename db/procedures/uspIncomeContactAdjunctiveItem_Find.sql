-- uspIncomeContactAdjunctiveItem_Find: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The adjunctive eligibility items of every participant's income screening (055 ParticipantManager
-- .GetAdjunctiveIDsFromContacts, read into dsAdjEligibilityContact): 066 frmAdjunctiveEligibility keeps the programmes
-- that participants were given from being dropped.
-- Parameters: none
SET NOCOUNT ON;
SELECT STATEWICID, SCREENDATE, ADJUNCTIVEID, PROOFCODE, INDIVIDUALONLY, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM
FROM IncomeContactAdjunctiveItem
ORDER BY ADJUNCTIVEID, STATEWICID;
