-- uspIncomeContactAdjunctiveItem_Delete: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Removes a participant's adjunctive eligibility item of the income screening of @SCREENDATE (055
-- ParticipantManager.SaveAdjunctiveEligibilityContact, the delete command of its data adapter).
-- Parameters: @STATEWICID varchar(8), @ADJUNCTIVEID int, @SCREENDATE datetime
DELETE FROM IncomeContactAdjunctiveItem
WHERE STATEWICID = @STATEWICID AND SCREENDATE = @SCREENDATE AND ADJUNCTIVEID = @ADJUNCTIVEID;
