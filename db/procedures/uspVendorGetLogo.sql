-- uspVendorGetLogo: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The images and logos (059 VendorManager.GetLogo, for 066 frmMaintainImagesAndLogos): those of the ids given
-- (comma-separated), else all; the image itself only with @pLoadImageData. The first result names the data set and the
-- table that follows (VendorLogo), as DBUtil.TransformDataSet reads it; @pUseSingleTableView changes nothing here.
-- Parameters: @pLogoIDs varchar(8000), @pLoadImageData bit, @pUseSingleTableView bit
SET NOCOUNT ON;
SELECT 'VendorLogo' AS DataSetName, 1 AS TableID, 'VendorLogo' AS TableName;
SELECT LOGOID, DESCRIPTION, CASE WHEN @pLoadImageData = 1 THEN CONTENTS END AS CONTENTS, SHA512HASH, ISACTIVE,
       CAST(0 AS bit) AS IsNoDelete, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM
FROM VENDORLOGO
WHERE @pLogoIDs IS NULL OR LOGOID IN (SELECT CAST(t.String AS int) FROM dbo.SplitText(@pLogoIDs, ',') t)
ORDER BY DESCRIPTION;
