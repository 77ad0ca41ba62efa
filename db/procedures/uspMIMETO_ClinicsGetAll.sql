-- uspMIMETO_ClinicsGetAll: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Every MIMETO clinic (047 DataSynchronizationMIMETOManager.MIMETO_ClinicsGetAll); @IsOnlyDownloadable 1 keeps the
-- clinics marked downloadable.
-- Parameters: @IsOnlyDownloadable bit
SET NOCOUNT ON;
SELECT * FROM MIMETO_Clinics
WHERE ISNULL(@IsOnlyDownloadable, 0) = 0 OR IsDownloadable = 1
ORDER BY AgencyID, ServiceSiteID;
