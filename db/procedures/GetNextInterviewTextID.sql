-- GetNextInterviewTextID: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of InterviewText (046 InterviewText.vb, StringTableRowMapping through
-- Utilities.CreateValueGenerator): the next number of KeyCode 'InterviewText' in SEQNUMBERS (the key table of
-- GetNextValue; a new KeyCode starts at 1).
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextInterviewTextID '<machine id>', @InterviewTextID output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('InterviewText', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'InterviewText';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'InterviewText');
COMMIT TRAN;
