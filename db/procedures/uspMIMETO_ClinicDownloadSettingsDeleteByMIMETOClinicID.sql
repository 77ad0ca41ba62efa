-- uspMIMETO_ClinicDownloadSettingsDeleteByMIMETOClinicID: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file. Removes the configuration group of a MIMETO clinic being deleted.
-- Parameters: @MimetoClinicId uniqueidentifier
DELETE FROM MIMETO_ClinicDownloadSettings WHERE MimetoClinicID = @MimetoClinicId;
