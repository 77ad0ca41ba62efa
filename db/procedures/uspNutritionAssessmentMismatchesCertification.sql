-- uspNutritionAssessmentMismatchesCertification: a stored procedure that the SQL Server stand-in (stubs/SqlServer)
-- runs from this file. Whether the nutrition assessment (VENA contact) of a participant's certification was taken for
-- another kind of participant than the certification is (055 ParticipantManager.
-- GetNutritionAssessmentMismatchesCertification): 1 when an answer of the contact (NutritionAssessmentContact of
-- @pStateWicID and @pCertStartDate) comes from an interview set up (InterviewAgency) for another WIC category, age
-- category or breastfeeding amount, or a risk factor it assigned was for another second breastfeeding amount; else 0.
-- An interview value left empty fits every participant; a breastfeeding amount may list several codes (comma-separated).
-- Parameters: @pStateWicID varchar(8), @pCertStartDate datetime, @pWicStatus varchar(1), @pAgeCategoryID varchar(1), @pAmountBreastfeeding varchar(10), @pAmountBreastfeeding2 varchar(10)
SET NOCOUNT ON;
SELECT CASE WHEN EXISTS (
           SELECT 1
           FROM NutritionAssessmentContact c
           JOIN NutritionAssessmentContactItem i ON i.NutritionAssessmentContactID = c.NutritionAssessmentContactID
           JOIN InterviewAgency ia ON ia.InterviewAgencyID = i.InterviewAgencyID
           WHERE c.StateWICID = @pStateWicID AND c.CertStartDate = @pCertStartDate
             AND ((IFNULL(ia.WICStatus, '') <> '' AND ia.WICStatus <> IFNULL(@pWicStatus, ''))
               OR (IFNULL(ia.AgeCategoryID, '') <> '' AND ia.AgeCategoryID <> IFNULL(@pAgeCategoryID, ''))
               OR (IFNULL(ia.AmountBreastfeeding, '') <> ''
                   AND instr(',' || ia.AmountBreastfeeding || ',', ',' || IFNULL(@pAmountBreastfeeding, '') || ',') = 0)))
        OR EXISTS (
           SELECT 1
           FROM NutritionAssessmentContact c
           JOIN NutritionAssessmentContactItemRiskFactor rf ON rf.NutritionAssessmentContactID = c.NutritionAssessmentContactID
           WHERE c.StateWICID = @pStateWicID AND c.CertStartDate = @pCertStartDate
             AND IFNULL(rf.AmountBreastfeeding2, '') <> ''
             AND instr(',' || rf.AmountBreastfeeding2 || ',', ',' || IFNULL(@pAmountBreastfeeding2, '') || ',') = 0)
       THEN 1 ELSE 0 END AS Mismatch;
