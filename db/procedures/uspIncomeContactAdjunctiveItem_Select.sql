-- uspIncomeContactAdjunctiveItem_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The adjunctive eligibility items (IncomeContactAdjunctiveItem: the programme, its proof, whether it counts for
-- the individual only) of a participant's income screening on the day of @SCREENDATE (055 ParticipantManager
-- .GetAdjEligContactByStateWicIDandScreenDate, read into dsAdjEligibilityContact; SaveApplicant copies the
-- household's items of today, except those for the individual only, to a new member). @STATEWICID may be left out:
-- then the items of every participant screened that day. @SCREENDATE may be left out (GetAdjEligContactByStateWicID):
-- then the items of every screening.
-- Parameters: @STATEWICID varchar(8), @SCREENDATE datetime
SET NOCOUNT ON;
SELECT STATEWICID, SCREENDATE, ADJUNCTIVEID, PROOFCODE, INDIVIDUALONLY, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM
FROM IncomeContactAdjunctiveItem
WHERE (@STATEWICID IS NULL OR STATEWICID = @STATEWICID)
  AND (@SCREENDATE IS NULL OR DATEDIFF(day, SCREENDATE, @SCREENDATE) = 0)
ORDER BY STATEWICID, ADJUNCTIVEID;
