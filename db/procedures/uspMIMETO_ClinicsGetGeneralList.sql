-- uspMIMETO_ClinicsGetGeneralList: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The MIMETO clinics with their agency's and service site's names, grouped by agency (047
-- DataSynchronizationMIMETOManager.MIMETO_ClinicsGetGeneralList: 065's eligible-clinics tree and clinic-to-download
-- windows); @IsOnlyDownloadable 1 keeps the clinics marked downloadable.
-- Parameters: @IsOnlyDownloadable bit
SET NOCOUNT ON;
SELECT c.MimetoClinicId AS MIMETOClinicID, c.AgencyID, c.ServiceSiteID, a.NAME AS AgencyName,
       s.SERVICESITENAME AS ServiceSiteName, c.ServiceSiteID AS ClinicID, s.SERVICESITENAME AS Name, c.IsDownloadable
FROM MIMETO_Clinics c
INNER JOIN AGENCY a ON a.AGENCYID = c.AgencyID
INNER JOIN SERVICESITE s ON s.AGENCYID = c.AgencyID AND s.SERVICESITEID = c.ServiceSiteID
WHERE ISNULL(@IsOnlyDownloadable, 0) = 0 OR c.IsDownloadable = 1
ORDER BY a.NAME, c.AgencyID, s.SERVICESITENAME;
