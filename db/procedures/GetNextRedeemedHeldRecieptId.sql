-- GetNextRedeemedHeldRecieptId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of RedeemedHeldReciept (048 Mapping/RedeemedHeldRecieptMapping.vb): the next number of
-- KeyCode 'REDEEMEDHELDRECIEPT' in SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at 1).
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextRedeemedHeldRecieptId '<machine id>', @RedeemedHeldRecieptId output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('REDEEMEDHELDRECIEPT', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'REDEEMEDHELDRECIEPT';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'REDEEMEDHELDRECIEPT');
COMMIT TRAN;
