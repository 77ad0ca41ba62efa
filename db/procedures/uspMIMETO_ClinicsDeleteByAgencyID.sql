-- uspMIMETO_ClinicsDeleteByAgencyID: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. Removes the MIMETO clinics of an agency being deleted (047 MIMETO_ClinicsDeleteByAgencyID).
-- Parameters: @AgencyID varchar(3)
DELETE FROM MIMETO_Clinics WHERE AgencyID = @AgencyID;
