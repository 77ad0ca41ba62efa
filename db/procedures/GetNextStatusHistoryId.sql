-- GetNextStatusHistoryId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of STATUSHISTORY (059 Mapping/StatusHistoryMapping.vb): the next number of KeyCode
-- 'STATUSHISTORY' in SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at 1).
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextStatusHistoryId @StatusHistoryId output
-- Parameters: @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('STATUSHISTORY', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'STATUSHISTORY';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'STATUSHISTORY');
COMMIT TRAN;
