-- ReturnNextValue: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next number of a KeyCode of SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at 1) as
-- its return status, as 022 SystemManager (temporary table names 'TempTab', month-end, serial numbers, FI types) and
-- 041 EOMReportingBase call it:
--     declare @p1 int
--     exec @p1 = dbo.ReturnNextValue 'TempTab'
-- Parameters: @keycode varchar(30)
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES (@keycode, 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = @keycode;
COMMIT TRAN;
RETURN (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = @keycode);
