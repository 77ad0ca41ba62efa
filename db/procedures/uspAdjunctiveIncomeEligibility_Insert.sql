-- uspAdjunctiveIncomeEligibility_Insert: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- An additional adjunctive eligibility option added in the reference utility (066 frmAdjunctiveEligibility, through 055
-- ParticipantManager.SaveAdjunctiveEligibility's insert command, which passes no id): the next ADJUNCTIVEID.
-- Parameters: @ADJUNCTIVETYPE int, @NAME varchar(50), @ACTIVE char(1), @INDIVIDUALONLY char(1), @CREATEUSERID varchar(20), @CREATEDTTM datetime, @MODIFYUSERID varchar(20), @MODIFYDTTM datetime
SET NOCOUNT ON;
INSERT INTO ADJUNCTIVEINCOMEELIGIBILITY (ADJUNCTIVEID, ADJUNCTIVETYPE, NAME, ACTIVE, INDIVIDUALONLY, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM)
SELECT ISNULL(MAX(ADJUNCTIVEID), 0) + 1, @ADJUNCTIVETYPE, @NAME, @ACTIVE, @INDIVIDUALONLY, @CREATEUSERID, @CREATEDTTM, @MODIFYUSERID, @MODIFYDTTM
FROM ADJUNCTIVEINCOMEELIGIBILITY;
