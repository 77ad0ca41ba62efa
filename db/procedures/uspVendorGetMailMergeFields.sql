-- uspVendorGetMailMergeFields: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The mail-merge fields a new letter template may hold (059 VendorManager.GetMailMergeFields: Create New Template, 064
-- frmCreateNewTemplate): the first result names the data set and its table MailMergeFieldItem (@pDatasetName), as
-- DBUtil.TransformDataSet reads it; the second holds each alias of MAILMERGEFIELDS as FieldName, in no group (MAILMERGEFIELDS has none;
-- 059 MailMergeFieldsMapping gives GroupName no column), so each field is chosen alone.
-- Then, as @pTableNames names them, the signatures the user may use (UserSignature: all with @pCanUseOtherSignatures,
-- else the user's own) and the active images and logos (VendorLogo).
-- Parameters: @pUserID varchar(20), @pCanUseOtherSignatures bit, @pCanUseOwnSignature bit, @pCanUseImagesAndLogos bit, @pDatasetName varchar(128), @pTableNames varchar(1000)
SET NOCOUNT ON;
SELECT @pDatasetName AS DataSetName, t.Position AS TableID, t.String AS TableName FROM dbo.SplitText(@pTableNames, ',') t;
SELECT ALIAS AS FieldName, CAST(NULL AS nvarchar(100)) AS GroupName FROM MAILMERGEFIELDS ORDER BY ALIAS;
IF CHARINDEX('UserSignature', @pTableNames) > 0
    SELECT USERID AS UserId FROM USERESIGN WHERE @pCanUseOtherSignatures = 1 OR UPPER(USERID) = UPPER(@pUserID) ORDER BY USERID;
IF CHARINDEX('VendorLogo', @pTableNames) > 0
    SELECT LOGOID, DESCRIPTION FROM VENDORLOGO WHERE ISACTIVE = 1 ORDER BY DESCRIPTION;
