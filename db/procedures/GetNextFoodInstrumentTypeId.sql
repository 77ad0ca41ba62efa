-- GetNextFoodInstrumentTypeId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of FOODINSTRUMENTTYPE (050 Mapping/FoodInstrumentTypeMapping.vb; the key column is
-- varchar(5), so the number is stored as text): the next number of KeyCode 'FOODINSTRUMENTTYPE' in SEQNUMBERS
-- (the key table of GetNextValue; a new KeyCode starts at 1).
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextFoodInstrumentTypeId '<machine id>', @FoodInstrumentType output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('FOODINSTRUMENTTYPE', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'FOODINSTRUMENTTYPE';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'FOODINSTRUMENTTYPE');
COMMIT TRAN;
