-- uspCertContactUpdateRiskFactorCategories: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs
-- from this file.
-- Puts the risk factors of certification @pCertificationId (RISKFACTOR) under the participant's categories as the
-- certification now has them (055 ParticipantManager.UpdateRiskFactorCategories, which the certification guided
-- script's Demographics window calls on OK): WIC status, age category and the two breastfeeding amounts, with the
-- modifying user and time.
-- Parameters: @pCertificationId int, @pModifyUserId varchar(20), @pWicStatus varchar(1), @pAgeCategory varchar(2), @pAmountBreastfeeding1 varchar(1), @pAmountBreastfeeding2 varchar(1)
UPDATE RISKFACTOR
SET WICSTATUS = @pWicStatus, AGECATEGORYID = @pAgeCategory, AMOUNTBREASTFEEDING = @pAmountBreastfeeding1,
    AmountBreastfeeding2 = @pAmountBreastfeeding2, MODIFYUSERID = @pModifyUserId, MODIFYDTTM = GETDATE()
WHERE CERTIFICATIONID = @pCertificationId;
