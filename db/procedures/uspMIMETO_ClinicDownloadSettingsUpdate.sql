-- uspMIMETO_ClinicDownloadSettingsUpdate: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. Puts a MIMETO clinic in another configuration group (047 MIMETO_ClinicDownloadSettingsUpdate).
-- Parameters: @DownloadSettingsID int, @ModifyUserID varchar(20), @ModifyDtTm datetime, @MimetoClinicId uniqueidentifier
UPDATE MIMETO_ClinicDownloadSettings
SET DownloadSettingsID = @DownloadSettingsID, ModifyUserID = @ModifyUserID, ModifyDtTm = @ModifyDtTm
WHERE MimetoClinicID = @MimetoClinicId;
