-- uspMIMETO_ClinicDownloadSettingsGetAll: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. The configuration group of each MIMETO clinic (065 frmConfigureMIMETOClinics).
-- Parameters:
SET NOCOUNT ON;
SELECT * FROM MIMETO_ClinicDownloadSettings ORDER BY ClinicDownloadSettingsID;
