-- uspInterviewAgencyPackageGetData: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from this file.
-- The questions of the nutrition-assessment interviews (055 InterviewAgencyManager.GetInterviewAgencyPackageData; Y5
-- local nutrition-assessment questions, the participant's nutrition-assessment contact): eight results in the order of
-- InterviewAgencyPackage.GetXmlTableNames - the interview agencies, their interviews, questions, question names, question
-- texts, answers, answer texts and risk factors - each column named as the property it fills (as the @p...SelectColumns
-- lists name them; the lists themselves change nothing here). Every list parameter is a comma-separated list; a filter
-- that is not given (NULL) does not narrow. Agencies are chosen by their own filters and their interview's type; the
-- questions of the chosen interviews by the question filters, the answers of those questions by the answer filters.
-- Parameters: @pInterviewAgencyIDs varchar(8000), @pAgencyIDs varchar(8000), @pWicStatusIDs varchar(8000), @pAgeCategoryIDs varchar(8000), @pBreastfeedingAmountIDs varchar(8000), @pInterviewIDs varchar(8000), @pInterviewTypes varchar(8000), @pQuestionIDs varchar(8000), @pQuestionTypes varchar(8000), @pQuestionName varchar(255), @pQuestionText varchar(255), @pQuestionEffectiveBefore datetime, @pQuestionEffectiveAfter datetime, @pQuestionEndsBefore datetime, @pQuestionEndsAfter datetime, @pAnswerIDs varchar(8000), @pAnswerTypes varchar(8000), @pAnswerText varchar(255), @pAgencySelectColumns varchar(8000), @pInterviewSelectColumns varchar(8000), @pQuestionSelectColumns varchar(8000), @pQuestionNameSelectColumns varchar(8000), @pQuestionTextSelectColumns varchar(8000), @pAnswerSelectColumns varchar(8000), @pAnswerTextSelectColumns varchar(8000), @pRiskFactorSelectColumns varchar(8000)
SET NOCOUNT ON;
SELECT ia.InterviewAgencyID, ia.InterviewID INTO #agency
FROM InterviewAgency ia JOIN Interview i ON i.InterviewID = ia.InterviewID
WHERE (@pInterviewAgencyIDs IS NULL OR ia.InterviewAgencyID IN (SELECT CAST(String AS int) FROM dbo.SplitText(@pInterviewAgencyIDs, ',')))
  AND (@pAgencyIDs IS NULL OR ia.AgencyID IN (SELECT String FROM dbo.SplitText(@pAgencyIDs, ',')))
  AND (@pWicStatusIDs IS NULL OR ia.WICStatus IN (SELECT String FROM dbo.SplitText(@pWicStatusIDs, ',')))
  AND (@pAgeCategoryIDs IS NULL OR ia.AgeCategoryID IN (SELECT String FROM dbo.SplitText(@pAgeCategoryIDs, ',')))
  AND (@pBreastfeedingAmountIDs IS NULL OR ia.AmountBreastfeeding IN (SELECT String FROM dbo.SplitText(@pBreastfeedingAmountIDs, ',')))
  AND (@pInterviewIDs IS NULL OR ia.InterviewID IN (SELECT CAST(String AS int) FROM dbo.SplitText(@pInterviewIDs, ',')))
  AND (@pInterviewTypes IS NULL OR i.InterviewType IN (SELECT String FROM dbo.SplitText(@pInterviewTypes, ',')));
SELECT q.InterviewID, q.InterviewQuestionID INTO #question
FROM InterviewQuestion q LEFT JOIN InterviewName n ON n.InterviewNameID = q.InterviewNameID LEFT JOIN InterviewText t ON t.InterviewTextID = q.InterviewTextID
WHERE q.InterviewID IN (SELECT InterviewID FROM #agency)
  AND (@pQuestionIDs IS NULL OR q.InterviewQuestionID IN (SELECT CAST(String AS int) FROM dbo.SplitText(@pQuestionIDs, ',')))
  AND (@pQuestionTypes IS NULL OR q.QuestionType IN (SELECT String FROM dbo.SplitText(@pQuestionTypes, ',')))
  AND (@pAnswerTypes IS NULL OR q.AnswerType IN (SELECT String FROM dbo.SplitText(@pAnswerTypes, ',')))
  AND (@pQuestionName IS NULL OR n.Description LIKE '%' + @pQuestionName + '%')
  AND (@pQuestionText IS NULL OR t.Description LIKE '%' + @pQuestionText + '%')
  AND (@pQuestionEffectiveBefore IS NULL OR q.EffectiveDate <= @pQuestionEffectiveBefore)
  AND (@pQuestionEffectiveAfter IS NULL OR q.EffectiveDate >= @pQuestionEffectiveAfter)
  AND (@pQuestionEndsBefore IS NULL OR q.EndDate <= @pQuestionEndsBefore)
  AND (@pQuestionEndsAfter IS NULL OR q.EndDate >= @pQuestionEndsAfter);
SELECT a.InterviewID, a.InterviewQuestionID, a.InterviewAnswerID INTO #answer
FROM InterviewAnswer a JOIN #question q ON q.InterviewID = a.InterviewID AND q.InterviewQuestionID = a.InterviewQuestionID
LEFT JOIN InterviewText t ON t.InterviewTextID = a.InterviewTextID
WHERE (@pAnswerIDs IS NULL OR a.InterviewAnswerID IN (SELECT CAST(String AS int) FROM dbo.SplitText(@pAnswerIDs, ',')))
  AND (@pAnswerText IS NULL OR t.Description LIKE '%' + @pAnswerText + '%');
SELECT ia.InterviewAgencyID, ia.InterviewID, ia.AgencyID, ia.WICStatus, ia.AgeCategoryID, ia.AmountBreastfeeding,
       ia.CreateUserID, ia.CreateDtTm AS CreateDate, ia.ModifyUserID, ia.ModifyDtTm AS ModifyDate
FROM InterviewAgency ia WHERE ia.InterviewAgencyID IN (SELECT InterviewAgencyID FROM #agency) ORDER BY ia.InterviewAgencyID;
SELECT i.InterviewID, i.InterviewType, i.CreateUserID, i.CreateDtTm AS CreateDate, i.ModifyUserID, i.ModifyDtTm AS ModifyDate
FROM Interview i WHERE i.InterviewID IN (SELECT InterviewID FROM #agency) ORDER BY i.InterviewID;
SELECT q.InterviewID, q.InterviewQuestionID, q.QuestionType, q.AnswerType, q.InterviewTextID, q.InterviewNameID,
       CAST(q.RequireAnswer AS bit) AS RequireAnswer, q.EffectiveDate, q.EndDate, q.SortValue,
       q.CreateUserID, q.CreateDtTm AS CreateDate, q.ModifyUserID, q.ModifyDtTm AS ModifyDate
FROM InterviewQuestion q JOIN #question s ON s.InterviewID = q.InterviewID AND s.InterviewQuestionID = q.InterviewQuestionID
ORDER BY q.InterviewID, q.SortValue;
SELECT n.InterviewNameID AS ID, n.SHA1Hash, n.Description, n.CreateUserID, n.CreateDtTm AS CreateDate, n.ModifyUserID, n.ModifyDtTm AS ModifyDate
FROM InterviewName n WHERE n.InterviewNameID IN (SELECT q.InterviewNameID FROM InterviewQuestion q JOIN #question s ON s.InterviewID = q.InterviewID AND s.InterviewQuestionID = q.InterviewQuestionID);
SELECT t.InterviewTextID AS ID, t.SHA1Hash, t.Description, t.CreateUserID, t.CreateDtTm AS CreateDate, t.ModifyUserID, t.ModifyDtTm AS ModifyDate
FROM InterviewText t WHERE t.InterviewTextID IN (SELECT q.InterviewTextID FROM InterviewQuestion q JOIN #question s ON s.InterviewID = q.InterviewID AND s.InterviewQuestionID = q.InterviewQuestionID);
SELECT a.InterviewID, a.InterviewQuestionID, a.InterviewAnswerID, a.NextInterviewQuestionID, a.InterviewTextID,
       CAST(a.RequireComment AS bit) AS RequireComment, CAST(a.Active AS bit) AS Active, a.SortValue,
       a.CreateUserID, a.CreateDtTm AS CreateDate, a.ModifyUserID, a.ModifyDtTm AS ModifyDate, a.NextAction
FROM InterviewAnswer a JOIN #answer s ON s.InterviewID = a.InterviewID AND s.InterviewQuestionID = a.InterviewQuestionID AND s.InterviewAnswerID = a.InterviewAnswerID
ORDER BY a.InterviewID, a.InterviewQuestionID, a.SortValue;
SELECT t.InterviewTextID AS ID, t.SHA1Hash, t.Description, t.CreateUserID, t.CreateDtTm AS CreateDate, t.ModifyUserID, t.ModifyDtTm AS ModifyDate
FROM InterviewText t WHERE t.InterviewTextID IN (SELECT a.InterviewTextID FROM InterviewAnswer a JOIN #answer s ON s.InterviewID = a.InterviewID AND s.InterviewQuestionID = a.InterviewQuestionID AND s.InterviewAnswerID = a.InterviewAnswerID);
SELECT r.InterviewAgencyID, r.InterviewID, r.InterviewQuestionID, r.InterviewAnswerID, r.RiskFactorID,
       r.CreateUserID, r.CreateDtTm AS CreateDate, r.ModifyUserID, r.ModifyDtTm AS ModifyDate
FROM InterviewAgencyRiskFactor r JOIN #answer s ON s.InterviewID = r.InterviewID AND s.InterviewQuestionID = r.InterviewQuestionID AND s.InterviewAnswerID = r.InterviewAnswerID
WHERE r.InterviewAgencyID IN (SELECT InterviewAgencyID FROM #agency);
DROP TABLE #agency;
DROP TABLE #question;
DROP TABLE #answer;
