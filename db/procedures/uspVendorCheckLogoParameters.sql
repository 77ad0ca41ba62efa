-- uspVendorCheckLogoParameters: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Whether another image or logo than @pLogoID has the description or the image (its hash) given (059
-- VendorManager.CheckLogoParameters, for 066 frmMaintainImagesAndLogosAddNew's duplicate checks).
-- Parameters: @pLogoID int, @pDescription varchar(100), @pSHA512Hash varbinary(64)
SET NOCOUNT ON;
SELECT CASE WHEN EXISTS (SELECT 1 FROM VENDORLOGO WHERE DESCRIPTION = @pDescription AND (@pLogoID IS NULL OR LOGOID <> @pLogoID)) THEN 1 ELSE 0 END AS DuplicateDescription,
       CASE WHEN EXISTS (SELECT 1 FROM VENDORLOGO WHERE SHA512HASH = @pSHA512Hash AND (@pLogoID IS NULL OR LOGOID <> @pLogoID)) THEN 1 ELSE 0 END AS DuplicateHash;
