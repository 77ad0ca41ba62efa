-- uspSaveIncomeContact: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The household and member flags that an income screening sets (055 ParticipantManager.SaveIncomeContact, from the
-- income calculator), by @pCode:
--   1 / 2  the household receives TANF (a household-wide TANF item, adjunctive id 2) / does not: HOUSEHOLD.TANF Y / N;
--   3 / 4  the pregnant woman or infant has Medicaid of her own (adjunctive id 3) / has not: MEMBER.MEDICAID Y / N,
--          which uspDoesPregnantOrInfantHasMedicaid counts for the household;
--   6      the latest screening date of the member (MAX(INCOMECONTACT.SCREENDATE)), NULL where none;
--   7      nothing: the schema holds no flag for it.
-- Parameters: @pHouseholdId varchar(8), @pStateWicId varchar(8), @pCode int (the household or the member, by code)
SET NOCOUNT ON;
UPDATE HOUSEHOLD SET TANF = CASE WHEN @pCode = 1 THEN 'Y' ELSE 'N' END
WHERE HOUSEHOLDID = @pHouseholdId AND @pCode IN (1, 2);
UPDATE MEMBER SET MEDICAID = CASE WHEN @pCode = 3 THEN 'Y' ELSE 'N' END
WHERE STATEWICID = @pStateWicId AND @pCode IN (3, 4);
SELECT MAX(SCREENDATE) FROM INCOMECONTACT WHERE STATEWICID = @pStateWicId AND @pCode = 6;
