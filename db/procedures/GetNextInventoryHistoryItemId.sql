-- GetNextInventoryHistoryItemId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of INVENTORYITEMHISTORY (051 Inventory/Mapping/InventoryItemHistoryMapping.vb): the next
-- number of KeyCode 'INVENTORYITEMHISTORY' in SEQNUMBERS (the key table of GetNextValue; a new KeyCode starts at
-- 1).
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextInventoryHistoryItemId '<machine id>', @InventoryItemHistoryId output
-- MachineId is taken and not stored (one key table serves every machine).
-- Parameters: @MachineId varchar(100), @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('INVENTORYITEMHISTORY', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'INVENTORYITEMHISTORY';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'INVENTORYITEMHISTORY');
COMMIT TRAN;
