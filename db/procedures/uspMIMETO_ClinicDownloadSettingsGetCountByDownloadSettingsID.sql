-- uspMIMETO_ClinicDownloadSettingsGetCountByDownloadSettingsID: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file. How many clinics use a configuration group (a group in use is not deleted).
-- Parameters: @DownloadSettingsID int
SET NOCOUNT ON;
SELECT COUNT(*) FROM MIMETO_ClinicDownloadSettings WHERE DownloadSettingsID = @DownloadSettingsID;
