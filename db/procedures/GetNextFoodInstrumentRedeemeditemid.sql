-- GetNextFoodInstrumentRedeemeditemid: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of FOODINSTRUMENTITEMREDEEMED (048 RedeemedFoodItems.SaveRedeemedItems, a direct-distribution
-- checkout): the next number of KeyCode 'FOODINSTRUMENTREDEEMEDITEM' in SEQNUMBERS (a new KeyCode starts at 1).
--     Exec dbo.GetNextFoodInstrumentRedeemeditemid '<machine id>', @Redeemeditemid output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('FOODINSTRUMENTREDEEMEDITEM', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'FOODINSTRUMENTREDEEMEDITEM';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'FOODINSTRUMENTREDEEMEDITEM');
COMMIT TRAN;
