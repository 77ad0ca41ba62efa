-- uspAdjunctiveIncomeEligibility_Update: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- An adjunctive eligibility option changed in the reference utility (066 frmAdjunctiveEligibility, through 055
-- ParticipantManager.SaveAdjunctiveEligibility's update command): its name, flags and audit columns.
-- Parameters: @ADJUNCTIVEID int, @ADJUNCTIVETYPE int, @NAME varchar(50), @ACTIVE char(1), @INDIVIDUALONLY char(1), @CREATEUSERID varchar(20), @CREATEDTTM datetime, @MODIFYUSERID varchar(20), @MODIFYDTTM datetime
SET NOCOUNT ON;
UPDATE ADJUNCTIVEINCOMEELIGIBILITY
SET ADJUNCTIVETYPE = @ADJUNCTIVETYPE, NAME = @NAME, ACTIVE = @ACTIVE, INDIVIDUALONLY = @INDIVIDUALONLY,
    CREATEUSERID = @CREATEUSERID, CREATEDTTM = @CREATEDTTM, MODIFYUSERID = @MODIFYUSERID, MODIFYDTTM = @MODIFYDTTM
WHERE ADJUNCTIVEID = @ADJUNCTIVEID;
