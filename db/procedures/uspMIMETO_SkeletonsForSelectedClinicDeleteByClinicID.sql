-- uspMIMETO_SkeletonsForSelectedClinicDeleteByClinicID: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file. Removes a clinic being deleted from the clinics taken along, on either side.
-- Parameters: @ClinicIDToBeDeleted uniqueidentifier
DELETE FROM MIMETO_SkeletonsForSelectedClinic WHERE SelectedClinicID = @ClinicIDToBeDeleted OR SkeletonClinicID = @ClinicIDToBeDeleted;
