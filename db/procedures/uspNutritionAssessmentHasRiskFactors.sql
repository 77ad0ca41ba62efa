-- uspNutritionAssessmentHasRiskFactors: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. How many risk factors the answers of the nutrition assessment (VENA) contacts of @pStateWicID in the
-- certification of @pCertStartDate, on @pContactDate, assigned (055 NutritionAssessmentManager.GetHasRiskFactors; 045
-- frmCertificationGuidedScript and frmMidCertificationAssessmentGuidedScript ask it; above zero: it has some).
-- Each filter not sent (NULL) is left out.
-- Parameters: @pStateWicID varchar(8), @pCertStartDate datetime, @pContactDate datetime
SET NOCOUNT ON;
SELECT COUNT(*)
FROM NutritionAssessmentContact c
JOIN NutritionAssessmentContactItemRiskFactor r ON r.NutritionAssessmentContactID = c.NutritionAssessmentContactID
WHERE (@pStateWicID IS NULL OR c.StateWICID = @pStateWicID)
  AND (@pCertStartDate IS NULL OR date(c.CertStartDate) = date(@pCertStartDate))
  AND (@pContactDate IS NULL OR date(c.ContactDate) = date(@pContactDate));
