-- GetNextHouseholdId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of HOUSEHOLD (055 Mapping/HouseHoldMapping.vb): the next number of KeyCode 'HOUSEHOLD'
-- in SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at 1), as eight digits with leading zeros, the
-- form in which the windows take a typed id.
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextHouseholdId '<machine id>', @HouseholdId output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key varchar(8) OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('HOUSEHOLD', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'HOUSEHOLD';
SET @key = (SELECT RIGHT('00000000' + CAST(LASTNUMBERUSED AS varchar(8)), 8) FROM SEQNUMBERS WHERE KEYCODE = 'HOUSEHOLD');
COMMIT TRAN;
