-- GetNextFoodInstrumentSetId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of FOODINSTRUMENTSET (050 Mapping/FoodInstrumentSetMapping.vb): the next number of
-- KeyCode 'FOODINSTRUMENTSET' in SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at 1).
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextFoodInstrumentSetId '<machine id>', @FoodInstrumentSetId output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('FOODINSTRUMENTSET', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'FOODINSTRUMENTSET';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'FOODINSTRUMENTSET');
COMMIT TRAN;
