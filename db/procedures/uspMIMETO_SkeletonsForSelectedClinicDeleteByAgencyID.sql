-- uspMIMETO_SkeletonsForSelectedClinicDeleteByAgencyID: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file. Removes the clinics of an agency being deleted from the clinics taken along.
-- Parameters: @AgencyIDBeingDeleted varchar(3)
DELETE FROM MIMETO_SkeletonsForSelectedClinic
WHERE SelectedClinicID IN (SELECT MimetoClinicId FROM MIMETO_Clinics WHERE AgencyID = @AgencyIDBeingDeleted)
   OR SkeletonClinicID IN (SELECT MimetoClinicId FROM MIMETO_Clinics WHERE AgencyID = @AgencyIDBeingDeleted);
