-- uspNutritionAssessmentExists: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- How many nutrition assessment (VENA) contacts @pStateWicID has in the certification of @pCertStartDate, on
-- @pContactDate (055 NutritionAssessmentManager.GetExists; 045 frmCertificationGuidedScript and
-- frmMidCertificationAssessmentGuidedScript ask it for the certification's assessment; above zero: one exists).
-- Each filter not sent (NULL) is left out.
-- Parameters: @pStateWicID varchar(8), @pCertStartDate datetime, @pContactDate datetime
SET NOCOUNT ON;
SELECT COUNT(*)
FROM NutritionAssessmentContact c
WHERE (@pStateWicID IS NULL OR c.StateWICID = @pStateWicID)
  AND (@pCertStartDate IS NULL OR date(c.CertStartDate) = date(@pCertStartDate))
  AND (@pContactDate IS NULL OR date(c.ContactDate) = date(@pContactDate));
