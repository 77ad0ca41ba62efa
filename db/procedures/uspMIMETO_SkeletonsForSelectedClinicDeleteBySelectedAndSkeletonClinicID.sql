-- uspMIMETO_SkeletonsForSelectedClinicDeleteBySelectedAndSkeletonClinicID: a stored procedure that the SQL Server
-- stand-in (stubs/SqlServer) runs from this file. A clinic no longer taken along by a downloadable clinic.
-- Parameters: @SelectedClinicID uniqueidentifier, @SkeletonClinicID uniqueidentifier
DELETE FROM MIMETO_SkeletonsForSelectedClinic WHERE SelectedClinicID = @SelectedClinicID AND SkeletonClinicID = @SkeletonClinicID;
