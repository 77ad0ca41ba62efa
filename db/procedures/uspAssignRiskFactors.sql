-- uspAssignRiskFactors: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- Takes one risk factor off a certification (055 ParticipantManager.AssignRiskFactors, for each risk factor reference
-- the caller marks deleted: 062 frmCertificationRiskFactors OK through ParticipantServicesAgent.AssignRiskFactors, and
-- the guided scripts). @pCertificationId is the member's pending certification, or the current one when it took
-- effect today; the risk factors still wanted are saved afterwards by the manager itself (RISKFACTOR rows).
-- Parameters: @pRiskFactorId varchar(6), @pCertificationId decimal
SET NOCOUNT ON;
DELETE FROM RISKFACTOR
WHERE CERTIFICATIONID = @pCertificationId AND RISKFACTORID = @pRiskFactorId;
