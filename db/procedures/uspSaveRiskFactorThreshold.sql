-- uspSaveRiskFactorThreshold: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Saves the value of one threshold formula row (RISKFACTORTHRESHOLD: threshold, assignment type and operation priority)
-- as 066 frmUpdateThresholdFormula edits it (WicRefUtil > Risk Factors > Edit High Risk Threshold > Edit), through 055
-- ParticipantManager.SaveRiskFactorThreshold: the field value shown to the user and the WHO value the grading reads.
-- Parameters: @pFieldValue varchar(30), @pWHOFieldValue varchar(30), @pUserID varchar(20), @pThresholdId decimal(18), @pAssignmentType char(1), @pOperationPriority decimal(5)
SET NOCOUNT ON;
UPDATE RISKFACTORTHRESHOLD
SET FIELDVALUE = @pFieldValue, WHOFIELDVALUE = @pWHOFieldValue, MODIFYUSERID = @pUserID, MODIFYDTTM = GETDATE()
WHERE THRESHOLDID = CAST(@pThresholdId AS int) AND ASSIGNMENTTYPE = @pAssignmentType
  AND OPERATIONPRIORITY = CAST(@pOperationPriority AS int);
