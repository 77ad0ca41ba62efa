-- uspVendorGetUserSignature: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The staff members' signatures (USERESIGN; 059 VendorManager.GetUserSignature, for 064 frmCaptureVendorManagerSignature
-- and frmCreateNewTemplate): those of the user ids given (comma-separated), else all; the image itself only with
-- @pLoadImageData. The first result names the data set (@pDatasetName) and the table that follows (@pTableNames,
-- UserSignature), as DBUtil.TransformDataSet reads it; its columns are named as UserSignature(DataRow) reads them.
-- @pUseSingleTableView changes nothing here.
-- Parameters: @pUserIDs varchar(8000), @pLoadImageData bit, @pUseSingleTableView bit, @pDatasetName varchar(128), @pTableNames varchar(1000)
SET NOCOUNT ON;
SELECT @pDatasetName AS DataSetName, 1 AS TableID, @pTableNames AS TableName;
SELECT USERID AS UserId, CASE WHEN @pLoadImageData = 1 THEN CSIGNATURE END AS SignatureData, SHA512HASH AS SignatureHash,
       CREATEUSERID AS CreateUserId, CREATEDTTM AS CreateDate, MODIFYUSERID AS ModifyUserId, MODIFYDTTM AS ModifyDate
FROM USERESIGN
WHERE @pUserIDs IS NULL OR USERID IN (SELECT t.String FROM dbo.SplitText(@pUserIDs, ',') t)
ORDER BY USERID;
