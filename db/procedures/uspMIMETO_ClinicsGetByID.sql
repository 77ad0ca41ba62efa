-- uspMIMETO_ClinicsGetByID: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- One MIMETO clinic by its key (047 DataSynchronizationMIMETOManager.MIMETO_ClinicsLoadByID).
-- Parameters: @MimetoClinicId uniqueidentifier
SET NOCOUNT ON;
SELECT * FROM MIMETO_Clinics WHERE MimetoClinicId = @MimetoClinicId;
