-- uspVendorDeleteLogo: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The images and logos of the ids given (comma-separated) deleted (059 VendorManager.DeleteLogo).
-- Parameters: @pLogoIDs varchar(8000)
SET NOCOUNT ON;
DELETE FROM VENDORLOGO WHERE LOGOID IN (SELECT CAST(t.String AS int) FROM dbo.SplitText(@pLogoIDs, ',') t);
