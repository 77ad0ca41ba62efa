-- uspNutritionAssessmentGetContacts: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The nutrition assessment (VENA) contacts of a participant and what they hold (055
-- NutritionAssessmentManager.GetContacts, the "detail screen or quick view" read; ParticipantManager.GetVenaContacts
-- reads its first result when GetParticipant / GetParticipantWithAlerts load a participant for the folder).
-- Five results, in the order the caller names them: the contacts (NutritionAssessmentContact) of @pStateWicID,
-- narrowed to @pCertStartDate and @pContactDate when those are given (the caller leaves out a date it does not
-- have); their answers (NutritionAssessmentContactItem); the risk factors the answers assigned
-- (NutritionAssessmentContactItemRiskFactor); and the comments (InterviewComment) and short answers
-- (InterviewShortAnswer) the answers point to. Columns come under the names of the @p...SelectColumns lists the
-- caller sends (DBUtil.GetXmlSelectColumns: the classes' property names, e.g. ID, CreateDate), written out here.
-- Parameters: @pStateWicID varchar(8), @pCertStartDate datetime, @pContactDate datetime, @pContactSelectColumns varchar(8000), @pContactItemSelectColumns varchar(8000), @pContactItemRiskFactorSelectColumns varchar(8000), @pContactCommentSelectColumns varchar(8000), @pContactShortAnswerSelectColumns varchar(8000)
SET NOCOUNT ON;
SELECT c.NutritionAssessmentContactID, c.StateWICID, c.ContactDate, c.CertStartDate, c.RFAssigned, c.CreateUserID,
       c.CreateDtTm AS CreateDate, c.ModifyUserID, c.ModifyDtTm AS ModifyDate
FROM NutritionAssessmentContact c
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate)
ORDER BY c.ContactDate DESC, c.NutritionAssessmentContactID DESC;

SELECT i.NutritionAssessmentContactItemID, i.NutritionAssessmentContactID, i.InterviewAgencyID, i.InterviewID, i.InterviewQuestionID,
       i.InterviewAnswerID, i.InterviewShortAnswerID, i.InterviewCommentID, i.CreateUserID, i.CreateDtTm AS CreateDate, i.ModifyUserID,
       i.ModifyDtTm AS ModifyDate
FROM NutritionAssessmentContactItem i
JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = i.NutritionAssessmentContactID
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate)
ORDER BY i.NutritionAssessmentContactID, i.NutritionAssessmentContactItemID;

SELECT rf.NutritionAssessmentContactItemRiskFactorID, rf.NutritionAssessmentContactID, rf.NutritionAssessmentContactItemID,
       rf.InterviewAgencyID, rf.AmountBreastfeeding2, rf.RiskFactorID, rf.CreateUserID, rf.CreateDtTm AS CreateDate, rf.ModifyUserID,
       rf.ModifyDtTm AS ModifyDate
FROM NutritionAssessmentContactItemRiskFactor rf
JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = rf.NutritionAssessmentContactID
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate)
ORDER BY rf.NutritionAssessmentContactID, rf.NutritionAssessmentContactItemRiskFactorID;

SELECT DISTINCT ic.InterviewCommentID AS ID, ic.SHA1Hash, ic.Description, ic.CreateUserID, ic.CreateDtTm AS CreateDate, ic.ModifyUserID,
       ic.ModifyDtTm AS ModifyDate
FROM InterviewComment ic
JOIN NutritionAssessmentContactItem i ON i.InterviewCommentID = ic.InterviewCommentID
JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = i.NutritionAssessmentContactID
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate);

SELECT DISTINCT sa.InterviewShortAnswerID AS ID, sa.SHA1Hash, sa.Description, sa.CreateUserID, sa.CreateDtTm AS CreateDate, sa.ModifyUserID,
       sa.ModifyDtTm AS ModifyDate
FROM InterviewShortAnswer sa
JOIN NutritionAssessmentContactItem i ON i.InterviewShortAnswerID = sa.InterviewShortAnswerID
JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = i.NutritionAssessmentContactID
WHERE c.StateWICID = @pStateWicID
  AND (@pCertStartDate IS NULL OR c.CertStartDate = @pCertStartDate)
  AND (@pContactDate IS NULL OR c.ContactDate = @pContactDate);
