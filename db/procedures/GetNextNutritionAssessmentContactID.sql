-- GetNextNutritionAssessmentContactID: a stored procedure that the SQL Server stand-in (stubs/SqlServer) runs from
-- this file. Reserves the next key of NutritionAssessmentContact (055 NutritionAssessmentManager.GetNextValue, which
-- calls it with the named parameters below): the next number of KeyCode 'NutritionAssessmentContact' in SEQNUMBERS
-- (the key table of GetNextValue; a new KeyCode starts at 1). MachineID is taken and not stored (one key table serves
-- every machine), nor is ModifyUserID (SEQNUMBERS has no audit columns).
-- Parameters: @MachineID varchar(100), @ModifyUserID varchar(20), @NutritionAssessmentContactID int OUTPUT
SET NOCOUNT ON;
BEGIN TRAN;
INSERT OR IGNORE INTO SEQNUMBERS (KEYCODE, LASTNUMBERUSED) VALUES ('NutritionAssessmentContact', 0);
UPDATE SEQNUMBERS SET LASTNUMBERUSED = LASTNUMBERUSED + 1 WHERE KEYCODE = 'NutritionAssessmentContact';
SET @NutritionAssessmentContactID = (SELECT LASTNUMBERUSED FROM SEQNUMBERS WHERE KEYCODE = 'NutritionAssessmentContact');
COMMIT TRAN;
