-- uspInterviewAgencyRecordInUse: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- How many nutrition assessment answers (NutritionAssessmentContactItem) were given under an interview of the agency,
-- WIC status, age category and amount of breastfeeding given, to the question and answer given (055
-- InterviewAgencyManager.RecordInUse, which 062 frmInterviewAgencyQuestions and frmInterviewAgencyQuestionWizard2
-- ask before a row is removed; above zero: in use). Each filter not sent (NULL) is left out; an agency row kept
-- without an amount of breastfeeding counts as '4', the one the caller sends for none.
-- Parameters: @pAgencyID varchar(3), @pWicStatus varchar(1), @pAgeCategoryID varchar(1), @pAmountBreastfeeding varchar(10), @pQuestionID int, @pAnswerID int
SET NOCOUNT ON;
SELECT COUNT(*)
FROM NutritionAssessmentContactItem i
JOIN InterviewAgency a ON a.InterviewAgencyID = i.InterviewAgencyID
WHERE (@pAgencyID IS NULL OR a.AgencyID = @pAgencyID)
  AND (@pWicStatus IS NULL OR a.WICStatus = @pWicStatus)
  AND (@pAgeCategoryID IS NULL OR a.AgeCategoryID = @pAgeCategoryID)
  AND IFNULL(a.AmountBreastfeeding, '4') = @pAmountBreastfeeding
  AND (@pQuestionID IS NULL OR i.InterviewQuestionID = @pQuestionID)
  AND (@pAnswerID IS NULL OR i.InterviewAnswerID = @pAnswerID);
