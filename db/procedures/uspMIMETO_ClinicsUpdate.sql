-- uspMIMETO_ClinicsUpdate: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves whether a MIMETO clinic is downloadable, may be checked out by force and is locked by default (047
-- DataSynchronizationMIMETOManager.MIMETO_ClinicsUpdateSingle); its agency and service site stay.
-- Parameters: @IsDownloadable bit, @AllowForceCheckOut bit, @DefaultToLocked bit, @ModifyUserID varchar(40), @ModifyDtTm datetime, @MimetoClinicId uniqueidentifier
UPDATE MIMETO_Clinics
SET IsDownloadable = @IsDownloadable, AllowForceCheckOut = @AllowForceCheckOut, DefaultToLocked = @DefaultToLocked,
    ModifyUserID = @ModifyUserID, ModifyDtTm = @ModifyDtTm
WHERE MimetoClinicId = @MimetoClinicId;
