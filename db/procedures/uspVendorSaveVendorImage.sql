-- uspVendorSaveVendorImage: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- A vendor's scanned or uploaded document (059 VendorManager.SaveVendorImage, from SaveVendorImageAndOccurence: 064
-- frmDocument, the list's Attach Document and the folder's Document event), kept by vendor and the date/time it was
-- added: added when new, else what is given replaces what it had; the occurrence (EVENT or FOLLOWUPACTIVITY) it is of.
-- Parameters: @pVendorId varchar(6), @pAddedDate datetime, @pDocumentImageTypeCd varchar(10), @pComments varchar(4000), @pContents varbinary(8000), @pSHA512Hash varbinary(64), @pDocFileExtension varchar(20), @pOccurenceId int, @pModifyUserId varchar(20)
SET NOCOUNT ON;
UPDATE VENDORIMAGE
SET DOCUMENTIMAGETYPECD = ISNULL(@pDocumentImageTypeCd, DOCUMENTIMAGETYPECD), COMMENTS = ISNULL(@pComments, COMMENTS),
    CONTENTS = ISNULL(@pContents, CONTENTS), SHA512HASH = ISNULL(@pSHA512Hash, SHA512HASH),
    DOCFILEEXTENSION = ISNULL(@pDocFileExtension, DOCFILEEXTENSION), OCCURENCEID = ISNULL(@pOccurenceId, OCCURENCEID),
    MODIFYUSERID = @pModifyUserId, MODIFYDTTM = GETDATE()
WHERE VendorId = @pVendorId AND ADDEDDTTM = @pAddedDate;
INSERT INTO VENDORIMAGE (VendorId, ADDEDDTTM, DOCUMENTIMAGETYPECD, COMMENTS, CONTENTS, SHA512HASH, CREATEUSERID, CREATEDTTM,
                         MODIFYUSERID, MODIFYDTTM, DOCFILEEXTENSION, OCCURENCEID)
SELECT @pVendorId, @pAddedDate, @pDocumentImageTypeCd, @pComments, @pContents, @pSHA512Hash, @pModifyUserId, GETDATE(),
       @pModifyUserId, GETDATE(), @pDocFileExtension, @pOccurenceId
WHERE NOT EXISTS (SELECT 1 FROM VENDORIMAGE WHERE VendorId = @pVendorId AND ADDEDDTTM = @pAddedDate);
