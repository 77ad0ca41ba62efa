-- uspMIMETO_ClinicsAndDownloadSettingsGetAllUserView: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file. The downloadable MIMETO clinics with their names, force check-out and lock
-- flags and configuration group (065 frmConfigureMIMETOClinics; 047 MIMETO_DownloadSettingsSave finds the clinics of
-- a changed group here).
-- Parameters:
SET NOCOUNT ON;
SELECT c.MimetoClinicId, c.AgencyID, c.ServiceSiteID, a.NAME AS AgencyName, s.SERVICESITENAME, c.AllowForceCheckOut,
       c.DefaultToLocked, c.IsDownloadable, d.DownloadSettingsID
FROM MIMETO_Clinics c
INNER JOIN AGENCY a ON a.AGENCYID = c.AgencyID
INNER JOIN SERVICESITE s ON s.AGENCYID = c.AgencyID AND s.SERVICESITEID = c.ServiceSiteID
LEFT JOIN MIMETO_ClinicDownloadSettings d ON d.MimetoClinicID = c.MimetoClinicId
WHERE c.IsDownloadable = 1
ORDER BY a.NAME, s.SERVICESITENAME;
