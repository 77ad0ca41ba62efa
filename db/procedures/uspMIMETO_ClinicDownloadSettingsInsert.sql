-- uspMIMETO_ClinicDownloadSettingsInsert: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. The configuration group of a new MIMETO clinic (022 SystemManager.SaveServiceSite).
-- Parameters: @MimetoClinicId uniqueidentifier, @DownloadSettingsID int, @CreateUserID varchar(20), @CreateDtTm datetime, @ModifyUserID varchar(20), @ModifyDtTm datetime
INSERT INTO MIMETO_ClinicDownloadSettings (MimetoClinicID, DownloadSettingsID, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm)
VALUES (@MimetoClinicId, @DownloadSettingsID, @CreateUserID, @CreateDtTm, @ModifyUserID, @ModifyDtTm);
