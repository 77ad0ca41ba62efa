-- GetNextWicId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of MEMBER's STATEWICID (050 and 055 Mapping/MemberMapping.vb; a varchar(8) column, so
-- the number is stored as text): the next number of KeyCode 'MEMBER' in SEQNUMBERS (the key table of
-- GetNextValue; a new KeyCode starts at 1), as eight digits with leading zeros, the form in which the windows take
-- a typed id.
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextWicId '<machine id>', @Statewicid output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key varchar(8) OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('MEMBER', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'MEMBER';
SET @key = (SELECT RIGHT('00000000' + CAST(LASTNUMBERUSED AS varchar(8)), 8) FROM SEQNUMBERS WHERE KEYCODE = 'MEMBER');
COMMIT TRAN;
