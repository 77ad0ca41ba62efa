-- uspNutritionAssessmentDeleteContact: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. Deletes the nutrition assessment (VENA) contacts of @pStateWicID on @pContactDate with their answers'
-- comments (those no other answer uses), answers and risk factors (055 NutritionAssessmentManager.DeleteContact; 062
-- ctlInterviewAgencyTab, the folder's Nutrition Assessment tab, when a contact is deleted).
-- Parameters: @pStateWicID varchar(8), @pContactDate datetime
SET NOCOUNT ON;
DELETE FROM InterviewComment
WHERE InterviewCommentID IN (SELECT i.InterviewCommentID FROM NutritionAssessmentContactItem i
                             JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = i.NutritionAssessmentContactID
                             WHERE c.StateWICID = @pStateWicID AND date(c.ContactDate) = date(@pContactDate))
  AND InterviewCommentID NOT IN (SELECT i.InterviewCommentID FROM NutritionAssessmentContactItem i
                                 JOIN NutritionAssessmentContact c ON c.NutritionAssessmentContactID = i.NutritionAssessmentContactID
                                 WHERE i.InterviewCommentID IS NOT NULL
                                   AND NOT (c.StateWICID = @pStateWicID AND date(c.ContactDate) = date(@pContactDate)));
DELETE FROM NutritionAssessmentContactItemRiskFactor
WHERE NutritionAssessmentContactID IN (SELECT c.NutritionAssessmentContactID FROM NutritionAssessmentContact c
                                       WHERE c.StateWICID = @pStateWicID AND date(c.ContactDate) = date(@pContactDate));
DELETE FROM NutritionAssessmentContactItem
WHERE NutritionAssessmentContactID IN (SELECT c.NutritionAssessmentContactID FROM NutritionAssessmentContact c
                                       WHERE c.StateWICID = @pStateWicID AND date(c.ContactDate) = date(@pContactDate));
DELETE FROM NutritionAssessmentContact
WHERE StateWICID = @pStateWicID AND date(ContactDate) = date(@pContactDate);
