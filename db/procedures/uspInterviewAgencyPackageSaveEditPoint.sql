-- uspInterviewAgencyPackageSaveEditPoint: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this
-- file. Keeps the snapshot of an agency's interview package being edited (055 InterviewAgencyManager
-- .SaveInterviewAgencyPackageEditPoint; 062 frmInterviewAgencyQuestions after each change, Y5): one row per agency and
-- interview type, its EditData the package's XML; a call without edit data (the delete) removes the row.
-- Parameters: @pAgencyID varchar(3), @pInterviewType varchar(10), @pModifyUserID varchar(20), @pModifyDate datetime, @pEditData varchar(max)
SET NOCOUNT ON;
DELETE FROM InterviewAgencyEditPoint WHERE AgencyID = @pAgencyID AND InterviewType = @pInterviewType;
IF @pEditData IS NOT NULL
    INSERT INTO InterviewAgencyEditPoint (AgencyID, InterviewType, EditData, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm)
    VALUES (@pAgencyID, @pInterviewType, @pEditData, @pModifyUserID, GETDATE(), @pModifyUserID, ISNULL(@pModifyDate, GETDATE()));
