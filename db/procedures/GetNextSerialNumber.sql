-- GetNextSerialNumber: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of the serial number SERIALNO of FOODINSTRUMENT (050 Mapping/FoodInstrumentMapping.vb; a
-- varchar(8) column, so the number is stored as text): the next number of KeyCode 'FOODINSTRUMENTSERIALNO' in
-- SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at 1).
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextSerialNumber '<machine id>', @SerialNo output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('FOODINSTRUMENTSERIALNO', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'FOODINSTRUMENTSERIALNO';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'FOODINSTRUMENTSERIALNO');
COMMIT TRAN;
