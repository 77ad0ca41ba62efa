-- uspMIMETO_SkeletonsForSelectedClinicInsert: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs
-- from this file. A clinic a downloadable clinic takes along (047 MIMETO_SkeletonsForSelectedClinicInsert).
-- Parameters: @SelectedClinicID uniqueidentifier, @SkeletonClinicID uniqueidentifier, @CreateUserID varchar(20), @CreateDtTm datetime, @ModifyUserID varchar(20), @ModifyDtTm datetime
INSERT INTO MIMETO_SkeletonsForSelectedClinic (SelectedClinicID, SkeletonClinicID, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm)
VALUES (@SelectedClinicID, @SkeletonClinicID, @CreateUserID, @CreateDtTm, @ModifyUserID, @ModifyDtTm);
