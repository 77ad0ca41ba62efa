-- uspNutritionAssessmentGetQuickView: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The summary of one nutrition assessment (VENA) contact (055 NutritionAssessmentManager.GetQuickView; 062
-- ctlInterviewAgencyTab shows it when a contact date is picked in the Nutrition Assessment tab). Two results for the
-- contacts of @pStateWicID on @pContactDate: the lines of the summary, DisplayType and Description, in the order the
-- questions were put: Q the question's text, A the text of the answer chosen (or the short answer typed), C the
-- comment; then the risk factors the answers assigned, Description as "id - description".
-- Parameters: @pStateWicID varchar(8), @pContactDate datetime
SET NOCOUNT ON;
SELECT l.DisplayType, l.Description
FROM (SELECT i.NutritionAssessmentContactItemID AS ItemID, 1 AS Line, 'Q' AS DisplayType, qt.Description AS Description
      FROM NutritionAssessmentContact c
      JOIN NutritionAssessmentContactItem i ON i.NutritionAssessmentContactID = c.NutritionAssessmentContactID
      JOIN InterviewQuestion q ON q.InterviewID = i.InterviewID AND q.InterviewQuestionID = i.InterviewQuestionID
      JOIN InterviewText qt ON qt.InterviewTextID = q.InterviewTextID
      WHERE c.StateWICID = @pStateWicID AND date(c.ContactDate) = date(@pContactDate)
      UNION ALL
      SELECT i.NutritionAssessmentContactItemID, 2, 'A', COALESCE(sa.Description, at.Description)
      FROM NutritionAssessmentContact c
      JOIN NutritionAssessmentContactItem i ON i.NutritionAssessmentContactID = c.NutritionAssessmentContactID
      LEFT JOIN InterviewAnswer a ON a.InterviewID = i.InterviewID AND a.InterviewQuestionID = i.InterviewQuestionID AND a.InterviewAnswerID = i.InterviewAnswerID
      LEFT JOIN InterviewText at ON at.InterviewTextID = a.InterviewTextID
      LEFT JOIN InterviewShortAnswer sa ON sa.InterviewShortAnswerID = i.InterviewShortAnswerID
      WHERE c.StateWICID = @pStateWicID AND date(c.ContactDate) = date(@pContactDate) AND COALESCE(sa.Description, at.Description) IS NOT NULL
      UNION ALL
      SELECT i.NutritionAssessmentContactItemID, 3, 'C', cm.Description
      FROM NutritionAssessmentContact c
      JOIN NutritionAssessmentContactItem i ON i.NutritionAssessmentContactID = c.NutritionAssessmentContactID
      JOIN InterviewComment cm ON cm.InterviewCommentID = i.InterviewCommentID
      WHERE c.StateWICID = @pStateWicID AND date(c.ContactDate) = date(@pContactDate)) l
ORDER BY l.ItemID, l.Line;

SELECT rf.RiskFactorID || ' - ' || IFNULL((SELECT MIN(rr.DESCRIPTION) FROM RISKFACTORREFERENCE rr WHERE rr.RISKFACTORID = rf.RiskFactorID), '') AS Description
FROM NutritionAssessmentContact c
JOIN NutritionAssessmentContactItemRiskFactor rf ON rf.NutritionAssessmentContactID = c.NutritionAssessmentContactID
WHERE c.StateWICID = @pStateWicID AND date(c.ContactDate) = date(@pContactDate)
ORDER BY rf.RiskFactorID;
