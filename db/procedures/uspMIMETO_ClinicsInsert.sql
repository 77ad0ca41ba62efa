-- uspMIMETO_ClinicsInsert: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Adds the MIMETO clinic of a new service site (022 SystemManager.SaveServiceSite, 047 MIMETO_ClinicsInsert).
-- Parameters: @MimetoClinicId uniqueidentifier, @AgencyID varchar(3), @ServiceSiteID varchar(3), @IsOnline bit, @IsActive bit, @IsDownloadable bit, @CreateUserID varchar(40), @CreateDtTm datetime, @ModifyUserID varchar(40), @ModifyDtTm datetime
INSERT INTO MIMETO_Clinics (MimetoClinicId, AgencyID, ServiceSiteID, IsOnline, IsActive, IsDownloadable, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm)
VALUES (@MimetoClinicId, @AgencyID, @ServiceSiteID, @IsOnline, @IsActive, @IsDownloadable, @CreateUserID, @CreateDtTm, @ModifyUserID, @ModifyDtTm);
