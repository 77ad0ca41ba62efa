-- uspMIMETO_ClinicsDelete: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Removes a MIMETO clinic (047 DataSynchronizationMIMETOManager.MIMETO_ClinicsDelete).
-- Parameters: @MimetoClinicId uniqueidentifier
DELETE FROM MIMETO_Clinics WHERE MimetoClinicId = @MimetoClinicId;
