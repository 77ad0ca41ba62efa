-- uspGetOriginalScreenDate: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The first screen date of a participant's income screening copied from an earlier one (055
-- ParticipantManager.SaveIncomeContact, through GetOriginalScreenDate, after saving a screening whose original screen
-- date is not today): the screening copied from (@pOriginalScreenDate) holds the screen date it was itself copied from,
-- else it is the first; so the copy of a copy keeps the date of the first screening. One value, a date (the one given
-- when the participant has no screening of that date).
-- Parameters: @pStateWicId varchar(8), @pOriginalScreenDate datetime, @pScreenDate datetime
SET NOCOUNT ON;
SELECT CAST(COALESCE((SELECT ISNULL(ORIGINALSCREENDATE, SCREENDATE) FROM INCOMECONTACT
                      WHERE STATEWICID = @pStateWicId AND SCREENDATE = @pOriginalScreenDate AND SCREENDATE <> @pScreenDate),
                     @pOriginalScreenDate) AS datetime) AS ORIGINALSCREENDATE;
