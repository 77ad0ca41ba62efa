-- uspMIMETO_SkeletonsForSelectedClinicGetBySelectedClinicID: a stored procedure that the SQL Server stand-in
-- (stubs/SqlServer) runs from this file. The clinics a downloadable clinic takes along (065 frmClinicToDownload).
-- Parameters: @SelectedClinicID uniqueidentifier
SET NOCOUNT ON;
SELECT * FROM MIMETO_SkeletonsForSelectedClinic WHERE SelectedClinicID = @SelectedClinicID ORDER BY SkeletonsForSelectedClinicID;
