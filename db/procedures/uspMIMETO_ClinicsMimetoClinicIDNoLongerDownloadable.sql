-- uspMIMETO_ClinicsMimetoClinicIDNoLongerDownloadable: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file. A clinic no longer downloadable (047
-- DataSynchronizationMIMETOManager.MIMETO_ClinicsUpdateSingle) no longer takes other clinics along to a local server.
-- Parameters: @ModifyUserID varchar(20), @ModifyDtTm datetime, @MimetoClinicId uniqueidentifier
DELETE FROM MIMETO_SkeletonsForSelectedClinic WHERE SelectedClinicID = @MimetoClinicId;
