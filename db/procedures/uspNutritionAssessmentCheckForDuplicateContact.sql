-- uspNutritionAssessmentCheckForDuplicateContact: a stored procedure that the SQL Server stand-in (stubs/SqlServer)
-- runs from this file. Whether a participant already has another nutrition assessment contact on the same day (055
-- NutritionAssessmentManager.CheckForDuplicateContact: a contact date may not repeat for one participant): 1 when a
-- contact (NutritionAssessmentContact) of @pStateWicID on the day of @pContactDate exists other than
-- @pNutritionAssessmentContactID (left out for a new contact); else 0.
-- Parameters: @pStateWicID varchar(8), @pContactDate datetime, @pNutritionAssessmentContactID int
SET NOCOUNT ON;
SELECT CASE WHEN EXISTS (
           SELECT 1 FROM NutritionAssessmentContact c
           WHERE c.StateWICID = @pStateWicID AND date(c.ContactDate) = date(@pContactDate)
             AND (@pNutritionAssessmentContactID IS NULL OR c.NutritionAssessmentContactID <> @pNutritionAssessmentContactID))
       THEN 1 ELSE 0 END AS IsDuplicate;
