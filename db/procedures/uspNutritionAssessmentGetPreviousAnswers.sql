-- uspNutritionAssessmentGetPreviousAnswers: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The earlier answers to a nutrition assessment question (055 NutritionAssessmentManager.GetPreviousAnswers; F1's
-- Nutrition Assessment tab, a contact's Copy Answer, 062 frmInterviewAgencyContact, into InterviewShortAnswers): the
-- short answers given on the contacts of the household's members (@pHouseholdID), else of the member (@pStateWicID),
-- up to the contact's day (@pContactDate), leaving out the member's own contact of that day, to the questions of that
-- text (@pInterviewTextID), the latest first. A parameter not sent leaves its test out.
-- Parameters: @pHouseholdID varchar(8), @pStateWicID varchar(8), @pContactDate date, @pInterviewTextID int
SET NOCOUNT ON;
SELECT s.InterviewShortAnswerID AS ID, s.SHA1Hash, s.Description, c.StateWICID, c.ContactDate
FROM NutritionAssessmentContact c
JOIN MEMBER m ON m.STATEWICID = c.StateWICID
JOIN NutritionAssessmentContactItem i ON i.NutritionAssessmentContactID = c.NutritionAssessmentContactID
JOIN InterviewQuestion q ON q.InterviewID = i.InterviewID AND q.InterviewQuestionID = i.InterviewQuestionID
JOIN InterviewShortAnswer s ON s.InterviewShortAnswerID = i.InterviewShortAnswerID
WHERE (@pHouseholdID IS NOT NULL AND m.HOUSEHOLDID = @pHouseholdID
       OR @pHouseholdID IS NULL AND (@pStateWicID IS NULL OR c.StateWICID = @pStateWicID))
  AND (@pContactDate IS NULL OR c.ContactDate < DATEADD(day, 1, @pContactDate))
  AND (@pStateWicID IS NULL OR @pContactDate IS NULL OR c.StateWICID <> @pStateWicID
       OR c.ContactDate < @pContactDate OR c.ContactDate >= DATEADD(day, 1, @pContactDate))
  AND (@pInterviewTextID IS NULL OR q.InterviewTextID = @pInterviewTextID)
  AND s.Description IS NOT NULL AND s.Description <> ''
ORDER BY c.ContactDate DESC, s.InterviewShortAnswerID DESC;
