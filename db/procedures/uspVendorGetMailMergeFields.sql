-- uspVendorGetMailMergeFields: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The mail-merge fields a new letter template may hold (059 VendorManager.GetMailMergeFields: Create New Template, 064
-- frmCreateNewTemplate): the first result names the data set and its table MailMergeFieldItem (@pDatasetName), as
-- DBUtil.TransformDataSet reads it; the second holds each alias of MAILMERGEFIELDS as FieldName, in the group Vendor.
-- No signature or logo table is given (the window then lists none).
-- Parameters: @pUserID varchar(20), @pCanUseOtherSignatures bit, @pCanUseOwnSignature bit, @pCanUseImagesAndLogos bit, @pDatasetName varchar(128), @pTableNames varchar(1000)
SET NOCOUNT ON;
SELECT @pDatasetName AS DataSetName, 1 AS TableID, 'MailMergeFieldItem' AS TableName;
SELECT ALIAS AS FieldName, 'Vendor' AS GroupName FROM MAILMERGEFIELDS ORDER BY ALIAS;
