-- GetNextVendorId: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Hands out the next key of VENDOR (059 Mapping/VendorMapping.vb, when vendor ids are not assigned by hand;
-- VENDORID is varchar(6), so the number is stored as text): the next number of KeyCode 'VENDOR' in SEQNUMBERS
-- (the key table of GetNextValue; a new KeyCode starts at 1).
-- The ValueGenerator calls it on insert, through the batch SqlBuilder writes:
--     Exec dbo.GetNextVendorId @VendorId output
-- Parameters: @key int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('VENDOR', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'VENDOR';
SET @key = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'VENDOR');
COMMIT TRAN;
