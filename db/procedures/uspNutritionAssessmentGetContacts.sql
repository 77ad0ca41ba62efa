-- uspNutritionAssessmentGetContacts: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The nutrition assessment (VENA) contacts of a participant and what they hold (055
-- NutritionAssessmentManager.GetContacts, the "detail screen or quick view" read; ParticipantManager.GetVenaContacts
-- reads its first result when GetParticipant / GetParticipantWithAlerts load a participant for the folder).
-- Five results, in the order the caller names them: the contacts (NutritionAssessmentContact) of @pStateWicID,
-- narrowed to @pCertStartDate and @pContactDate when those are given (the caller leaves out a date it does not
-- have); their answers (NutritionAssessmentContactItem); the risk factors the answers assigned
-- (NutritionAssessmentContactItemRiskFactor); and the comments (InterviewComment) and short answers
-- (InterviewShortAnswer) the answers point to. Columns come under their table's names, which the caller's
-- translation (ObjectTranslator, by property or column name) reads; the @p...SelectColumns lists the caller sends
-- for the product's column-list query are taken and not used.
-- Parameters: @pStateWicID varchar(8), @pCertStartDate datetime, @pContactDate datetime, @pContactSelectColumns varchar(8000), @pContactItemSelectColumns varchar(8000), @pContactItemRiskFactorSelectColumns varchar(8000), @pContactCommentSelectColumns varchar(8000), @pContactShortAnswerSelectColumns varchar(8000)
SET NOCOUNT ON;
SELECT c.*
FROM NutritionAssessmentContact c
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate)
ORDER BY c.ContactDate DESC, c.NutritionAssessmentContactID DESC;

SELECT i.*
FROM NutritionAssessmentContactItem i
JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = i.NutritionAssessmentContactID
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate)
ORDER BY i.NutritionAssessmentContactID, i.NutritionAssessmentContactItemID;

SELECT rf.*
FROM NutritionAssessmentContactItemRiskFactor rf
JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = rf.NutritionAssessmentContactID
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate)
ORDER BY rf.NutritionAssessmentContactID, rf.NutritionAssessmentContactItemRiskFactorID;

SELECT DISTINCT ic.*
FROM InterviewComment ic
JOIN NutritionAssessmentContactItem i ON i.InterviewCommentID = ic.InterviewCommentID
JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = i.NutritionAssessmentContactID
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate);

SELECT DISTINCT sa.*
FROM InterviewShortAnswer sa
JOIN NutritionAssessmentContactItem i ON i.InterviewShortAnswerID = sa.InterviewShortAnswerID
JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = i.NutritionAssessmentContactID
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate);
