-- GetNextValue: a stored procedure of the SQL Server stand-in (stubs/SqlServer), which runs it from this file.
-- Hands out the next key of a table: SEQNUMBERS keeps, per KeyCode, the last number handed out (a new KeyCode
-- starts at 1). Every mapping's ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Declare @AddressID int
--     Exec dbo.GetNextValue 'Address', '<user name>', @AddressID output
-- SEQNUMBERS has no audit columns (041 SequenceNumberMapping), so ModifyUserId is taken and not stored.
-- Parameters: @keycode varchar(30), @ModifyUserId varchar(20), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES (@keycode, 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = @keycode;
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = @keycode);
COMMIT TRAN;
