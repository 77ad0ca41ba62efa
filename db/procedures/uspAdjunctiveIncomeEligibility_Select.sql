-- uspAdjunctiveIncomeEligibility_Select: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The programs that make an applicant adjunctively income eligible (055 ParticipantManager.GetAdjunctiveEligibility,
-- for the income calculator's check boxes, and the select command of SaveAdjunctiveEligibility): every row, or the
-- one of @ADJUNCTIVEID when it is given.
-- Parameters: @ADJUNCTIVEID int
SET NOCOUNT ON;
SELECT ADJUNCTIVEID, ADJUNCTIVETYPE, NAME, ACTIVE, INDIVIDUALONLY, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM
FROM ADJUNCTIVEINCOMEELIGIBILITY
WHERE @ADJUNCTIVEID IS NULL OR ADJUNCTIVEID = @ADJUNCTIVEID
ORDER BY ADJUNCTIVEID;
