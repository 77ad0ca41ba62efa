-- uspIncomeContactAdjunctiveItem_SelectByHouseholdId: a stored procedure that the SQL Server stand-in (stubs/SqlServer)
-- runs from this file.
-- The adjunctive eligibility items (IncomeContactAdjunctiveItem) of the member whose State WIC ID is @HouseholdId
-- (what its caller, 062 ctlIncomeHistory, passes) screened on the day of @ScreenDate, or on any day where no date is
-- given (055 ParticipantManager.GetAdjEligContactByHouseHoldId, read into dsAdjEligibilityContact).
-- Parameters: @HouseholdId varchar(8) (a State WIC ID), @ScreenDate datetime (may be left out)
SET NOCOUNT ON;
SELECT a.STATEWICID, a.SCREENDATE, a.ADJUNCTIVEID, a.PROOFCODE, a.INDIVIDUALONLY, a.CREATEUSERID, a.CREATEDTTM, a.MODIFYUSERID, a.MODIFYDTTM
FROM IncomeContactAdjunctiveItem a
JOIN MEMBER m ON m.STATEWICID = a.STATEWICID
WHERE a.STATEWICID = @HouseholdId
  AND (@ScreenDate IS NULL OR DATEDIFF(day, a.SCREENDATE, @ScreenDate) = 0)
ORDER BY a.STATEWICID, a.ADJUNCTIVEID;
