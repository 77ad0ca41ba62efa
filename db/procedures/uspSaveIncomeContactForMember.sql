-- uspSaveIncomeContactForMember: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- When a new member joins a household (055 ParticipantManager.SaveApplicant → SaveIncomeContactForMember), the
-- member of the household @pHouseholdId whose income was screened today (INCOMECONTACT.SCREENDATE on today's
-- date): the caller reads that member's income contact of today (GetIncomeContactByDate) and its adjunctive
-- eligibility items and copies them to the new member. One value, the member's STATEWICID; no row when no member
-- of the household has an income contact of today (then nothing is copied).
-- Parameters: @pHouseholdId varchar(8)
SET NOCOUNT ON;
SELECT TOP 1 ic.STATEWICID
FROM INCOMECONTACT ic
INNER JOIN MEMBER m ON m.STATEWICID = ic.STATEWICID
WHERE m.HOUSEHOLDID = @pHouseholdId
  AND DATEDIFF(day, ic.SCREENDATE, GETDATE()) = 0
ORDER BY ic.SCREENDATE DESC, ic.STATEWICID;
