-- uspVendorSaveUserSignature: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A staff member's signature (USERESIGN) saved (059 VendorManager.SaveUserSignature, for 064
-- frmCaptureVendorManagerSignature): the user's row changed (what is given replaces what it had), else added.
-- Parameters: @pUserID varchar(20), @pContents varbinary(max), @pSHA512Hash varbinary(64), @pModifyUserId varchar(20)
SET NOCOUNT ON;
UPDATE USERESIGN
SET CSIGNATURE = ISNULL(@pContents, CSIGNATURE), SHA512HASH = ISNULL(@pSHA512Hash, SHA512HASH),
    MODIFYUSERID = @pModifyUserId, MODIFYDTTM = GETDATE()
WHERE USERID = @pUserID;
INSERT INTO USERESIGN (USERID, CSIGNATURE, SHA512HASH, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT @pUserID, @pContents, @pSHA512Hash, @pModifyUserId, GETDATE(), @pModifyUserId, GETDATE()
WHERE NOT EXISTS (SELECT 1 FROM USERESIGN WHERE USERID = @pUserID);
