-- uspVendorSaveLogo: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- An image or logo added (no @pLogoID: the next id) or changed (what is given replaces what it had), answering its id
-- (059 VendorManager.SaveLogo, for 066 frmMaintainImagesAndLogos).
-- Parameters: @pLogoID int, @pDescription varchar(100), @pContents varbinary(8000), @pBase64Contents varchar(8000), @pSHA512Hash varbinary(64), @pIsActive bit, @pModifyUserId varchar(20)
SET NOCOUNT ON;
UPDATE VENDORLOGO
SET DESCRIPTION = ISNULL(@pDescription, DESCRIPTION), CONTENTS = ISNULL(@pContents, CONTENTS),
    SHA512HASH = ISNULL(@pSHA512Hash, SHA512HASH), ISACTIVE = ISNULL(@pIsActive, ISACTIVE),
    MODIFYUSERID = @pModifyUserId, MODIFYDTTM = GETDATE()
WHERE LOGOID = @pLogoID;
INSERT INTO VENDORLOGO (LOGOID, DESCRIPTION, CONTENTS, SHA512HASH, ISACTIVE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT (SELECT ISNULL(MAX(LOGOID), 0) + 1 FROM VENDORLOGO), @pDescription, @pContents, @pSHA512Hash, ISNULL(@pIsActive, 1), @pModifyUserId, GETDATE(), @pModifyUserId, GETDATE()
WHERE @pLogoID IS NULL;
SELECT ISNULL(@pLogoID, MAX(LOGOID)) FROM VENDORLOGO;
