-- uspVendorCheckMailMergeFields: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Checks the fields of a custom form letter's template before its letters are made (059 VendorManager
-- .CheckMailMergeFields, 064 frmVendorLetterGenerationCustom.VerifyDocument): a field that is no alias of
-- MAILMERGEFIELDS is an error of severity 18, state 1, which the window shows as its message.
-- Parameters: @pUserID varchar(20), @pAliases varchar(8000), @pImageHashes varchar(8000), @pCanUseOwnSignature bit, @pCanUseOtherSignatures bit, @pCanUseImagesAndLogos bit
SET NOCOUNT ON;
IF EXISTS (SELECT 1 FROM dbo.SplitText(@pAliases, ',') t WHERE UPPER(t.String) NOT IN (SELECT UPPER(ALIAS) FROM MAILMERGEFIELDS))
    RAISERROR('The template holds a field that is not a mail-merge field.', 18, 1);
