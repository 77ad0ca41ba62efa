-- uspMIMETO_ClinicDownloadSettingsDeleteByAgencyID: a stored procedure that the SQL Server stand-in (stubs/SqlServer)
-- runs from this file. Removes the configuration groups of the MIMETO clinics of an agency being deleted.
-- Parameters: @AgencyIDBeingDeleted varchar(3)
DELETE FROM MIMETO_ClinicDownloadSettings
WHERE MimetoClinicID IN (SELECT MimetoClinicId FROM MIMETO_Clinics WHERE AgencyID = @AgencyIDBeingDeleted);
